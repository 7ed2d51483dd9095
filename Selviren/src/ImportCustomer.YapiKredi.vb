' Imports case files from two Excel workbooks into the Customers table for the group chosen in the
' dropdown. The first workbook holds one row per case, and the second holds address and phone rows
' tied to a case by the same "Servis Dosya Id" value. The import button checks its inputs, reads
' and validates both sheets, and saves timestamped copies of both files. It then walks the case
' rows: cases already in the group get a partial update plus a note, and new cases are inserted
' with phones and notification details taken from their address rows. Rows that fail are written
' to an error workbook, which the link control opens.
Option Compare Text
Imports System.IO
Imports MySql.Data.MySqlClient
Imports Serilog

Partial Public Class ImportCustomer
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub btnOkYts4_Click(sender As Object, e As EventArgs) Handles btnOkYts4.Click

        ' All three inputs are checked before any file is read, so nothing is read or written when
        ' one is missing.
        If txtFilePath1Yts4.Text = "" Then
            MessageBox.Show("Derdest Dosya Yolu Seçmelisiniz")
            Exit Sub
        End If

        If txtFilePath2Yts4.Text = "" Then
            MessageBox.Show("Adres Dosya Yolu Seçmelisiniz")
            Exit Sub
        End If

        If ddlGroupYts4.SelectedItem.Value = "" Then
            MessageBox.Show("Kurum Seçmelisiniz")
            Exit Sub
        End If

        Try

            ' Both buttons stay disabled for the whole run because the DoEvents call in the loop
            ' lets the form handle clicks. Without this, a second click could start a nested
            ' import. The Finally block turns them back on, including after the early Exit Sub
            ' paths.
            btnOkYts4.Enabled = False
            btnCancel.Enabled = False
            Dim ds As DataSet = ReadBigExcel(txtFilePath1Yts4.Text, 1, "", "")
            Dim ds2 As DataSet = ReadBigExcel(txtFilePath2Yts4.Text, 1, "", "")

            ' An empty result from either reader ends the import before anything is copied or
            ' written. The early Exit Sub calls inside this Try still run the Finally block.
            If ds.Tables.Count = 0 Or ds2.Tables.Count = 0 Then
                Exit Sub
            End If

            Dim GroupId As Integer = ddlGroupYts4.SelectedItem.Value

            If IsExcelFormatOk4Yts1(ds.Tables(0)) = False Then
                Exit Sub
            End If

            If IsExcelFormatOk4Yts2(ds2.Tables(0)) = False Then
                Exit Sub
            End If

            ' The main sheet's columns are handed over here, before the loop, because rejected
            ' rows are later passed to WriteExcelRow.
            WriteExcelHeader(ds.Tables(0))

            Dim conf = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
            If conf.AutoExcelBackup Then
                frmMain.BackupToExcel("Import")
            End If

            'Yedekleme Kısmı
            Dim fnamecopy1 As String = Application.StartupPath & "\log\Import" & Now.ToString("dd-MM-yyyy HH-mm-ss") & "-Kopya.xlsx"
            ' The copies are taken before any database write, so a failure here aborts the import
            ' with nothing imported. File.Copy throws if a target already exists, for example when
            ' two imports start in the same second.
            File.Copy(txtFilePath1Yts4.Text, fnamecopy1)
            Dim fnamecopy2 As String = Application.StartupPath & "\log\Import Adres" & Now.ToString("dd-MM-yyyy HH-mm-ss") & "-Kopya.xlsx"
            File.Copy(txtFilePath2Yts4.Text, fnamecopy2)

            Dim logWriter As New Logger

            logWriter.WriteLog("Excel Import(Yts-EltaRex)", "", "Excel Dosyası Import Edildi:" & txtFilePath1Yts4.Text & " Kopyası : " & fnamecopy1)

            Dim TotalCreated As Integer = 0
            Dim TotalDeleted As Integer = 0
            Dim TotalUpdated As Integer = 0
            Dim TotalError As Integer = 0
            LogDb("Excel Import(YTS-EltaRex)", "Excel Dosyası Import Ediliyor : " & txtFilePath1Yts4.Text & " Kopyası : " & fnamecopy1 & " Toplam Kayıt : " & ds.Tables(0).Rows.Count)

            Dim i As Integer = 0
            ' Each row has its own Try, so a bad row is only counted and skipped, and the rest of
            ' the sheet still imports.
            For Each r As DataRow In ds.Tables(0).Rows

                Try
                    ' Pumps pending window messages so the progress labels repaint during a long
                    ' import.
                    Application.DoEvents()
                    i += 1
                    Imported = True
                    lblRecordsYts4.Text = "Kayıtlar Aktarılıyor : " & i & "/" & ds.Tables(0).Rows.Count

                    ' Rows without a case id cannot be matched or inserted. Exit Try jumps past
                    ' the rest of this row but still refreshes the summary label below.
                    If ChkNothing(r("Servis Dosya Id"), "") = "" Then
                        WriteExcelRow(r, "Zorunlu Alanlar Yok")
                        TotalError += 1
                        lnkErrorsyts4.Text = "Hatalı Kayıtlar : " & TotalError
                        lnkErrorsyts4.Visible = True
                        Exit Try
                    End If

                    ' A positive id means the case already exists in this group, so it is updated.
                    ' Any other value leads to an insert.
                    Dim RecId As Integer = GetRecordId(GroupId, r("Servis Dosya Id"))
                    If RecId > 0 Then

                        ' Update
                        Dim Co As New MySqlConnection("server=" & conf.ServerIp & ";user=asistan;database=phonebook;port=" & conf.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;")
                        ' The update touches only the balance, status, office, case number and
                        ' close date, so names, phones and other columns keep their existing
                        ' values.
                        Dim sqlcomk As String = "Update Customers set Total=@Total,FileStatus=@FileStatus,IcraDairesi=@IcraDairesi,EsasNo=@EsasNo,FileCloseDate=@FileCloseDate"
                        sqlcomk &= " Where RecId=@RecId "

                        Dim SqlCmdk As New MySqlCommand(sqlcomk, Co)
                        SqlCmdk.Parameters.AddWithValue("@Total", ChkNothing(r("Bakiye Toplamı"), DBNull.Value))
                        ' With Option Compare Text the match ignores case, so "açık" also becomes
                        ' "Derdest". Every other value, including an empty cell, becomes "İnfaz".
                        SqlCmdk.Parameters.AddWithValue("@FileStatus", IIf(ChkNothing(r("Kapanış Tipi"), "") = "Açık", "Derdest", "İnfaz"))
                        SqlCmdk.Parameters.AddWithValue("@FileCloseDate", ConvertDate(r("Kapanış Tarihi")))
                        ' Dots are removed from the office name, for example "Ankara 3. İcra
                        ' Dairesi" becomes "Ankara 3 İcra Dairesi". The insert branch applies the
                        ' same rule.
                        SqlCmdk.Parameters.AddWithValue("@IcraDairesi", ChkNothing(r("İcra Dairesi"), "").ToString.Replace(".", ""))
                        SqlCmdk.Parameters.AddWithValue("@EsasNo", ChkNothing(r("İcra Dosya No"), ""))
                        SqlCmdk.Parameters.AddWithValue("@RecId", RecId)

                        Co.Open()
                        SqlCmdk.ExecuteNonQuery()
                        Co.Close()

                        ' The same connection object is reopened for the note, after it was closed
                        ' once the update had run. The note records that the row came from a bulk
                        ' Excel update, with NoteType 2.
                        Dim sqlcomnote As String = "INSERT INTO CustomerNotes(CustomerId,Agent,AgentNumber,Note,NoteType) Values(@CustomerId,@Agent,@AgentNumber,@Note,@NoteType);"
                        Dim SqlCommandNote As New MySqlCommand(sqlcomnote, Co)
                        SqlCommandNote.Parameters.AddWithValue("@CustomerId", RecId)
                        SqlCommandNote.Parameters.AddWithValue("@Agent", AgentName)
                        SqlCommandNote.Parameters.AddWithValue("@AgentNumber", AgentNumber)
                        SqlCommandNote.Parameters.AddWithValue("@Note", "Güncelleme : Excel Toplu Güncelleme")
                        SqlCommandNote.Parameters.AddWithValue("@NoteType", 2)
                        Log.Information("btnOkYts4_Click not ekleniyor CustomerId : {CustomerId} Agent : {Agent} AgentNumber : {AgentNumber} Note : {Note} NoteType : {NoteType}", RecId, AgentName, AgentNumber, "Güncelleme : Excel Toplu Güncelleme", 2)
                        Co.Open()
                        SqlCommandNote.ExecuteNonQuery()
                        Co.Close()
                        Log.Information("btnOkYts4_Click not eklendi CustomerId : {CustomerId} Agent : {Agent} AgentNumber : {AgentNumber} Note : {Note} NoteType : {NoteType}", RecId, AgentName, AgentNumber, "Güncelleme : Excel Toplu Güncelleme", 2)
                        TotalUpdated += 1
                    Else

                        Dim Co As New MySqlConnection("server=" & conf.ServerIp & ";user=asistan;database=phonebook;port=" & conf.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;")
                        Dim sqlcom As String = "INSERT INTO Customers(FileNo,GroupId,Total,IcraDairesi,EsasNo,FileDate,FileType,FileStatus,FileCloseDate,TcNo,FileAccount,Name0,FileCompany,BirthDate,FatherName,MotherName,Phone0,Phone1,Phone2,Phone3,Phone4,Phone5,City,Note,Agent,TebligatDurumu,TebligatTarihi) Values(@FileNo,@GroupId,@Total,@IcraDairesi,@EsasNo,@FileDate,@FileType,@FileStatus,@FileCloseDate,@TcNo,@FileAccount,@Name0,@FileCompany,@BirthDate,@FatherName,@MotherName,@Phone0,@Phone1,@Phone2,@Phone3,@Phone4,@Phone5,@City,@Note,@Agent,@TebligatDurumu,@TebligatTarihi)"

                        Dim SqlCmd As New MySqlCommand(sqlcom, Co)
                        SqlCmd.Parameters.AddWithValue("@FileNo", ChkNothing(r("Servis Dosya ID"), ""))
                        SqlCmd.Parameters.AddWithValue("@GroupId", GroupId)
                        SqlCmd.Parameters.AddWithValue("@Total", ChkNothing(r("Bakiye Toplamı"), DBNull.Value))
                        SqlCmd.Parameters.AddWithValue("@IcraDairesi", ChkNothing(r("İcra Dairesi"), "").ToString.Replace(".", ""))
                        SqlCmd.Parameters.AddWithValue("@EsasNo", ChkNothing(r("İcra Dosya No"), ""))
                        SqlCmd.Parameters.AddWithValue("@FileDate", ConvertDate(r("Birime Atama veya Devir Tarihi")))
                        SqlCmd.Parameters.AddWithValue("@FileType", ChkNothing(r("Bölümü"), ""))
                        SqlCmd.Parameters.AddWithValue("@FileStatus", IIf(ChkNothing(r("Kapanış Tipi"), "") = "Açık", "Derdest", "İnfaz"))
                        SqlCmd.Parameters.AddWithValue("@FileCloseDate", ConvertDate(r("Kapanış Tarihi")))
                        SqlCmd.Parameters.AddWithValue("@TcNo", ChkNothing(r("T.C.Kimlik Nosu"), DBNull.Value))
                        SqlCmd.Parameters.AddWithValue("@FileAccount", ChkNothing(r("Müşteri Nosu"), DBNull.Value))
                        SqlCmd.Parameters.AddWithValue("@Name0", CleanNameInput(ChkNothing(r("Müşteri Unvanı"), DBNull.Value)))
                        ' Rows without an identity number are stored as organisations ("Kurum")
                        ' and the rest as persons ("Kişi").
                        SqlCmd.Parameters.AddWithValue("@FileCompany", IIf(ChkNothing(r("T.C.Kimlik Nosu"), "") = "", "Kurum", "Kişi"))
                        SqlCmd.Parameters.AddWithValue("@BirthDate", ConvertDate(r("Doğum Tarihi")))
                        SqlCmd.Parameters.AddWithValue("@FatherName", ChkNothing(r("Baba Adı"), DBNull.Value))
                        SqlCmd.Parameters.AddWithValue("@MotherName", ChkNothing(r("Ana Adi"), DBNull.Value))

                        ' The address view is narrowed to this case's rows. Single quotes in the
                        ' id are doubled so they cannot break the filter expression. The sort
                        ' makes the order of phones and the first notification row repeatable.
                        ds2.Tables(0).DefaultView.RowFilter = "[Servis Dosya Id]='" & r("Servis Dosya Id").ToString.Replace("'", "''") & "'"
                        ds2.Tables(0).DefaultView.Sort = "Adresi Desc"
                        Dim TeleAddress As String = ""
                        Dim PhoneCount As Integer = 0
                        Dim TebligatCount As Integer = 0
                        For Each ax As DataRowView In ds2.Tables(0).DefaultView

                            ' An address counts as a phone when its trimmed text is longer than
                            ' five characters, its type holds one of the listed words, its cleaned
                            ' form is numeric, and it starts with a digit.
                            If (ax("Adresi").ToString.Trim.Length > 5 And (ax("Adres Tipi").ToString.Contains("GSM") Or ax("Adres Tipi").ToString.Contains("Telefon") Or ax("Adres Tipi").ToString.Contains("Numara") Or ax("Adres Tipi").ToString.Contains("Diğer Adresi"))) And IsNumeric(CleanPhoneInput(ax("Adresi"))) = True AndAlso IsNumeric(ax("Adresi").ToString.Trim.Substring(0, 1)) = True Then
                                ' Only six phone parameters exist, @Phone0 to @Phone5. Every
                                ' matching entry still goes into the note text: with eight
                                ' matches, six fill the phone columns and all eight appear in the
                                ' note.
                                If PhoneCount <= 5 Then
                                    SqlCmd.Parameters.AddWithValue("@Phone" & PhoneCount, CleanPhoneInput(ChkNothingString(ax("Adresi"), "")))
                                    PhoneCount += 1
                                End If
                                TeleAddress &= ax("Adres Tipi") & " : " & ax("Adresi") & vbNewLine
                            End If

                            ' The notification method and date come from the first row in the
                            ' sorted view, whether or not that row is a phone.
                            If TebligatCount = 0 Then
                                SqlCmd.Parameters.AddWithValue("@TebligatDurumu", ChkNothing(ax("Ödeme Emri Tebliğ Şekli"), DBNull.Value))
                                SqlCmd.Parameters.AddWithValue("@TebligatTarihi", ConvertDate(ax("Ödeme Emri Tebliğ Tarihi")))
                                TebligatCount += 1
                            End If

                        Next

                        'Hiç adres satırı yoksa eksik parametre değerlendiriliyor
                        If ds2.Tables(0).DefaultView.Count = 0 Then
                            SqlCmd.Parameters.AddWithValue("@TebligatDurumu", DBNull.Value)
                            SqlCmd.Parameters.AddWithValue("@TebligatTarihi", DBNull.Value)
                        End If

                        ' Unused phone slots are filled with empty strings so every @Phone
                        ' parameter named in the INSERT has a value. With two phones found,
                        ' @Phone2 to @Phone5 are set to "".
                        While PhoneCount <= 5
                            SqlCmd.Parameters.AddWithValue("@Phone" & PhoneCount, "")
                            PhoneCount += 1
                        End While
                        SqlCmd.Parameters.AddWithValue("@City", ChkNothing(r("İl"), DBNull.Value))
                        SqlCmd.Parameters.AddWithValue("@Note", TeleAddress)
                        ' New records start with the agent value "0".
                        SqlCmd.Parameters.AddWithValue("@Agent", "0")

                        Co.Open()
                        SqlCmd.ExecuteNonQuery()
                        Co.Close()

                        TotalCreated += 1

                    End If

                Catch ex As Exception
                    ' The inner Try keeps a failure while writing the error row from ending the
                    ' whole loop. In that case the row is neither counted nor shown.
                    Try

                        WriteExcelRow(r, ex.ToString)
                        TotalError += 1
                        lnkErrorsyts4.Text = "Hatalı Kayıtlar : " & TotalError
                        lnkErrorsyts4.Visible = True

                    Catch exx As Exception

                    End Try

                End Try

                ' The summary is refreshed after every row, including skipped and failed ones, so
                ' the counts stay current during the run.
                lblRecordsYtsInfo4.Text = "Eklenen Kayıt : " & TotalCreated & " Güncellenen Kayıt : " & TotalUpdated & " Silinen Kayıt : " & TotalDeleted & " Hatalı Kayıt : " & TotalError & " Toplam Kayıt : " & ds.Tables(0).Rows.Count

            Next
            ' The final totals are written to the database log after the loop finishes.
            LogDb("Excel Import(YTS-EltaRex)", "Excel Dosyası Import Edildi Eklenen Kayıt : " & TotalCreated & " Güncellenen Kayıt : " & TotalUpdated & " Silinen Kayıt : " & TotalDeleted & " Hatalı Kayıt : " & TotalError & " Toplam Kayıt : " & ds.Tables(0).Rows.Count)

            btnOkYts4.Enabled = True
            btnCancel.Enabled = True

        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Hata", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            btnOkYts4.Enabled = True
            btnCancel.Enabled = True
        End Try

    End Sub

    ''' <summary>
    ''' Opens the error workbook in the data folder under the startup path, where rejected rows are
    ''' collected.
    ''' </summary>
    Private Sub lnkErrorsyts4_OpenLinkyts(sender As Object, e As DevExpress.XtraEditors.Controls.OpenLinkEventArgs) Handles lnkErrorsyts4.OpenLink
        Dim proc As New Process
        proc.StartInfo.FileName = Application.StartupPath & "\data\hatalı kayıtlar.xlsx"
        proc.Start()
    End Sub

    ''' <summary>
    ''' The text box changes only when the dialog returns OK, so cancelling keeps the path already
    ''' chosen.
    ''' </summary>
    Private Sub txtFilePath1Yts5_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFilePath1Yts5.ButtonClick
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            txtFilePath1Yts5.Text = OpenFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' Uses its own dialog, so each path field remembers its own last selection and the two pickers
    ''' do not affect each other.
    ''' </summary>
    Private Sub txtFilePath2Yts5_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFilePath2Yts5.ButtonClick
        If OpenFileDialog2.ShowDialog() = DialogResult.OK Then
            txtFilePath2Yts5.Text = OpenFileDialog2.FileName
        End If
    End Sub

End Class
