' Imports two Excel reports into the Customers table for the institution chosen in ddlGroupTeb.
' The Derdest report gives one row per file keyed by "Servis Dosya ID", and the İletişim report
' gives contact rows matched to those files by the same column. After both sheets pass the format
' checks, the code writes an error-sheet header, makes an optional backup and copies both files
' into the log folder. It then walks the Derdest rows: GetRecordId decides whether a row updates
' an existing customer (and adds a note) or inserts a new one built from both reports. Failed rows
' go to WriteExcelRow, and LogDb records the run before and after the loop. Option Compare Text
' makes the = and <> string tests here case-insensitive; it does not affect String.Contains or
' List.IndexOf.
Option Compare Text
Imports System.IO
Imports DevExpress.XtraEditors
Imports MySql.Data.MySqlClient
Imports Selviren.publicitems
Imports Model.Dto.Config
Imports Model.Servis
Imports Serilog
Partial Public Class ImportCustomer
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Runs the whole import on the UI thread. A failure in one row is recorded and the loop goes
    ''' on, while a failure outside the loop ends the import with a message box. Finally re-enables
    ''' the buttons on every exit, including the early Returns inside the Try.
    ''' </summary>
    Private Sub btnOkTeb_Click(sender As Object, e As EventArgs) Handles btnOkTeb.Click
        If txtFilePathTebIletisim.Text = "" Then
            MessageBox.Show("İletişim Raporu Dosya Yolu Seçmelisiniz")
            Return
        End If
        If txtFilePathTebDerdest.Text = "" Then
            MessageBox.Show("Derdest Raporu Dosya Yolu Seçmelisiniz")
            Return
        End If
        ' An empty Value means no institution was picked; the value is later converted to Integer,
        ' so a non-numeric value fails inside the Try and reaches the outer Catch.
        If ddlGroupTeb.SelectedItem.Value = "" Then
            MessageBox.Show("Kurum Seçmelisiniz")
            Return
        End If
        Try
            ' Disabled because Application.DoEvents in the loop processes clicks, which could
            ' otherwise start a second import over the first.
            btnOkTeb.Enabled = False
            btnCancel.Enabled = False
            ' Both files are read before either is checked; if either yields no table the handler
            ' returns without a message.
            Dim dsD As DataSet = ReadBigExcel(txtFilePathTebDerdest.Text, 1, "", "")
            Dim dsI As DataSet = ReadBigExcel(txtFilePathTebIletisim.Text, 1, "", "")
            If dsD.Tables.Count = 0 Or dsI.Tables.Count = 0 Then
                Return
            End If
            Dim selectedGroup As Integer = ddlGroupTeb.SelectedItem.Value
            ' Only the first table of each workbook is used from here on.
            If IsExcelFormatOkTeb1(dsD.Tables(0)) = False Then
                Return
            End If
            If IsExcelFormatOkTeb2(dsI.Tables(0)) = False Then
                Return
            End If


            ' Builds the error output from the Derdest schema, so it must run before the loop,
            ' where WriteExcelRow appends rejected rows.
            WriteExcelHeader(dsD.Tables(0))

            ' Read once; the server address and port are reused in each row's connection string.
            Dim AppCfg As UygulamaConfig = AyarServis.SelvirenAyarlarınıOku()
            ' A string compare under Option Compare Text, so "true" also turns the backup on.
            If AppCfg.AutoExcelBackup = "True" Then
                frmMain.BackupToExcel("Import")
            End If
            Dim FilePath As String
            Dim FilePath2 As String
            ' The timestamp is precise only to the second and File.Copy does not overwrite. If a
            ' copy with the same name exists or the log folder is missing, the copy throws and the
            ' outer Catch stops the import before any row is written. The different prefixes keep
            ' the two copies apart.
            FilePath = Application.StartupPath & "\log\Import" & Now.ToString("dd-MM-yyyy HH-mm-ss") & "-Kopya.xlsx"
            File.Copy(txtFilePathTebDerdest.Text, FilePath)
            FilePath2 = Application.StartupPath & "\log\Import Adres" & Now.ToString("dd-MM-yyyy HH-mm-ss") & "-Kopya.xlsx"
            File.Copy(txtFilePathTebIletisim.Text, FilePath2)
            Dim importLog As New Logger
            importLog.WriteLog("Excel Import(TEB)", "", "Excel Dosyası Import Edildi:" & txtFilePathTebDerdest.Text & " Kopyası : " & FilePath)
            Dim added As Integer
            Dim deleted As Integer
            Dim updated As Integer
            Dim errors As Integer
            added = 0
            deleted = 0
            updated = 0
            errors = 0
            LogDb("Excel Import(TEB)", "Excel Dosyası Import Ediliyor : " & txtFilePathTebDerdest.Text & " Kopyası : " & FilePath & " Toplam Kayıt : " & dsD.Tables(0).Rows.Count)
            Dim rowCount As Integer = 0
            ' Each row has its own Try, so one bad row does not stop the others.
            For Each rowD As DataRow In dsD.Tables(0).Rows
                Try
                    ' Lets the form repaint the progress labels during a long import.
                    Application.DoEvents()

                    rowCount = rowCount + 1
                    ' Set as soon as a row is reached, whether or not that row later succeeds.
                    Imported = True
                    lblRecordsTeb.Text = "Kayıtlar Aktarılıyor : " & rowCount & "/" & dsD.Tables(0).Rows.Count

                    ' A row without a file id is counted as an error. Exit Try skips the database
                    ' work but still reaches the progress label update after the Try.
                    If ChkNothing(rowD("Servis Dosya ID"), "") = "" Then
                        WriteExcelRow(rowD, "Zorunlu Alanlar Yok")
                        errors = errors + 1
                        lnkErrorsTeb.Text = "Hatalı Kayıtlar : " & errors
                        lnkErrorsTeb.Visible = True
                        Exit Try
                    End If

                    ' The lookup uses both the group and the file id. A positive id means the
                    ' customer exists in this group and is updated; otherwise a new customer is
                    ' inserted, even if the same file id exists under another group.
                    Dim RecId As Integer = GetRecordId(selectedGroup, rowD("Servis Dosya ID"))
                    If RecId > 0 Then
                        ' A new connection is made for each row and opened and closed around each
                        ' command.
                        Dim conn As New MySqlConnection("server=" & AppCfg.ServerIp & ";user=asistan;database=phonebook;port=" & AppCfg.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;")
                        Dim cmd As MySqlCommand
                        Dim sql As String
                        sql = ""
                        ' A non-empty "Kapanış Tarihi" marks the file "İnfaz" and stores the close
                        ' date. Without it, this update leaves FileStatus and FileCloseDate as
                        ' they were.
                        If ChkNothing(rowD("Kapanış Tarihi"), "") <> "" Then
                            sql = "Update Customers set Total=@Total,FileStatus=@FileStatus,IcraDairesi=@IcraDairesi,EsasNo=@EsasNo,FileCloseDate=@FileCloseDate Where RecId=@RecId "
                        Else
                            sql = "Update Customers set Total=@Total,IcraDairesi=@IcraDairesi,EsasNo=@EsasNo Where RecId=@RecId "
                        End If

                        cmd = New MySqlCommand(sql, conn)
                        If ChkNothing(rowD("Kapanış Tarihi"), "") <> "" Then
                            cmd.Parameters.AddWithValue("@FileStatus", "İnfaz")
                            cmd.Parameters.AddWithValue("@FileCloseDate", ConvertDate(rowD("Kapanış Tarihi")))
                        Else
                            cmd.Parameters.AddWithValue("@FileStatus", "Derdest")
                        End If


                        ' On update the total comes from the Derdest column, while an insert takes
                        ' it from the İletişim row (or 0).
                        cmd.Parameters.AddWithValue("@Total", ChkNothing(rowD("GÜNCEL BAKİYE TOPLAMI"), DBNull.Value))

                        ' Dots are removed and the result trimmed, e.g. "Ankara 5. İcra " becomes
                        ' "Ankara 5 İcra"; inserts normalise the same way so both paths store
                        ' alike.
                        cmd.Parameters.AddWithValue("@IcraDairesi", ChkNothing(rowD("İcra Dairesi"), "").ToString.Replace(".", "").Trim)
                        cmd.Parameters.AddWithValue("@EsasNo", ChkNothing(rowD("İcra Dosya Nosu"), ""))
                        cmd.Parameters.AddWithValue("@RecId", RecId)
                        conn.Open()
                        cmd.ExecuteNonQuery()
                        conn.Close()

                        ' The note is written only for updates, on the same connection reopened.
                        ' There is no transaction, so if the note fails the customer update has
                        ' already been saved and the row is still counted as an error.
                        Dim sqlNote As String
                        sqlNote = "INSERT INTO CustomerNotes(CustomerId,Agent,AgentNumber,Note,NoteType) Values(@CustomerId,@Agent,@AgentNumber,@Note,@NoteType);"
                        Dim cmd2 As New MySqlCommand(sqlNote, conn)
                        cmd2.Parameters.AddWithValue("@CustomerId", RecId)
                        cmd2.Parameters.AddWithValue("@Agent", AgentName)
                        cmd2.Parameters.AddWithValue("@AgentNumber", AgentNumber)
                        cmd2.Parameters.AddWithValue("@Note", "Güncelleme : Excel Toplu Güncelleme")
                        cmd2.Parameters.AddWithValue("@NoteType", 2)
                        ' Serilog structured entries before and after the note insert, to show
                        ' whether the insert completed.
                        Log.Information("btnOkTeb_Click log ekleniyor CustomerId : {CustomerId} Agent : {Agent} AgentNumber : {AgentNumber} Note : {Note} NoteType : {NoteType}", RecId, AgentName, AgentNumber, "Güncelleme : Excel Toplu Güncelleme", 2)
                        conn.Open()
                        cmd2.ExecuteNonQuery()
                        conn.Close()
                        Log.Information("btnOkTeb_Click log eklendi CustomerId : {CustomerId} Agent : {Agent} AgentNumber : {AgentNumber} Note : {Note} NoteType : {NoteType}", RecId, AgentName, AgentNumber, "Güncelleme : Excel Toplu Güncelleme", 2)

                        ' Counted only after both the update and the note succeed.
                        updated = updated + 1
                    Else
                        Dim conn As New MySqlConnection("server=" & AppCfg.ServerIp & ";user=asistan;database=phonebook;port=" & AppCfg.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;")
                        Dim cmd As MySqlCommand
                        Dim sql As String
                        sql = ""
                        If ChkNothing(rowD("Kapanış Tarihi"), "") <> "" Then
                            ' The two statements differ only in FileCloseDate; @FileCloseDate is
                            ' added only in the branch that uses it.
                            sql = "INSERT INTO Customers(FileNo,GroupId,Total,IcraDairesi,EsasNo,FileDate,FileType,FileStatus,FileCloseDate,TcNo,FileAccount,Name0,FileCompany,BirthDate,FatherName,MotherName,Phone0,Phone1,Phone2,Phone3,Phone4,Phone5,City,Note,Agent,TebligatDurumu) Values(@FileNo,@GroupId,@Total,@IcraDairesi,@EsasNo,@FileDate,@FileType,@FileStatus,@FileCloseDate,@TcNo,@FileAccount,@Name0,@FileCompany,@BirthDate,@FatherName,@MotherName,@Phone0,@Phone1,@Phone2,@Phone3,@Phone4,@Phone5,@City,@Note,@Agent,@TebligatDurumu)"
                        Else
                            sql = "INSERT INTO Customers(FileNo,GroupId,Total,IcraDairesi,EsasNo,FileDate,FileType,FileStatus,TcNo,FileAccount,Name0,FileCompany,BirthDate,FatherName,MotherName,Phone0,Phone1,Phone2,Phone3,Phone4,Phone5,City,Note,Agent,TebligatDurumu) Values(@FileNo,@GroupId,@Total,@IcraDairesi,@EsasNo,@FileDate,@FileType,@FileStatus,@TcNo,@FileAccount,@Name0,@FileCompany,@BirthDate,@FatherName,@MotherName,@Phone0,@Phone1,@Phone2,@Phone3,@Phone4,@Phone5,@City,@Note,@Agent,@TebligatDurumu)"
                        End If

                        cmd = New MySqlCommand(sql, conn)
                        cmd.Parameters.AddWithValue("@FileNo", ChkNothing(rowD("Servis Dosya ID"), ""))
                        cmd.Parameters.AddWithValue("@GroupId", selectedGroup)
                        cmd.Parameters.AddWithValue("@IcraDairesi", ChkNothing(rowD("İcra Dairesi"), "").ToString.Replace(".", "").Trim)
                        cmd.Parameters.AddWithValue("@EsasNo", ChkNothing(rowD("İcra Dosya Nosu"), ""))
                        cmd.Parameters.AddWithValue("@FileDate", ConvertDate(rowD("Birime Atama veya Devir Tarihi")))
                        cmd.Parameters.AddWithValue("@FileType", DBNull.Value)
                        If ChkNothing(rowD("Kapanış Tarihi"), "") <> "" Then
                            cmd.Parameters.AddWithValue("@FileCloseDate", ConvertDate(rowD("Kapanış Tarihi")))
                            cmd.Parameters.AddWithValue("@FileStatus", "İnfaz")
                        Else
                            cmd.Parameters.AddWithValue("@FileStatus", "Derdest")
                        End If
                        cmd.Parameters.AddWithValue("@FileAccount", ChkNothing(rowD("Müşteri Nosu"), DBNull.Value))
                        ' The name is passed through CleanNameInput before storage.
                        cmd.Parameters.AddWithValue("@Name0", CleanNameInput(ChkNothing(rowD("Ad Soyad"), DBNull.Value)))
                        ' A Derdest row with no T.C. number is stored as "Kurum", otherwise as
                        ' "Kişi".
                        cmd.Parameters.AddWithValue("@FileCompany", IIf(ChkNothing(rowD("T.C.Kimlik Nosu"), "").ToString = "", "Kurum", "Kişi"))

                        cmd.Parameters.AddWithValue("@TebligatDurumu", ChkNothing(rowD("Tebligat Durumu"), DBNull.Value))

                        ' Narrows the shared DefaultView to this file's contact rows. The filter
                        ' stays on the view, and each row replaces it with its own.
                        dsI.Tables(0).DefaultView.RowFilter = "[Servis Dosya ID]='" & rowD("Servis Dosya ID") & "'"
                        Dim NoteList As New List(Of String)
                        Dim AdresList As New List(Of String)
                        ' Spaces are stripped from numbers, and NoteList drops duplicates across
                        ' all types. The first GSM fills Phone0, the first "İş Telefon" fills
                        ' Phone1 and the first "Ev Telefon" fills Phone2; later numbers go only
                        ' into the note. Example: GSM "0532 111", GSM "0533 222", Ev "0532 111"
                        ' gives Phone0 "0532111", puts "0533222" only in the note, and skips the
                        ' Ev duplicate, so Phone2 stays empty. Contains here is case-sensitive.
                        For Each rv As DataRowView In dsI.Tables(0).DefaultView
                            Dim tmpTel As String = ChkNothingString(rv("Adresi").ToString, "")
                            tmpTel = tmpTel.Replace(" ", "").Trim
                            Dim adresTipi As String = ChkNothingString(rv("Adres Tipi").ToString, "")
                            If adresTipi.Contains("GSM") And NoteList.IndexOf(tmpTel) = -1 Then
                                NoteList.Add(tmpTel)
                                If cmd.Parameters.IndexOf("@Phone0") = -1 Then
                                    cmd.Parameters.AddWithValue("@Phone0", tmpTel)
                                End If
                            End If
                            If adresTipi.Contains("İş Telefon") And NoteList.IndexOf(tmpTel) = -1 Then
                                NoteList.Add(tmpTel)
                                If cmd.Parameters.IndexOf("@Phone1") = -1 Then
                                    cmd.Parameters.AddWithValue("@Phone1", tmpTel)
                                End If
                            End If
                            If adresTipi.Contains("Ev Telefon") And NoteList.IndexOf(tmpTel) = -1 Then
                                NoteList.Add(tmpTel)
                                If cmd.Parameters.IndexOf("@Phone2") = -1 Then
                                    cmd.Parameters.AddWithValue("@Phone2", tmpTel)
                                End If
                            End If
                            ' Address rows are joined as Adresi,İlçe,İli and kept once each, in
                            ' first-seen order.
                            If adresTipi.Contains("Adresi") Then
                                Dim tmpAdr As String = ChkNothingString(rv("Adresi").ToString, "") + "," +
                                                       ChkNothingString(rv("İlçe").ToString, "") + "," +
                                                       ChkNothingString(rv("İli").ToString, "")
                                If AdresList.IndexOf(tmpAdr) = -1 Then
                                    AdresList.Add(tmpAdr)
                                End If
                            End If
                        Next
                        Dim servisDosyaId As String
                        servisDosyaId = rowD("Servis Dosya ID")
                        ' Reapplies the same filter; only the first matching contact row supplies
                        ' the personal fields and the total.
                        dsI.Tables(0).DefaultView.RowFilter = "[Servis Dosya ID]='" & servisDosyaId & "'"
                        If dsI.Tables(0).DefaultView.Count > 0 Then
                            cmd.Parameters.AddWithValue("@City", ChkNothing(dsI.Tables(0).DefaultView(0)("İli"), DBNull.Value))
                            cmd.Parameters.AddWithValue("@TcNo", ChkNothing(dsI.Tables(0).DefaultView(0)("T.C.Kimlik Nosu"), DBNull.Value))
                            cmd.Parameters.AddWithValue("@BirthDate", ConvertDate(dsI.Tables(0).DefaultView(0)("Doğum Tarihi")))
                            cmd.Parameters.AddWithValue("@FatherName", ChkNothing(dsI.Tables(0).DefaultView(0)("Baba Adı"), DBNull.Value))
                            cmd.Parameters.AddWithValue("@MotherName", ChkNothing(dsI.Tables(0).DefaultView(0)("Ana Adı"), DBNull.Value))

                            cmd.Parameters.AddWithValue("@Total", ChkNothing(dsI.Tables(0).DefaultView(0)("Bakiye Toplamı"), DBNull.Value))

                        Else
                            ' With no contact rows the personal fields are stored as NULL and the
                            ' total as 0.
                            cmd.Parameters.AddWithValue("@City", DBNull.Value)
                            cmd.Parameters.AddWithValue("@TcNo", DBNull.Value)
                            cmd.Parameters.AddWithValue("@BirthDate", DBNull.Value)
                            cmd.Parameters.AddWithValue("@FatherName", DBNull.Value)
                            cmd.Parameters.AddWithValue("@MotherName", DBNull.Value)
                            cmd.Parameters.AddWithValue("@Total", 0)

                        End If
                        ' Every @Phone placeholder in the INSERT needs a parameter. Phone3 to
                        ' Phone5 are never filled from the data, so they and any unfilled Phone0
                        ' to Phone2 get "".
                        For i As Integer = 0 To 5
                            If cmd.Parameters.IndexOf("@Phone" & i) = -1 Then
                                cmd.Parameters.AddWithValue("@Phone" & i, "")
                            End If
                        Next
                        ' Phones come first, then addresses, each on its own line; with neither,
                        ' the note is a single newline.
                        cmd.Parameters.AddWithValue("@Note", String.Join(vbNewLine, NoteList) & vbNewLine & String.Join(vbNewLine, AdresList))
                        cmd.Parameters.AddWithValue("@Agent", "0")

                        conn.Open()
                        cmd.ExecuteNonQuery()
                        conn.Close()
                        added = added + 1
                    End If


                Catch ex As Exception
                    ' Errors from writing the error row are swallowed so the loop goes on. If
                    ' WriteExcelRow throws, this row is not added to the error count.
                    Try
                        WriteExcelRow(rowD, ex.ToString)
                        errors = errors + 1
                        lnkErrorsTeb.Text = "Hatalı Kayıtlar : " & errors
                        lnkErrorsTeb.Visible = True

                    Catch ex2 As Exception

                    End Try
                End Try

                ' Updated after every row, including skipped and failed ones.
                lblRecordsTebInfo.Text = "Eklenen Kayıt : " & added & " Güncellenen Kayıt : " & updated & " Silinen Kayıt : " & deleted & " Hatalı Kayıt : " & errors & " Toplam Kayıt : " & dsD.Tables(0).Rows.Count
            Next

            ' Summary entry matching the start entry at the top of the loop.
            LogDb("Excel Import(TEB)", "Excel Dosyası Import Edildi Eklenen Kayıt : " & added & " Güncellenen Kayıt : " & updated & " Silinen Kayıt : " & deleted & " Hatalı Kayıt : " & errors & " Toplam Kayıt : " & dsD.Tables(0).Rows.Count)

            btnOkTeb.Enabled = True
            btnCancel.Enabled = True
        Catch ex As Exception
            ' Rows already written before the failure stay in the database.
            MessageBox.Show(ex.ToString, "Hata", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            btnOkTeb.Enabled = True
            btnCancel.Enabled = True

        End Try

    End Sub


    ''' <summary>
    ''' Both pickers share OpenFileDialog1, so settings left from one pick carry into the other;
    ''' cancelling keeps the current path.
    ''' </summary>
    Private Sub txtFilePathTebDerdest_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFilePathTebDerdest.ButtonClick
        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            txtFilePathTebDerdest.Text = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub txtFilePathTebIletisim_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFilePathTebIletisim.ButtonClick
        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            txtFilePathTebIletisim.Text = OpenFileDialog1.FileName
        End If
    End Sub
End Class
