' Imports two Excel reports into the Customers table for one selected group: a case list, which
' drives the loop, and a contact report, whose rows are matched to each case by the case-number
' column. After checking the inputs, the click handler reads both workbooks, checks their layout,
' optionally runs a full Excel backup, copies both source files into the log folder and then walks
' the case list row by row. A case number already stored for the group updates that customer and
' adds a note; otherwise a new customer is inserted with phones, addresses and personal fields
' gathered from the matching contact rows. Rows that fail are counted and written to an error
' workbook, which the error link opens. Option Compare Text makes the = and <> string tests in
' this file case-insensitive.
Option Compare Text
Imports DevExpress.XtraEditors.Controls
Imports MySql.Data.MySqlClient
Imports Serilog

Partial Public Class ImportCustomer
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Each guard shows a message and returns before anything is read, so a missing path or group
    ''' leaves the database and the log folder untouched.
    ''' </summary>
    Private Sub btnOkYts6_Click(sender As Object, e As EventArgs) Handles btnOkYts6.Click
        If txtFilePath1Tfs.Text = "" Then
            MessageBox.Show("Derdest Raporu Dosya Yolu Seçmelisiniz")
            Exit Sub
        End If
        If txtFilePath2Tfs.Text = "" Then
            MessageBox.Show("İletişim Raporu Dosya Yolu Seçmelisiniz")
            Exit Sub
        End If
        If ddlGroupYts6.SelectedItem.Value = "" Then
            MessageBox.Show("Kurum Seçmelisiniz")
            Exit Sub
        End If
        Try
            ' The buttons stay disabled for the whole run because Application.DoEvents inside the
            ' loop lets clicks through. The Finally block turns them back on at every exit,
            ' including the Exit Sub returns after a failed format check.
            btnOkYts6.Enabled = False
            btnCancel.Enabled = False
            ' Both workbooks are loaded into DataSets before any row is written. The case list is
            ' checked first, so a bad case list stops the import without the contact report being
            ' read.
            Dim ds As DataSet = ReadBigExcel(txtFilePath1Tfs.Text, 1, "", "")
            If IsExcelFormatOkTFS1(ds.Tables(0)) = False Then
                Exit Sub
            End If
            Dim ds2 As DataSet = ReadBigExcel(txtFilePath2Tfs.Text, 1, "", "")
            If IsExcelFormatOkTFS2(ds2.Tables(0)) = False Then
                Exit Sub
            End If
            If ds.Tables.Count = 0 Or ds2.Tables.Count = 0 Then Exit Sub
            Dim GroupId As Integer = ddlGroupYts6.SelectedItem.Value
            ' The error output's header comes from the case list table, the same table whose rows
            ' WriteExcelRow reports below.
            Me.WriteExcelHeader(ds.Tables(0))
            Dim config As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
            'Excel Backup Save
            If config.AutoExcelBackup = "True" Then
                ' Under Option Compare Text the setting matches "True" in any letter case, so
                ' "true" also runs the full backup before the import starts.
                frmMain.BackupToExcel("Import")
            End If
            'Backup
            Dim backupFileName1 As String = Application.StartupPath + "\log\Import" + Now.ToString("dd-MM-yyyy HH-mm-ss") + "-Kopya.xlsx"
            ' File.Copy without the overwrite flag throws if the target name already exists. The
            ' outer Catch turns that into a message before any row is processed.
            System.IO.File.Copy(txtFilePath1Tfs.Text, backupFileName1)
            Dim backupFileName2 As String = Application.StartupPath + "\log\Import Adres" + Now.ToString("dd-MM-yyyy HH-mm-ss") + "-Kopya.xlsx"
            System.IO.File.Copy(txtFilePath2Tfs.Text, backupFileName2)
            Dim importLogger As New Logger
            importLogger.WriteLog("Excel Import(Themis-Ralrovan)", "", "Excel Dosyası Import Edildi:" + txtFilePath1Tfs.Text + " Kopyası : " + backupFileName1)
            Dim Added = 0
            Dim Deleted = 0
            Dim Updated = 0
            Dim Problem = 0
            ' The start entry carries the row total. The closing entry with the counters is
            ' written only if the loop finishes.
            LogDb("Excel Import(Themis-Ralrovan)", "Excel Dosyası Import Ediliyor : " + txtFilePath1Tfs.Text + " Kopyası : " + backupFileName1 + " Toplam Kayıt : " + ds.Tables(0).Rows.Count.ToString())
            Dim rowindex = 0
            For Each dr As DataRow In ds.Tables(0).Rows
                Try
                    ' DoEvents lets the progress labels repaint between rows. Without it the form
                    ' would not update until the whole file is done.
                    Application.DoEvents()
                    rowindex += 1
                    ' Set as soon as the loop reaches a row, whether or not the row later
                    ' succeeds.
                    Imported = True
                    lblRecordsYts6.Text = "Kayıtlar Aktarılıyor : " + rowindex.ToString() + "/" + ds.Tables(0).Rows.Count.ToString()
                    ' A row without a case number cannot be matched or stored. It goes to the
                    ' error output and jumps straight to the summary update.
                    If ChkNothing(dr("Dosya No"), "") = "" Then
                        WriteExcelRow(dr, "Zorunlu Alanlar Yok")
                        Problem += 1
                        lnkErrorsyts6.Text = "Hatalı Kayıtlar : " + Problem.ToString()
                        lnkErrorsyts6.Visible = True
                        GoTo NextRecord
                    End If
                    'Kayıt Var mı?
                    Dim RecordId As Integer = GetRecordId(GroupId, dr("Dosya No"))
                    ' GetRecordId looks the case number up within the selected group. A positive
                    ' id means update; zero or less means insert.
                    If RecordId > 0 Then
                        'Müşteri Güncelle
                        Dim connection As MySqlConnection = New MySqlConnection("server=" & config.ServerIp & ";user=asistan;database=phonebook;port=" & config.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;")
                        Dim query As String = ""
                        ' The same closing-date test picks both the query and the parameters in
                        ' the If blocks below. Keep the two in step, or @FileCloseDate ends up
                        ' unbound or left over.
                        If ChkNothing(dr("Kapanış Tarihi"), "") <> "" Then
                            query = "Update Customers set Total=@Total,FileStatus=@FileStatus,IcraDairesi=@IcraDairesi,EsasNo=@EsasNo,FileCloseDate=@FileCloseDate Where RecId=@RecId "
                        Else
                            query = "Update Customers set Total=@Total,IcraDairesi=@IcraDairesi,EsasNo=@EsasNo Where RecId=@RecId "
                        End If
                        Dim command As MySqlCommand = New MySqlCommand(query, connection)
                        If ChkNothing(dr("Kapanış Tarihi"), "") <> "" Then
                            command.Parameters.AddWithValue("@FileStatus", "İnfaz")
                            command.Parameters.AddWithValue("@FileCloseDate", ConvertDate(dr("Kapanış Tarihi")))
                        Else
                            command.Parameters.AddWithValue("@FileStatus", "Derdest")
                        End If
                        ' Only parameters named in the query text reach the row, so @FileNo,
                        ' @GroupId, @FileDate, @FileType, @FileAccount, @Name0 and @FileCompany
                        ' change nothing on an existing customer. An update writes the balance,
                        ' enforcement office and case number, plus status İnfaz and the closing
                        ' date when the case has one. An open case keeps its stored status.
                        command.Parameters.AddWithValue("@FileNo", ChkNothing(dr("Dosya No"), ""))
                        command.Parameters.AddWithValue("@GroupId", GroupId)
                        command.Parameters.AddWithValue("@RecId", RecordId)
                        ' Example: "Ankara 3.İcra Dairesi" becomes "Ankara 3 Dairesi".
                        ' String.Replace is ordinal and case-sensitive, so ".icra" would stay.
                        command.Parameters.AddWithValue("@IcraDairesi", ChkNothing(dr("İCRA DAİRESİ"), "").ToString().Replace(".İcra", "").Trim())
                        Dim DosyaNoEsas As String = ChkNothing(dr("DOSYA NUMARASI"), "")
                        ' Dashes become slashes, so "2023-1542" is stored as "2023/1542".
                        DosyaNoEsas = DosyaNoEsas.Replace("-", "/")
                        command.Parameters.AddWithValue("@EsasNo", DosyaNoEsas)
                        command.Parameters.AddWithValue("@FileDate", ConvertDate(dr("BİRİME ATAMA VEYA DEVIR TARİHİ")))
                        '27.05.2024 Dosya Türü azaltıldı!
                        command.Parameters.AddWithValue("@FileType", DBNull.Value)
                        command.Parameters.AddWithValue("@FileAccount", ChkNothing(dr("MÜŞTERİ NO"), DBNull.Value))
                        command.Parameters.AddWithValue("@Name0", CleanNameInput(ChkNothing(dr("AD SOYAD"), DBNull.Value)))
                        command.Parameters.AddWithValue("@Total", ChkNothing(dr("GÜNCEL BAKİYE TOPLAMI"), DBNull.Value))
                        ' String.Contains is ordinal and ignores Option Compare Text. Only an
                        ' upper-case "BIREYSEL" yields "Kişi"; "Bireysel" or any other value gives
                        ' "Kurum".
                        command.Parameters.AddWithValue("@FileCompany", IIf(ChkNothing(dr("İş Kolu"), "").ToString().Contains("BIREYSEL"), "Kişi", "Kurum"))
                        connection.Open()
                        command.ExecuteNonQuery()
                        connection.Close()
                        'Log
                        Dim query2 As String = "INSERT INTO CustomerNotes(CustomerId,Agent,AgentNumber,Note,NoteType) Values(@CustomerId,@Agent,@AgentNumber,@Note,@NoteType);"
                        ' The note reuses the same connection object, opened again after the
                        ' update closed it. Every updated customer gets one note with the current
                        ' agent and NoteType 2.
                        Dim command2 As MySqlCommand = New MySqlCommand(query2, connection)
                        command2.Parameters.AddWithValue("@CustomerId", RecordId)
                        command2.Parameters.AddWithValue("@Agent", AgentName)
                        command2.Parameters.AddWithValue("@AgentNumber", AgentNumber)
                        command2.Parameters.AddWithValue("@Note", "Güncelleme : Excel Toplu Güncelleme")
                        command2.Parameters.AddWithValue("@NoteType", 2)
                        Serilog.Log.Information("btnOkYts6_Click not ekleniyor CustomerId : {CustomerId} Agent : {Agent} AgentNumber : {AgentNumber} Note : {Note} NoteType : {NoteType}", RecordId, AgentName, AgentNumber, "Güncelleme : Excel Toplu Güncelleme", 2)
                        connection.Open()
                        command2.ExecuteNonQuery()
                        connection.Close()
                        Serilog.Log.Information("btnOkYts6_Click not eklendi CustomerId : {CustomerId} Agent : {Agent} AgentNumber : {AgentNumber} Note : {Note} NoteType : {NoteType}", RecordId, AgentName, AgentNumber, "Güncelleme : Excel Toplu Güncelleme", 2)
                        Updated += 1
                    Else
                        'Müşteri Ekle
                        Dim connection As MySqlConnection = New MySqlConnection("server=" & config.ServerIp & ";user=asistan;database=phonebook;port=" & config.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;")
                        Dim query As String = ""
                        If ChkNothing(dr("Kapanış Tarihi"), "") <> "" Then
                            query = "INSERT INTO Customers(FileNo,GroupId,Total,IcraDairesi,EsasNo,FileDate,FileType,FileStatus,FileCloseDate,TcNo,FileAccount,Name0,FileCompany,BirthDate,FatherName,MotherName,Phone0,Phone1,Phone2,Phone3,Phone4,Phone5,City,Note,Agent,TebligatDurumu) Values(@FileNo,@GroupId,@Total,@IcraDairesi,@EsasNo,@FileDate,@FileType,@FileStatus,@FileCloseDate,@TcNo,@FileAccount,@Name0,@FileCompany,@BirthDate,@FatherName,@MotherName,@Phone0,@Phone1,@Phone2,@Phone3,@Phone4,@Phone5,@City,@Note,@Agent,@TebligatDurumu)"
                        Else
                            query = "INSERT INTO Customers(FileNo,GroupId,Total,IcraDairesi,EsasNo,FileDate,FileType,FileStatus,TcNo,FileAccount,Name0,FileCompany,BirthDate,FatherName,MotherName,Phone0,Phone1,Phone2,Phone3,Phone4,Phone5,City,Note,Agent,TebligatDurumu) Values(@FileNo,@GroupId,@Total,@IcraDairesi,@EsasNo,@FileDate,@FileType,@FileStatus,@TcNo,@FileAccount,@Name0,@FileCompany,@BirthDate,@FatherName,@MotherName,@Phone0,@Phone1,@Phone2,@Phone3,@Phone4,@Phone5,@City,@Note,@Agent,@TebligatDurumu)"
                        End If
                        Dim command As MySqlCommand = New MySqlCommand(query, connection)
                        command.Parameters.AddWithValue("@FileNo", ChkNothing(dr("Dosya No"), ""))
                        command.Parameters.AddWithValue("@GroupId", GroupId)
                        command.Parameters.AddWithValue("@IcraDairesi", ChkNothing(dr("İCRA DAİRESİ"), "").ToString().Replace(".İcra", "").Trim())
                        Dim DosyaNoEsas As String = ChkNothing(dr("DOSYA NUMARASI"), "")
                        DosyaNoEsas = DosyaNoEsas.Replace("-", "/")
                        command.Parameters.AddWithValue("@EsasNo", DosyaNoEsas)
                        command.Parameters.AddWithValue("@FileDate", ConvertDate(dr("BİRİME ATAMA VEYA DEVIR TARİHİ")))
                        '27.05.2024 Dosya Türü azaltıldı!
                        command.Parameters.AddWithValue("@FileType", DBNull.Value)
                        command.Parameters.AddWithValue("@FileAccount", ChkNothing(dr("MÜŞTERİ NO"), DBNull.Value))
                        command.Parameters.AddWithValue("@Name0", CleanNameInput(ChkNothing(dr("AD SOYAD"), DBNull.Value)))
                        command.Parameters.AddWithValue("@Total", ChkNothing(dr("GÜNCEL BAKİYE TOPLAMI"), DBNull.Value))
                        command.Parameters.AddWithValue("@FileCompany", IIf(ChkNothing(dr("İş Kolu"), "").ToString().Contains("BIREYSEL"), "Kişi", "Kurum"))
                        'Adresler Dataset den filtreleme yapılarak alınacak.
                        ds2.Tables(0).DefaultView.RowFilter = "[Dosya No]='" + dr("Dosya No").ToString().Replace("'", "''") + "'"

                        ' Phones and addresses are gathered from every matching contact row. The
                        ' personal fields further down come from the first match only.
                        Dim phonelist As New List(Of String)
                        Dim addresslist As New List(Of String)
                        For Each drv As DataRowView In ds2.Tables(0).DefaultView
                            'phone
                            Dim phone As String = ChkNothingString(drv("Varsayılan telefon").ToString().Replace(" ", ""), "")
                            If phone <> "" And phonelist.IndexOf(phone) = -1 Then phonelist.Add(phone)
                            phone = ChkNothingString(drv("Telefon 1").ToString().Replace(" ", ""), "")
                            If phone <> "" And phonelist.IndexOf(phone) = -1 Then phonelist.Add(phone)
                            phone = ChkNothingString(drv("Telefon 2").ToString().Replace(" ", ""), "")
                            If phone <> "" And phonelist.IndexOf(phone) = -1 Then phonelist.Add(phone)
                            phone = ChkNothingString(drv("Telefon 3").ToString().Replace(" ", ""), "")
                            If phone <> "" And phonelist.IndexOf(phone) = -1 Then phonelist.Add(phone)
                            'address
                            addresslist.Add(ChkNothingString(drv("Adres Tipi").ToString(), "") + ": " + ChkNothingString(drv("Adresi").ToString(), "") + "," + ChkNothingString(drv("İlçe").ToString(), "") + "," + ChkNothingString(drv("İl").ToString(), ""))
                        Next
                        ' Only the first six distinct phones are kept, in the order found, and
                        ' empty slots get an empty string. Example: three numbers fill @Phone0 to
                        ' @Phone2 and leave @Phone3 to @Phone5 empty. An eighth number is dropped
                        ' from the phone columns but still appears in the note.
                        For phoneindex = 0 To 5
                            If phonelist.Count > phoneindex Then
                                command.Parameters.AddWithValue("@Phone" + phoneindex.ToString(), phonelist(phoneindex))
                            Else
                                command.Parameters.AddWithValue("@Phone" + phoneindex.ToString(), "")
                            End If
                        Next
                        ds2.Tables(0).DefaultView.RowFilter = "[Dosya No]='" + dr("Dosya No").ToString().Replace("'", "''") + "'"
                        ' With no matching contact row, the insert gets nulls for the personal
                        ' fields and status Derdest, and @FileCloseDate is not bound.
                        If ds2.Tables(0).DefaultView.Count > 0 Then
                            command.Parameters.AddWithValue("@City", ChkNothing(ds2.Tables(0).DefaultView(0)("İl"), DBNull.Value))
                            command.Parameters.AddWithValue("@TcNo", ChkNothing(ds2.Tables(0).DefaultView(0)("Vatandaslik Nosu"), DBNull.Value))
                            command.Parameters.AddWithValue("@BirthDate", ConvertDate(ds2.Tables(0).DefaultView(0)("Doğum Tarihi")))
                            command.Parameters.AddWithValue("@FatherName", ChkNothing(ds2.Tables(0).DefaultView(0)("Baba Adı"), DBNull.Value))
                            command.Parameters.AddWithValue("@MotherName", DBNull.Value)
                            ' The status here follows the contact report's closing date, but the
                            ' INSERT chosen above follows the case list's closing date. Both must
                            ' agree for @FileCloseDate to match the statement.
                            If ChkNothing(ds2.Tables(0).DefaultView(0)("Kapama Tarihi"), "") <> "" Then
                                command.Parameters.AddWithValue("@FileCloseDate", ConvertDate(dr("Kapanış Tarihi")))
                                command.Parameters.AddWithValue("@FileStatus", "İnfaz")
                            Else
                                command.Parameters.AddWithValue("@FileStatus", "Derdest")
                            End If
                            command.Parameters.AddWithValue("@TebligatDurumu", ChkNothing(ds2.Tables(0).DefaultView(0)("Ödeme Emri Tebliğ Şekli"), DBNull.Value))
                        Else
                            command.Parameters.AddWithValue("@City", DBNull.Value)
                            command.Parameters.AddWithValue("@TcNo", DBNull.Value)
                            command.Parameters.AddWithValue("@BirthDate", DBNull.Value)
                            command.Parameters.AddWithValue("@FatherName", DBNull.Value)
                            command.Parameters.AddWithValue("@MotherName", DBNull.Value)
                            command.Parameters.AddWithValue("@FileStatus", "Derdest")
                            command.Parameters.AddWithValue("@TebligatDurumu", DBNull.Value)
                        End If
                        ' The note holds all phones, one per line, followed by all address lines.
                        ' With nothing found, it is a single line break, since both joins give an
                        ' empty string.
                        command.Parameters.AddWithValue("@Note", String.Join(vbCrLf, phonelist) + vbCrLf + String.Join(vbCrLf, addresslist))
                        ' New customers are stored with Agent "0", unlike the update branch, which
                        ' records the current agent in its note.
                        command.Parameters.AddWithValue("@Agent", "0")
                        connection.Open()
                        command.ExecuteNonQuery()
                        connection.Close()

                        Added += 1
                    End If
                Catch ex As Exception
                    ' A failed row is reported and counted, then the loop moves on. The inner Try
                    ' stops a failure while reporting from ending the whole import.
                    Try
                        WriteExcelRow(dr, ex.ToString())
                        Problem += 1
                        lnkErrorsyts6.Text = "Hatalı Kayıtlar : " + Problem.ToString()
                        lnkErrorsyts6.Visible = True
                    Catch ex2 As Exception

                    End Try
                End Try
' Reached both by the normal path and by the GoTo for rows without a case number, so the summary
' label refreshes after every row.
NextRecord:
                lblRecordsYtsInfo6.Text = "Eklenen Kayıt : " + Added.ToString() + " Güncellenen Kayıt : " + Updated.ToString() + " Silinen Kayıt : " + Deleted.ToString() + " Hatalı Kayıt : " + Problem.ToString() + " Toplam Kayıt : " + ds.Tables(0).Rows.Count.ToString()
            Next
            ' Runs only when the loop finishes. It records the same counters shown in the summary
            ' label.
            LogDb("Excel Import(YTS-Ralrovan)", "Excel Dosyası Import Edildi Eklenen Kayıt : " + Added.ToString() + " Güncellenen Kayıt : " + Updated.ToString() + " Silinen Kayıt : " + Deleted.ToString() + " Hatalı Kayıt : " + Problem.ToString() + " Toplam Kayıt : " + ds.Tables(0).Rows.Count.ToString())
            btnOkYts6.Enabled = True
            btnCancel.Enabled = True
        Catch ex As Exception
            ' Failures outside the per-row handler, such as an unreadable workbook or a failed
            ' backup copy, end the run and show the full exception text.
            MessageBox.Show(ex.ToString(), "Hata", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            btnOkYts6.Enabled = True
            btnCancel.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Starts a process on the error workbook at a fixed path under the application folder. The
    ''' link becomes visible once any row has failed.
    ''' </summary>
    Private Sub lnkErrorsyts6_OpenLinkyts(sender As Object, e As OpenLinkEventArgs) Handles lnkErrorsyts6.OpenLink
        Dim oPro As New Process()
        oPro.StartInfo.FileName = Application.StartupPath + "\data\hatalı kayıtlar.xlsx"
        oPro.Start()
    End Sub
End Class
