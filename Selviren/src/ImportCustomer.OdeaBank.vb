' Imports customer records from two Excel workbooks into the MySQL Customers table: a risk report
' with one row per case, and an address file matched to it by ENTRY ID. The click handler checks
' its inputs, reads both workbooks, checks the address columns and copies both source files into
' the log folder. It then either updates each existing record and adds a note to it, or inserts a
' new record enriched with the first matching address row. Failed rows go to an error workbook
' that the error link opens, and the three button editors only fill file paths.
Option Compare Text
Imports MySql.Data.MySqlClient
Imports System.Net.Mail
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraPrinting
Imports System.Threading
Imports Selviren.PublicItems
Imports System.IO
Imports DevExpress.XtraEditors
Partial Public Class ImportCustomer
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' WithEvents fields for these controls; WithEvents is what lets a Handles clause bind a method
    ''' to a control's events.
    ''' </summary>
    Friend WithEvents lblRecordsRalmeriaBankInfo As System.Windows.Forms.Label
    Friend WithEvents ddlGroupRalmeriaBank As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblRecordsRalmeriaBank As System.Windows.Forms.Label
    Friend WithEvents lnkErrorsRalmeriaBank As DevExpress.XtraEditors.HyperLinkEdit
    Friend WithEvents btnOkRalmeriaBank As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtFilePath3Taltenex As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtFilePath2Taltenex As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtFilePath1Taltenex As DevExpress.XtraEditors.ButtonEdit

    ''' <summary>
    ''' Checks that the address table has all twelve columns that the insert branch later reads from
    ''' address rows, so a wrong file is rejected before any database write rather than failing on
    ''' every row.
    ''' </summary>
    Private Function IsExcelFormatOkRalmeriaBank2(ByVal dt As DataTable) As Boolean

        Try
            ' Checks run in a fixed order and stop at the first missing column, so the user sees
            ' one message naming only that column.
            If dt.Columns("ENTRY ID") Is Nothing Then
                MessageBox.Show("Adres Dosya formatı geçersiz. 'ENTRY ID' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("VATANDASLIK NO") Is Nothing Then
                MessageBox.Show("Adres Dosya formatı geçersiz. 'VATANDASLIK NO' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("DOGUM TARIHI") Is Nothing Then
                MessageBox.Show("Adres Dosya formatı geçersiz. 'DOGUM TARIHI' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("BABA ADI") Is Nothing Then
                MessageBox.Show("Adres Dosya formatı geçersiz. 'BABA ADI' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("IHBAR SONUCU") Is Nothing Then
                MessageBox.Show("Adres Dosya formatı geçersiz. 'IHBAR SONUCU' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("IHBAR ILETIM TARIHI") Is Nothing Then
                MessageBox.Show("Adres Dosya formatı geçersiz. 'IHBAR ILETIM TARIHI' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("SEHIR ISMI") Is Nothing Then
                MessageBox.Show("Adres Dosya formatı geçersiz. 'SEHIR ISMI' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("TERCIH EDILEN ADRES MI?") Is Nothing Then
                MessageBox.Show("Adres Dosya formatı geçersiz. 'TERCIH EDILEN ADRES MI?' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("TERCIH EDILEN TELEFON NO") Is Nothing Then
                MessageBox.Show("Adres Dosya formatı geçersiz. 'TERCIH EDILEN TELEFON NO' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("TELEFON NO 1") Is Nothing Then
                MessageBox.Show("Adres Dosya formatı geçersiz. 'TELEFON NO 1' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("TELEFON NO 2") Is Nothing Then
                MessageBox.Show("Adres Dosya formatı geçersiz. 'TELEFON NO 2' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("TELEFON NO 3") Is Nothing Then
                MessageBox.Show("Adres Dosya formatı geçersiz. 'TELEFON NO 3' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
        Catch ex As Exception
            ' Any exception during the checks is caught here, including a Nothing table, which
            ' raises NullReferenceException; it is reported as a format problem and the method
            ' returns False.
            MessageBox.Show("Excel kolonları kontrolü yapılırken bir hata oluştu. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

        ' Reached only when none of the twelve lookups returned Nothing.
        Return True
    End Function

    ''' <summary>
    ''' Runs the whole import on the UI thread, one risk-report row at a time, and keeps counts of
    ''' added, updated and failed rows for the labels and the database log.
    ''' </summary>
    Private Sub btnOkRalmeriaBank_Click(sender As Object, e As EventArgs) Handles btnOkOdeaBank.Click
        ' The path and group checks run before the Try, so a rejected input leaves both buttons
        ' untouched.
        If txtFilePath1OdeaBank.Text = "" Then
            MessageBox.Show("Risk Raporu Dosya Yolu Seçmelisiniz")
            Exit Sub
        End If
        If txtFilePath2OdeaBank.Text = "" Then
            MessageBox.Show("Adres Bilgileri Dosya Yolu Seçmelisiniz")
            Exit Sub
        End If
        ' SelectedItem.Value is late-bound; under Option Compare Text the comparison with an empty
        ' string is case-insensitive, which makes no difference for the empty check.
        If ddlGroupOdeaBank.SelectedItem.Value = "" Then
            MessageBox.Show("Kurum Seçmelisiniz")
            Exit Sub
        End If

        Try
            ' Both buttons stay disabled while Application.DoEvents runs inside the loop, so a
            ' second click cannot start an overlapping import or cancel halfway.
            btnOkOdeaBank.Enabled = False
            btnCancel.Enabled = False
            Dim ds As DataSet
            Dim ds2 As DataSet
            ds = ReadBigExcel(txtFilePath1OdeaBank.Text, 1, "", "")
            ds2 = ReadBigExcel(txtFilePath2OdeaBank.Text, 1, "", "")
            ' Exit Sub inside the Try still runs the Finally, so the buttons come back on. Because
            ' Or does not short-circuit, both datasets must be non-Nothing here.
            If ds.Tables.Count = 0 Or ds2.Tables.Count = 0 Then Exit Sub
            ' The value is converted implicitly to Integer; a non-numeric value throws, and the
            ' outer Catch reports it.
            Dim GroupId As Integer = ddlGroupOdeaBank.SelectedItem.Value
            ' Both workbooks are validated before any file copy or database write happens; the
            ' validators show their own messages.
            If IsExcelFormatOkRalmeriaBank1(ds.Tables(0)) = False Then Exit Sub
            If IsExcelFormatOkRalmeriaBank2(ds2.Tables(0)) = False Then Exit Sub
            ' The header is written once, before the loop in which WriteExcelRow records failing
            ' rows.
            WriteExcelHeader(ds.Tables(0))
            ' The configuration is read once and supplies the backup flag plus the server address
            ' and port for every per-row connection.
            Dim DefaultConfig As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
            ' Under Option Compare Text this also matches "true" or "TRUE".
            If DefaultConfig.AutoExcelBackup = "True" Then frmMain.BackupToExcel("Import")

            ' Names carry a timestamp down to the second. File.Copy is called without overwrite,
            ' so an existing file of the same name throws IOException, and so does a missing log
            ' folder. Either aborts the import before any row is processed.
            Dim BackupFile As String = Application.StartupPath & "\log\Import" & Now.ToString("dd-MM-yyyy HH-mm-ss") & "-Kopya.xlsx"
            File.Copy(txtFilePath1OdeaBank.Text, BackupFile)
            ' Now is read again here, so the two copies can differ by a second in their names.
            Dim BackupFile2 As String = Application.StartupPath & "\log\Import Adres" & Now.ToString("dd-MM-yyyy HH-mm-ss") & "-Kopya.xlsx"
            File.Copy(txtFilePath2OdeaBank.Text, BackupFile2)

            ' A local log entry records the source path and its copy; LogDb on the next lines
            ' writes the start and the final totals to the database.
            Dim importLogger As New Logger
            importLogger.WriteLog("Excel Import(RalmeriaBank)", "", "Excel Dosyası Import Edildi:" & txtFilePath1OdeaBank.Text & " Kopyası : " & BackupFile)

            Dim Added As Integer = 0
            Dim Deleted As Integer = 0
            Dim Updated As Integer = 0
            Dim ErrorCount As Integer = 0

            PublicItems.LogDb("Excel Import(RalmeriaBank)", "Excel Dosyası Import Ediliyor : " & txtFilePath1OdeaBank.Text & " Kopyası : " & BackupFile & " Toplam Kayıt : " & ds.Tables(0).Rows.Count)
            Dim intCount As Integer = 0
            ' Each row has its own Try, so one failing row is logged and counted and the loop goes
            ' on to the next.
            For Each dr As DataRow In ds.Tables(0).Rows
                Try
                    ' DoEvents lets the labels repaint during a long import; the disabled buttons
                    ' are what keep this from re-entering the handler.
                    Application.DoEvents()
                    intCount = intCount + 1
                    ' The class-level Imported flag is set as soon as any row is attempted, even
                    ' if that row later fails.
                    Imported = True
                    lblRecordsOdeaBank.Text = "Kayıtlar Aktarılıyor : " & intCount & "/" & ds.Tables(0).Rows.Count


                    ' ENTRY ID is the only required field. Exit Try jumps past End Try, so the
                    ' summary label below is still refreshed for a rejected row.
                    If PublicItems.ChkNothing(dr("ENTRY ID"), "") = "" Then
                        WriteExcelRow(dr, "Zorunlu Alanlar Yok")
                        ErrorCount = ErrorCount + 1
                        lnkErrorsOdeaBank.Text = "Hatalı Kayıtlar : " & ErrorCount
                        lnkErrorsOdeaBank.Visible = True
                        Exit Try
                    End If
                    ' The lookup uses both the selected group and ENTRY ID. A positive id means
                    ' the case exists and is updated; zero or less means it is inserted.
                    Dim intRecordId As Integer = PublicItems.GetRecordId(GroupId, dr("ENTRY ID"))
                    If intRecordId > 0 Then

                        ' Each row opens and closes its own connection around each command, so
                        ' nothing stays open between rows or after a failure.
                        Dim sqlConnect As New MySqlConnection("server=" + DefaultConfig.ServerIp + ";user=asistan;database=phonebook;port=" & DefaultConfig.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;")

                        ' An update touches only five case columns. Name, identity, phone and
                        ' address fields of existing records are left as they are, and the address
                        ' file is not read for them.
                        Dim sql As String = "Update Customers set Total=@Total,FileStatus=@FileStatus,IcraDairesi=@IcraDairesi,EsasNo=@EsasNo,FileCloseDate=@FileCloseDate"
                        sql = sql & " Where RecId=@RecId "
                        Dim sqlComm As New MySqlCommand(sql, sqlConnect)

                        ' Dots are removed before storing, e.g. "1.250" becomes "1250"; the value
                        ' reaches ChkNothing already converted to a string.
                        sqlComm.Parameters.AddWithValue("@Total", PublicItems.ChkNothing(dr("TOPLAM MEVCUT FARK").ToString.Replace(".", ""), DBNull.Value))
                        ' Any non-empty KAPAMA TIPI marks the case "İnfaz"; an empty one marks it
                        ' "Derdest".
                        sqlComm.Parameters.AddWithValue("@FileStatus", IIf(PublicItems.ChkNothing(dr("KAPAMA TIPI"), "") = "", "Derdest", "İnfaz"))
                        sqlComm.Parameters.AddWithValue("@FileCloseDate", PublicItems.ConvertDate(dr("KAPAMA TARIHI")))
                        ' String.Replace is ordinal and ignores Option Compare Text, so only the
                        ' exact "İcra" is removed; e.g. "Ankara 3. İcra" becomes "Ankara 3 " with
                        ' its trailing space kept.
                        sqlComm.Parameters.AddWithValue("@IcraDairesi", PublicItems.ChkNothing(dr("ICRA DAIRESI KODU"), "").ToString.Replace("İcra", "").Replace(".", ""))

                        ' Dashes become slashes, e.g. "2021-345" becomes "2021/345"; a "0-0" file
                        ' number turns into "0/0" and is stored as an empty string.
                        Dim esasNo As String = PublicItems.ChkNothing(dr("DOSYA NO"), "").ToString.Replace("-", "/")
                        sqlComm.Parameters.AddWithValue("@EsasNo", IIf(esasNo = "0/0", "", esasNo))
                        sqlComm.Parameters.AddWithValue("@RecId", intRecordId)
                        ' If the update throws, the Finally still closes the connection, and the
                        ' exception goes to the row Catch, so no note is written for that row.
                        sqlConnect.Open()
                        Try
                            sqlComm.ExecuteNonQuery()
                        Finally
                            sqlConnect.Close()
                        End Try

                        'Not ekleniyor
                        Dim SqlNote As String = "INSERT INTO CustomerNotes(CustomerId,Agent,AgentNumber,Note,NoteType) Values(@CustomerId,@Agent,@AgentNumber,@Note,@NoteType);"
                        ' The note reuses the connection object closed just above; it is reopened
                        ' below for this second command.
                        Dim sqlCommNote As New MySqlCommand(SqlNote, sqlConnect)
                        sqlCommNote.Parameters.AddWithValue("@CustomerId", intRecordId)
                        sqlCommNote.Parameters.AddWithValue("@Agent", PublicItems.AgentName)
                        sqlCommNote.Parameters.AddWithValue("@AgentNumber", PublicItems.AgentNumber)
                        sqlCommNote.Parameters.AddWithValue("@Note", "Güncelleme : " & "Excel Toplu Güncelleme")
                        ' Note type 2 with a fixed text marks the record as touched by the bulk
                        ' Excel update, attributed to the current agent.
                        sqlCommNote.Parameters.AddWithValue("@NoteType", 2)
                        Serilog.Log.Information("btnOkRalmeriaBank_Click log ekleniyor CustomerId : {CustomerId} Agent : {Agent} AgentNumber : {AgentNumber} Note : {Note} NoteType : {NoteType}", intRecordId, PublicItems.AgentName, PublicItems.AgentNumber, "Güncelleme : " & "Excel Toplu Güncelleme", 2)
                        sqlConnect.Open()
                        Try
                            sqlCommNote.ExecuteNonQuery()
                        Finally
                            sqlConnect.Close()
                        End Try
                        Serilog.Log.Information("btnOkRalmeriaBank_Click log eklendi CustomerId : {CustomerId} Agent : {Agent} AgentNumber : {AgentNumber} Note : {Note} NoteType : {NoteType}", intRecordId, PublicItems.AgentName, PublicItems.AgentNumber, "Güncelleme : " & "Excel Toplu Güncelleme", 2)
                        ' Counted once both statements ran without an exception, even if the
                        ' update matched no row.
                        Updated = Updated + 1
                    Else
                        'Yeni Kayıt Ekle
                        Dim sqlConnect As New MySqlConnection("server=" + DefaultConfig.ServerIp + ";user=asistan;database=phonebook;port=" & DefaultConfig.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;")
                        ' The insert has 27 named placeholders. MySqlCommand binds them by name,
                        ' so the order of AddWithValue calls does not matter, but each name must
                        ' be added exactly once.
                        Dim sql As String = "INSERT INTO Customers(FileNo,GroupId,Total,IcraDairesi,EsasNo,FileDate,FileType,FileStatus,FileCloseDate,TcNo,FileAccount,Name0,FileCompany,BirthDate,FatherName,MotherName,Phone0,Phone1,Phone2,Phone3,Phone4,Phone5,City,Note,Agent,TebligatDurumu,TebligatTarihi) Values(@FileNo,@GroupId,@Total,@IcraDairesi,@EsasNo,@FileDate,@FileType,@FileStatus,@FileCloseDate,@TcNo,@FileAccount,@Name0,@FileCompany,@BirthDate,@FatherName,@MotherName,@Phone0,@Phone1,@Phone2,@Phone3,@Phone4,@Phone5,@City,@Note,@Agent,@TebligatDurumu,@TebligatTarihi)"
                        Dim sqlComm As New MySqlCommand(sql, sqlConnect)

                        sqlComm.Parameters.AddWithValue("@FileNo", PublicItems.ChkNothing(dr("ENTRY ID"), ""))
                        sqlComm.Parameters.AddWithValue("@GroupId", GroupId)


                        sqlComm.Parameters.AddWithValue("@Total", PublicItems.ChkNothing(dr("TOPLAM MEVCUT FARK").ToString.Replace(".", ""), DBNull.Value))
                        sqlComm.Parameters.AddWithValue("@IcraDairesi", PublicItems.ChkNothing(dr("ICRA DAIRESI KODU"), "").ToString.Replace("İcra", "").Replace(".", ""))

                        Dim esasNo As String = PublicItems.ChkNothing(dr("DOSYA NO"), "").ToString.Replace("-", "/")
                        sqlComm.Parameters.AddWithValue("@EsasNo", IIf(esasNo = "0/0", "", esasNo))
                        ' The case date comes from the team assignment date column and the file
                        ' type from the product code.
                        sqlComm.Parameters.AddWithValue("@FileDate", PublicItems.ConvertDate(dr("TAKIM ATAMA TARIHI")))
                        sqlComm.Parameters.AddWithValue("@FileType", PublicItems.ChkNothing(dr("URUN KODU"), ""))
                        sqlComm.Parameters.AddWithValue("@FileStatus", IIf(PublicItems.ChkNothing(dr("KAPAMA TIPI"), "") = "", "Derdest", "İnfaz"))
                        sqlComm.Parameters.AddWithValue("@FileCloseDate", PublicItems.ConvertDate(dr("KAPAMA TARIHI")))
                        sqlComm.Parameters.AddWithValue("@FileAccount", PublicItems.ChkNothing(dr("MUSTERI NO"), DBNull.Value))
                        sqlComm.Parameters.AddWithValue("@Name0", PublicItems.CleanNameInput(PublicItems.ChkNothing(dr("MUSTERI ADI SOYADI"), DBNull.Value)))


                        ' Quotes in ENTRY ID are doubled for the filter expression, e.g. O'NEIL
                        ' becomes 'O''NEIL'. The filter and sort are reset on the shared view for
                        ' every inserted row.
                        ds2.Tables(0).DefaultView.RowFilter = "[ENTRY ID]='" & dr("ENTRY ID").ToString().Replace("'", "''") & "'"
                        ds2.Tables(0).DefaultView.Sort = "[TERCIH EDILEN ADRES MI?] Asc"
                        ' Works as a flag: 0 until the first matching address row has been used,
                        ' then 1.
                        Dim intCount2 As Integer = 0
                        For Each dr2 As DataRowView In ds2.Tables(0).DefaultView
                            ' Only the first address row after the ascending sort on TERCIH EDILEN
                            ' ADRES MI? is used. Any further rows for the same ENTRY ID are
                            ' skipped. If no address row matches, the TcNo, contact and notice
                            ' parameters are added empty after the loop.
                            If intCount2 = 0 Then
                                intCount2 = intCount2 + 1
                                sqlComm.Parameters.AddWithValue("@TcNo", PublicItems.ChkNothing(dr2("VATANDASLIK NO"), DBNull.Value))
                                ' A non-empty citizenship number marks the record a person
                                ' ("Kişi"), otherwise an institution ("Kurum").
                                sqlComm.Parameters.AddWithValue("@FileCompany", IIf(PublicItems.ChkNothing(dr2("VATANDASLIK NO"), "") = "", "Kurum", "Kişi"))
                                sqlComm.Parameters.AddWithValue("@BirthDate", PublicItems.ConvertDate(dr2("DOGUM TARIHI")))
                                sqlComm.Parameters.AddWithValue("@FatherName", PublicItems.ChkNothing(dr2("BABA ADI"), DBNull.Value))
                                ' The address file has no mother name or fifth and sixth phone, so
                                ' these are always stored as NULL.
                                sqlComm.Parameters.AddWithValue("@MotherName", DBNull.Value)
                                sqlComm.Parameters.AddWithValue("@TebligatDurumu", PublicItems.ChkNothing(dr2("IHBAR SONUCU"), DBNull.Value))
                                sqlComm.Parameters.AddWithValue("@TebligatTarihi", PublicItems.ConvertDate(dr2("IHBAR ILETIM TARIHI")))

                                sqlComm.Parameters.AddWithValue("@City", PublicItems.ChkNothing(dr2("SEHIR ISMI"), DBNull.Value))

                                ' Each phone is cleaned by CleanPhoneInput after a missing cell is
                                ' replaced with DBNull.
                                sqlComm.Parameters.AddWithValue("@Phone0", PublicItems.CleanPhoneInput(PublicItems.ChkNothing(dr2("TERCIH EDILEN TELEFON NO"), DBNull.Value)))
                                sqlComm.Parameters.AddWithValue("@Phone1", PublicItems.CleanPhoneInput(PublicItems.ChkNothing(dr2("TELEFON NO 1"), DBNull.Value)))
                                sqlComm.Parameters.AddWithValue("@Phone2", PublicItems.CleanPhoneInput(PublicItems.ChkNothing(dr2("TELEFON NO 2"), DBNull.Value)))
                                sqlComm.Parameters.AddWithValue("@Phone3", PublicItems.CleanPhoneInput(PublicItems.ChkNothing(dr2("TELEFON NO 3"), DBNull.Value)))
                                sqlComm.Parameters.AddWithValue("@Phone4", DBNull.Value)
                                sqlComm.Parameters.AddWithValue("@Phone5", DBNull.Value)

                            End If
                        Next
                        ' No address row: as with an empty VATANDASLIK NO, the case is a "Kurum".
                        If intCount2 = 0 Then
                            sqlComm.Parameters.AddWithValue("@FileCompany", "Kurum")
                            ' These thirteen names plus @FileCompany are exactly the fourteen
                            ' parameters the loop adds, so a parameter added to the loop must also
                            ' be added to this list.
                            For Each parameterName As String In {"@TcNo", "@BirthDate", "@FatherName", "@MotherName", "@TebligatDurumu", "@TebligatTarihi", "@City", "@Phone0", "@Phone1", "@Phone2", "@Phone3", "@Phone4", "@Phone5"}
                                sqlComm.Parameters.AddWithValue(parameterName, DBNull.Value)
                            Next
                        End If
                        ' New records always start with an empty note and agent "0", whatever the
                        ' agent running the import.
                        sqlComm.Parameters.AddWithValue("@Note", "")
                        sqlComm.Parameters.AddWithValue("@Agent", "0")

                        sqlConnect.Open()
                        Try
                            sqlComm.ExecuteNonQuery()
                        Finally
                            sqlConnect.Close()
                        End Try
                        ' Counted only after the insert returned without an exception.
                        Added = Added + 1

                    End If

                Catch ex As Exception
                    ' The full exception text is written beside the row. The inner Try swallows a
                    ' failure while recording the error, so the loop still goes on.
                    Try

                        WriteExcelRow(dr, ex.ToString)
                        ErrorCount = ErrorCount + 1
                        lnkErrorsOdeaBank.Text = "Hatalı Kayıtlar : " & ErrorCount
                        lnkErrorsOdeaBank.Visible = True
                    Catch

                    End Try
                End Try
                ' Refreshed after every row, successful or not, so the label always shows the
                ' running totals.
                lblRecordsOdeaBankInfo.Text = "Eklenen Kayıt : " & Added & " Güncellenen Kayıt : " & Updated & " Silinen Kayıt : " & Deleted & " Hatalı Kayıt : " & ErrorCount & " Toplam Kayıt : " & ds.Tables(0).Rows.Count
            Next
            ' The final database log entry is written only when the loop finishes; an exception
            ' from the outer Try skips it.
            PublicItems.LogDb("Excel Import(RalmeriaBank)", "Excel Dosyası Import Edildi " & "Eklenen Kayıt : " & Added & " Güncellenen Kayıt : " & Updated & " Silinen Kayıt : " & Deleted & " Hatalı Kayıt : " & ErrorCount & " Toplam Kayıt : " & ds.Tables(0).Rows.Count)
            btnOkOdeaBank.Enabled = True
            btnCancel.Enabled = True
        Catch ex As Exception
            ' This handles failures outside the per-row Try, such as reading the workbooks,
            ' loading the configuration or copying the files.
            MessageBox.Show(ex.ToString, "Hata", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            btnOkOdeaBank.Enabled = True
            btnCancel.Enabled = True
        Finally
            ' The Finally re-enables the buttons on every exit path, including the early Exit Sub
            ' lines after validation.
            btnOkOdeaBank.Enabled = True
            btnCancel.Enabled = True
        End Try

    End Sub

    ''' <summary>
    ''' Opens the error workbook from the data folder under the startup path with its associated
    ''' application.
    ''' </summary>
    Private Sub lnkErrorsRalmeriaBank_OpenLink(sender As Object, e As OpenLinkEventArgs) Handles lnkErrorsOdeaBank.OpenLink
        Dim p As New Process()
        p.StartInfo = New ProcessStartInfo(Application.StartupPath & "\data\hatalı kayıtlar.xlsx")
        p.Start()
    End Sub

    ''' <summary>
    ''' The path is changed only when the dialog returns OK, so cancelling keeps the previous path.
    ''' </summary>
    Private Sub txtFilePathTaltenex1_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtFilePath1Ihope.ButtonClick
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            txtFilePath1Ihope.Text = OpenFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' Like the first picker, but with its own dialog and path editor.
    ''' </summary>
    Private Sub txtFilePathTaltenex2_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtFilePath2Ihope.ButtonClick
        If OpenFileDialog2.ShowDialog() = DialogResult.OK Then
            txtFilePath2Ihope.Text = OpenFileDialog2.FileName
        End If
    End Sub

    ''' <summary>
    ''' The same pattern for the third path editor and dialog.
    ''' </summary>
    Private Sub txtFilePathTaltenex3_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtFilePath3Ihope.ButtonClick
        If OpenFileDialog3.ShowDialog() = DialogResult.OK Then
            txtFilePath3Ihope.Text = OpenFileDialog3.FileName
        End If
    End Sub

End Class
