' Saves the customer edit form by either updating the existing Customers row or inserting a new
' one, then copying the form values into the form's snapshot fields. For an existing record the
' UPDATE sets only the columns whose snapshot value differs from its control, and if any audited
' field changed it also writes a change-log row into CustomerNotes and then calls bindNotes. For a
' new record every column is inserted and the generated key is read back into Id, so the next save
' takes the update path. The snapshot fields are the baseline for all change detection, which is
' why they are refreshed only after the database writes succeed. Option Compare Text makes every
' string <> here case-insensitive, so an edit that only changes letter case is neither written nor
' noted.
Option Compare Text

Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports Model.Dto.CalendarDto
Imports Model.Dto.CustomerProcess
Imports Serilog
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Partial Public Class EditCustomer1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole save on the UI thread, with one handler at the end that catches any failure.
    ''' A failure skips the snapshot refresh at the end, so the same differences are detected again
    ''' on the next click.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            ' The date is validated only when its text differs from the snapshot. An unchanged
            ' date is never rechecked, and an invalid new date aborts the save before any
            ' connection is made.
            If FileDate <> txtFileDate.Text Then
                ' The text is checked after it passes through ConvertDate, so it must be in a form
                ' that ConvertDate turns into something IsDate accepts.
                If Not IsDate(ConvertDate(txtFileDate.Text)) Then
                    MessageBox.Show("Geçersiz Dosya Tarihi", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If
            ' A positive Id means the row already exists and is identified by RecId. Zero or a
            ' negative value takes the insert branch.
            If Id > 0 Then
                Dim appConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                ' The settings are read and a new connection object is built on each save. The
                ' connection is opened only around each Execute call.
                Dim conn = New MySqlConnection("server=" & appConfig.ServerIp & ";user=asistan;database=phonebook;port=" & appConfig.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                ' The no-op assignment gives the SET list a fixed first item. Each optional column
                ' can then be appended with a leading comma, and the statement stays valid when
                ' nothing else changed.
                Dim sqlupdate = "Update Customers set CreatedDate=CreatedDate"
                ' ddlGroup.SelectedItem is dereferenced here, so an empty selection throws and
                ' ends up in the catch block.
                If GroupId <> ddlGroup.SelectedItem.Value Then
                    sqlupdate &= ",GroupId=@GroupId "
                End If
                If FileNo <> txtFileNo.Text Then
                    sqlupdate &= ",FileNo=@FileNo"
                End If
                If FileAccount <> txtFileAccount.Text Then
                    sqlupdate &= ",FileAccount=@FileAccount"
                End If
                ' This uses the same condition as the validation above, so FileDate is written
                ' only after the converted text passed IsDate.
                If FileDate <> txtFileDate.Text Then
                    sqlupdate &= ",FileDate=@FileDate"
                End If
                If FileType <> txtFileType.Text Then
                    sqlupdate &= ",FileType=@FileType"
                End If
                If FileStatus <> txtFileStatus.Text Then
                    sqlupdate &= ",FileStatus=@FileStatus"
                End If
                ' FileStatus2 has no snapshot field and is written on every update, even when
                ' nothing else changed.
                sqlupdate &= ",FileStatus2=@FileStatus2"

                If Phone0 <> txtPhone0CepTelefonu.Text Then
                    sqlupdate &= ",Phone0=@Phone0"
                End If

                If Phone1 <> txtPhone1IsTelefonu.Text Then
                    sqlupdate &= ",Phone1=@Phone1"
                End If

                If Phone2 <> txtPhone2EvTelefonu.Text Then
                    sqlupdate &= ",Phone2=@Phone2"
                End If

                If Phone3 <> txtPhone3YakiniTel1.Text Then
                    sqlupdate &= ",Phone3=@Phone3"
                End If
                If Phone4 <> txtPhone4YakiniTel2.Text Then
                    sqlupdate &= ",Phone4=@Phone4"
                End If
                If Phone5 <> txtPhone5YakiniTel3.Text Then
                    sqlupdate &= ",Phone5=@Phone5"
                End If

                If Name0 <> txtName0.Text Then
                    sqlupdate &= ",Name0=@Name0"
                End If
                If Name3 <> txtName3.Text Then
                    sqlupdate &= ",Name3=@Name3"
                End If
                If Name4 <> txtName4.Text Then
                    sqlupdate &= ",Name4=@Name4"
                End If
                If Name5 <> txtName5.Text Then
                    sqlupdate &= ",Name5=@Name5"
                End If
                If Agent <> txtAgent.Text Then
                    sqlupdate &= ",Agent=@Agent"
                End If
                If Total <> txtTotal.Text Then
                    sqlupdate &= ",Total=@Total"
                End If
                If Note <> txtNote.Text Then
                    sqlupdate &= ",Note=@Note"
                End If
                If City <> txtCity.Text Then
                    sqlupdate &= ",City=@City"
                End If
                If EsasNo <> txtEsasNo.Text Then
                    sqlupdate &= ",EsasNo=@EsasNo"
                End If
                If IcraDairesi <> txtIcraDairesi.Text Then
                    sqlupdate &= ",IcraDairesi=@IcraDairesi"
                End If
                ' If any one of the five check boxes is ticked, UyapChecked is reset to the
                ' literal 0. Because no parameter is involved, nothing is bound for it below.
                If chkMernis.Checked Or chkSgk.Checked Or chkEgm.Checked Or chkEgmMah.Checked Or chkSafahat.Checked Then
                    sqlupdate &= ",UyapChecked=0"
                End If
                If TcNo <> txtTcNo.Text Then
                    sqlupdate &= ",TcNo=@TcNo"
                End If

                If BirthDate <> txtBirthDate.Text Then
                    sqlupdate &= ",BirthDate=@BirthDate"
                End If

                If FatherName <> txtFatherName.Text Then
                    sqlupdate &= ",FatherName=@FatherName"
                End If

                If MotherName <> txtMotherName.Text Then
                    sqlupdate &= ",MotherName=@MotherName"
                End If
                If Barkod <> txtBarkod.Text Then
                    sqlupdate &= ",Barkod=@Barkod"
                End If
                If TebligatDurumu <> txtTebligatDurumu.Text Then
                    sqlupdate &= ",TebligatDurumu=@TebligatDurumu"
                End If
                If TebligatTarihi <> txtTebligatTarihi.Text Then
                    sqlupdate &= ",TebligatTarihi=@TebligatTarihi"
                End If
                If EkAlan1 <> txtEkAlan1.Text Then
                    sqlupdate &= ",EkAlan1=@EkAlan1"
                End If
                If EkAlan2 <> txtEkAlan2.Text Then
                    sqlupdate &= ",EkAlan2=@EkAlan2"
                End If
                If EkAlan3 <> txtEkAlan3.Text Then
                    sqlupdate &= ",EkAlan3=@EkAlan3"
                End If
                ' Without this filter the UPDATE would touch every row. RecId is bound to Id
                ' further down.
                sqlupdate &= " Where RecId=@RecId "




                ' Every parameter is bound unconditionally, whichever clauses were appended. Only
                ' the ones named in the built SET list are used by the statement.
                Dim cmd = New MySqlCommand(sqlupdate, conn)
                cmd.Parameters.AddWithValue("@GroupId", ddlGroup.SelectedItem.Value)
                cmd.Parameters.AddWithValue("@FileNo", txtFileNo.Text)
                cmd.Parameters.AddWithValue("@EsasNo", txtEsasNo.Text)
                cmd.Parameters.AddWithValue("@IcraDairesi", txtIcraDairesi.Text)
                cmd.Parameters.AddWithValue("@FileAccount", txtFileAccount.Text)
                ' Dates are stored in their ConvertDate form. The comparisons above use the raw
                ' text boxes, and the snapshot keeps the raw text as well.
                cmd.Parameters.AddWithValue("@FileDate", ConvertDate(txtFileDate.Text))
                cmd.Parameters.AddWithValue("@FileType", txtFileType.Text)
                cmd.Parameters.AddWithValue("@FileStatus", txtFileStatus.Text)
                cmd.Parameters.AddWithValue("@FileStatus2", ddlFileStatus2.Text)


                ' Phones are stored after CleanPhoneString, while the change test above compares
                ' the raw text box with the snapshot.
                cmd.Parameters.AddWithValue("@Phone0", CleanPhoneString(txtPhone0CepTelefonu.Text))
                cmd.Parameters.AddWithValue("@Phone1", CleanPhoneString(txtPhone1IsTelefonu.Text))
                cmd.Parameters.AddWithValue("@Phone2", CleanPhoneString(txtPhone2EvTelefonu.Text))
                cmd.Parameters.AddWithValue("@Name0", txtName0.Text)

                cmd.Parameters.AddWithValue("@Phone3", CleanPhoneString(txtPhone3YakiniTel1.Text))
                cmd.Parameters.AddWithValue("@Name3", txtName3.Text)

                cmd.Parameters.AddWithValue("@Phone4", CleanPhoneString(txtPhone4YakiniTel2.Text))
                cmd.Parameters.AddWithValue("@Name4", txtName4.Text)

                cmd.Parameters.AddWithValue("@Phone5", CleanPhoneString(txtPhone5YakiniTel3.Text))
                cmd.Parameters.AddWithValue("@Name5", txtName5.Text)
                cmd.Parameters.AddWithValue("@Note", txtNote.Text)
                cmd.Parameters.AddWithValue("@Agent", txtAgent.Text)
                cmd.Parameters.AddWithValue("@Total", txtTotal.Text)
                cmd.Parameters.AddWithValue("@City", txtCity.Text)
                cmd.Parameters.AddWithValue("@TcNo", txtTcNo.Text)
                cmd.Parameters.AddWithValue("@BirthDate", ConvertDate(txtBirthDate.Text))
                cmd.Parameters.AddWithValue("@FatherName", txtFatherName.Text)
                cmd.Parameters.AddWithValue("@MotherName", txtMotherName.Text)
                cmd.Parameters.AddWithValue("@Barkod", txtBarkod.Text)
                cmd.Parameters.AddWithValue("@TebligatDurumu", txtTebligatDurumu.Text)
                cmd.Parameters.AddWithValue("@TebligatTarihi", ConvertDate(txtTebligatTarihi.Text))
                cmd.Parameters.AddWithValue("@EkAlan1", txtEkAlan1.Text)
                cmd.Parameters.AddWithValue("@EkAlan2", txtEkAlan2.Text)
                cmd.Parameters.AddWithValue("@EkAlan3", txtEkAlan3.Text)

                ' The key comes from the form's Id, not from a control, so the update always
                ' targets the record that was loaded or last inserted.
                cmd.Parameters.AddWithValue("@RecId", Id)

                conn.Open()
                cmd.ExecuteNonQuery()
                conn.Close()
                ' Only these fields trigger an audit note. A change limited to group, file number,
                ' file date, file type, total, TC number, birth date, father or mother name, or
                ' FileStatus2 is saved but never noted.
                If Phone0 <> txtPhone0CepTelefonu.Text Or Phone1 <> txtPhone1IsTelefonu.Text Or Phone2 <> txtPhone2EvTelefonu.Text Or Name0 <> txtName0.Text Or Phone3 <> txtPhone3YakiniTel1.Text Or Name3 <> txtName3.Text Or Phone4 <> txtPhone4YakiniTel2.Text Or Name4 <> txtName4.Text Or Phone5 <> txtPhone5YakiniTel3.Text Or Name5 <> txtName5.Text Or FileAccount <> txtFileAccount.Text Or Agent <> txtAgent.Text Or Note <> txtNote.Text Or City <> txtCity.Text Or FileStatus <> txtFileStatus.Text Or EsasNo <> txtEsasNo.Text Or IcraDairesi <> txtIcraDairesi.Text Or Barkod <> txtBarkod.Text Or TebligatDurumu <> txtTebligatDurumu.Text Or EkAlan1 <> txtEkAlan1.Text Or EkAlan2 <> txtEkAlan2.Text Or EkAlan3 <> txtEkAlan3.Text Then
                    ' The note begins with a header line followed by one "old -> new" line per
                    ' changed field. For example, changing Agent from "Ali" to "Veli" and City
                    ' from "" to "Ankara" gives three lines: the header, "Agent : Ali -> Veli" and
                    ' "Şehir :  -> Ankara".
                    Dim updateNote = "Güncelleme :" & vbNewLine
                    If Agent <> txtAgent.Text Then
                        updateNote &= "Agent : " & Agent & " -> " & txtAgent.Text & vbNewLine
                    End If
                    If FileStatus <> txtFileStatus.Text Then
                        updateNote &= "H.Durumu : " & FileStatus & " -> " & txtFileStatus.Text & vbNewLine
                    End If
                    If Name0 <> txtName0.Text Then
                        updateNote &= "Müşteri Adı : " & Name0 & " -> " & txtName0.Text & vbNewLine
                    End If
                    If City <> txtCity.Text Then
                        updateNote &= "Şehir : " & City & " -> " & txtCity.Text & vbNewLine
                    End If
                    If FileAccount <> txtFileAccount.Text Then
                        updateNote &= "Müşteri No : " & FileAccount & " -> " & txtFileAccount.Text & vbNewLine
                    End If

                    If EsasNo <> txtEsasNo.Text Then
                        updateNote &= "Esas No : " & EsasNo & " -> " & txtEsasNo.Text & vbNewLine
                    End If
                    If IcraDairesi <> txtIcraDairesi.Text Then
                        updateNote &= "İcra Dairesi : " & IcraDairesi & " -> " & txtIcraDairesi.Text & vbNewLine
                    End If
                    If Phone0 <> txtPhone0CepTelefonu.Text Then
                        updateNote &= "Cep Telefonu : " & Phone0 & " -> " & txtPhone0CepTelefonu.Text & vbNewLine
                    End If
                    If Phone1 <> txtPhone1IsTelefonu.Text Then
                        updateNote &= "İş Telefonu :" & Phone1 & " -> " & txtPhone1IsTelefonu.Text & vbNewLine
                    End If
                    If Phone2 <> txtPhone2EvTelefonu.Text Then
                        updateNote &= "Ev Telefonu : " & Phone2 & " -> " & txtPhone2EvTelefonu.Text & vbNewLine
                    End If
                    If Name3 <> txtName3.Text Then
                        updateNote &= "1.Yakını Adı : " & Name3 & " -> " & txtName3.Text & vbNewLine
                    End If
                    If Phone3 <> txtPhone3YakiniTel1.Text Then
                        updateNote &= "1.Yakını Tel. : " & Phone3 & " -> " & txtPhone3YakiniTel1.Text & vbNewLine
                    End If
                    If Name4 <> txtName4.Text Then
                        updateNote &= "2.Yakını Adı : " & Name4 & " -> " & txtName4.Text & vbNewLine
                    End If
                    If Phone4 <> txtPhone4YakiniTel2.Text Then
                        updateNote &= "2.Yakını Tel. " & Phone4 & " -> " & txtPhone4YakiniTel2.Text & vbNewLine
                    End If
                    If Name5 <> txtName5.Text Then
                        updateNote &= "3.Yakını Adı : " & Name5 & " -> " & txtName5.Text & vbNewLine
                    End If
                    If Phone5 <> txtPhone5YakiniTel3.Text Then
                        updateNote &= "3.Yakını Tel. " & Phone5 & " -> " & txtPhone5YakiniTel3.Text & vbNewLine
                    End If
                    If Barkod <> txtBarkod.Text Then
                        updateNote &= "Barkod " & Barkod & " -> " & txtBarkod.Text & vbNewLine
                    End If
                    If TebligatDurumu <> txtTebligatDurumu.Text Then
                        updateNote &= "TebligatDurumu " & TebligatDurumu & " -> " & txtTebligatDurumu.Text & vbNewLine
                    End If
                    ' This line is added only when the outer condition was already true because of
                    ' some other field, since TebligatTarihi is not part of that condition.
                    If TebligatTarihi <> txtTebligatTarihi.Text Then
                        updateNote &= "TebligatTarihi " & TebligatTarihi & " -> " & txtTebligatTarihi.Text & vbNewLine
                    End If
                    If EkAlan1 <> txtEkAlan1.Text Then
                        updateNote &= "EkAlan1 " & EkAlan1 & " -> " & txtEkAlan1.Text & vbNewLine
                    End If
                    If EkAlan2 <> txtEkAlan2.Text Then
                        updateNote &= "EkAlan2 " & EkAlan2 & " -> " & txtEkAlan2.Text & vbNewLine
                    End If
                    If EkAlan3 <> txtEkAlan3.Text Then
                        updateNote &= "EkAlan3 " & EkAlan3 & " -> " & txtEkAlan3.Text & vbNewLine
                    End If
                    ' Only the previous note text is recorded, because the new text is already in
                    ' the updated row.
                    If Note <> txtNote.Text Then
                        updateNote &= "Eski Not : " & Note & vbNewLine
                    End If

                    ' The insert reuses the same connection object, which was closed after the
                    ' update and is reopened below. The update and the note are separate
                    ' statements with no transaction, so the row can be updated while the note
                    ' insert fails.
                    Dim sqlNoteInsert = "INSERT INTO CustomerNotes(CustomerId,Agent,AgentNumber,Note,NoteType) Values(@CustomerId,@Agent,@AgentNumber,@Note,@NoteType)"
                    Dim noteCmd = New MySqlCommand(sqlNoteInsert, conn)
                    ' CustomerId is the same Id used as RecId in the update. AgentName and
                    ' AgentNumber come from form state rather than from the txtAgent control.
                    noteCmd.Parameters.AddWithValue("@CustomerId", Id)
                    noteCmd.Parameters.AddWithValue("@Agent", AgentName)
                    noteCmd.Parameters.AddWithValue("@AgentNumber", AgentNumber)
                    noteCmd.Parameters.AddWithValue("@Note", updateNote)
                    noteCmd.Parameters.AddWithValue("@NoteType", 2)
                    ' One entry is logged before the insert and one after it, so a log that has
                    ' the first entry but not the second shows that the insert threw.
                    Log.Information("Not ekleniyor. CustomerId : {Id} Agent: {Agent} AgentNumber: {AgentNumber} Note: {Note} NoteType: {NoteType}", Id, AgentName, AgentNumber, updateNote, 2)
                    conn.Open()
                    noteCmd.ExecuteNonQuery()
                    conn.Close()
                    Log.Information("Not eklendi. CustomerId : {Id} Agent: {Agent} AgentNumber: {AgentNumber} Note: {Note} NoteType: {NoteType}", Id, AgentName, AgentNumber, updateNote, 2)

                    ' This call is reached only after the note insert returns without an
                    ' exception.
                    bindNotes()
                End If


            Else
                Dim appConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                Dim conn = New MySqlConnection("server=" & appConfig.ServerIp & ";user=asistan;database=phonebook;port=" & appConfig.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                ' LAST_INSERT_ID() runs in the same batch on the same connection, so ExecuteScalar
                ' returns the key of this insert. FileStatus2 and UyapChecked are not in the
                ' column list, and no audit note is written for a new record.
                Dim sqlInsert = "INSERT INTO Customers(GroupId,FileNo,EsasNo,IcraDairesi,FileAccount,FileDate,FileType,FileStatus,Phone0,Phone1,Phone2,Name0,Phone3,Name3,Phone4,Name4,Phone5,Name5,Note,Agent,Total,City,TcNo,BirthDate,FatherName,MotherName,Barkod,TebligatDurumu,TebligatTarihi,EkAlan1,EkAlan2,EkAlan3) Values(@GroupId,@FileNo,@EsasNo,@IcraDairesi,@FileAccount,@FileDate,@FileType,@FileStatus,@Phone0,@Phone1,@Phone2,@Name0,@Phone3,@Name3,@Phone4,@Name4,@Phone5,@Name5,@Note,@Agent,@Total,@City,@TcNo,@BirthDate,@FatherName,@MotherName,@Barkod,@TebligatDurumu,@TebligatTarihi,@EkAlan1,@EkAlan2,@EkAlan3); Select LAST_INSERT_ID();"
                Dim cmd = New MySqlCommand(sqlInsert, conn)
                ' The parameters mirror the update branch, with the same CleanPhoneString and
                ' ConvertDate conversions, so inserted and updated rows hold values in the same
                ' form.
                cmd.Parameters.AddWithValue("@GroupId", ddlGroup.SelectedItem.Value)
                cmd.Parameters.AddWithValue("@FileNo", txtFileNo.Text)
                cmd.Parameters.AddWithValue("@EsasNo", txtEsasNo.Text)
                cmd.Parameters.AddWithValue("@IcraDairesi", txtIcraDairesi.Text)
                cmd.Parameters.AddWithValue("@FileAccount", txtFileAccount.Text)
                cmd.Parameters.AddWithValue("@FileDate", ConvertDate(txtFileDate.Text))
                cmd.Parameters.AddWithValue("@FileType", txtFileType.Text)
                cmd.Parameters.AddWithValue("@FileStatus", txtFileStatus.Text)

                cmd.Parameters.AddWithValue("@Phone0", CleanPhoneString(txtPhone0CepTelefonu.Text))
                cmd.Parameters.AddWithValue("@Phone1", CleanPhoneString(txtPhone1IsTelefonu.Text))
                cmd.Parameters.AddWithValue("@Phone2", CleanPhoneString(txtPhone2EvTelefonu.Text))
                cmd.Parameters.AddWithValue("@Name0", txtName0.Text)

                cmd.Parameters.AddWithValue("@Phone3", CleanPhoneString(txtPhone3YakiniTel1.Text))
                cmd.Parameters.AddWithValue("@Name3", txtName3.Text)

                cmd.Parameters.AddWithValue("@Phone4", CleanPhoneString(txtPhone4YakiniTel2.Text))
                cmd.Parameters.AddWithValue("@Name4", txtName4.Text)

                cmd.Parameters.AddWithValue("@Phone5", CleanPhoneString(txtPhone5YakiniTel3.Text))
                cmd.Parameters.AddWithValue("@Name5", txtName5.Text)
                cmd.Parameters.AddWithValue("@Note", txtNote.Text)
                cmd.Parameters.AddWithValue("@Agent", txtAgent.Text)
                cmd.Parameters.AddWithValue("@Total", txtTotal.Text)
                cmd.Parameters.AddWithValue("@City", txtCity.Text)
                cmd.Parameters.AddWithValue("@TcNo", txtTcNo.Text)
                cmd.Parameters.AddWithValue("@BirthDate", ConvertDate(txtBirthDate.Text))
                cmd.Parameters.AddWithValue("@FatherName", txtFatherName.Text)
                cmd.Parameters.AddWithValue("@MotherName", txtMotherName.Text)
                cmd.Parameters.AddWithValue("@Barkod", txtBarkod.Text)
                cmd.Parameters.AddWithValue("@TebligatDurumu", txtTebligatDurumu.Text)
                cmd.Parameters.AddWithValue("@TebligatTarihi", ConvertDate(txtTebligatTarihi.Text))
                cmd.Parameters.AddWithValue("@EkAlan1", txtEkAlan1.Text)
                cmd.Parameters.AddWithValue("@EkAlan2", txtEkAlan2.Text)
                cmd.Parameters.AddWithValue("@EkAlan3", txtEkAlan3.Text)
                conn.Open()
                ' Storing the key in Id switches later saves to the update path. ChkNullToNumber
                ' is given 0 as its fallback, and if Id stays 0 the next save inserts another row.
                Id = ChkNullToNumber(cmd.ExecuteScalar, 0)
                conn.Close()
            End If
            ' The snapshot refresh runs only after the update or insert succeeds. It becomes the
            ' baseline the next save compares against: phones are stored cleaned, and all other
            ' fields keep the raw control text.
            GroupId = ddlGroup.SelectedItem.Value
            FileNo = txtFileNo.Text
            FileType = txtFileType.Text
            FileAccount = txtFileAccount.Text
            FileDate = txtFileDate.Text
            FileStatus = txtFileStatus.Text

            Phone0 = CleanPhoneString(txtPhone0CepTelefonu.Text)
            Phone1 = CleanPhoneString(txtPhone1IsTelefonu.Text)
            Phone2 = CleanPhoneString(txtPhone2EvTelefonu.Text)
            Name0 = txtName0.Text
            Phone3 = CleanPhoneString(txtPhone3YakiniTel1.Text)
            Name3 = txtName3.Text
            Phone4 = CleanPhoneString(txtPhone4YakiniTel2.Text)
            Name4 = txtName4.Text
            Phone5 = CleanPhoneString(txtPhone5YakiniTel3.Text)
            Name5 = txtName5.Text
            Note = txtNote.Text
            Agent = txtAgent.Text
            Total = txtTotal.Text
            City = txtCity.Text
            EsasNo = txtEsasNo.Text
            IcraDairesi = txtIcraDairesi.Text
            TcNo = txtTcNo.Text
            FatherName = txtFatherName.Text
            MotherName = txtMotherName.Text
            BirthDate = txtBirthDate.Text
            TebligatDurumu = txtTebligatDurumu.Text
            TebligatTarihi = txtTebligatTarihi.Text
            Barkod = txtBarkod.Text
            EkAlan1 = txtEkAlan1.Text
            EkAlan2 = txtEkAlan2.Text
            EkAlan3 = txtEkAlan3.Text
            ' The button is disabled after a successful save, so a second click cannot repeat the
            ' write. Nothing in this method enables it again.
            btnSave.Enabled = False
        Catch ex As Exception
            ' A connection failure is detected from the exception message text. The settings are
            ' read again so the message can show the server address that was tried.
            If ex.Message.Contains("Unable to connect") Then
                Dim appConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                MessageBox.Show("Sunucuya ile bağlantı kurulamadı. Sunucu Ip Adresi : " & appConfig.ServerIp, "Bağlantı Başarısız")
            Else
                ' Any other failure shows the full exception text, including the stack trace, to
                ' the user.
                MessageBox.Show(ex.ToString, "Hata")
            End If
        End Try
    End Sub

End Class
