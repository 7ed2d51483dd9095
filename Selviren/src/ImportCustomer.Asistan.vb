' Handles the import button of the customer import form. It reads the chosen spreadsheet and
' checks its layout, then lets the user pick which columns may overwrite existing data. It then
' walks every row and deletes, updates or inserts a customer record in the MySQL phonebook
' database. Before touching data it can run a full backup through frmMain, copies the source file
' into the log folder and writes log entries; at the end it logs the totals and the chosen column
' list. Rows are matched to existing customers by the group derived from Kurum Adı plus Föy No.
' Option Compare Text makes every = and <> on strings in this file case-insensitive.
Option Compare Text

Imports System.IO
Imports DevExpress.XtraEditors.Controls
Imports Model
Imports MySql.Data.MySqlClient
Imports Serilog

Partial Public Class ImportCustomer
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Runs the whole import on the UI thread. The DoEvents calls keep the labels repainting, and
    ''' the OK and Cancel buttons are disabled so a second click cannot start another import while
    ''' the loop pumps messages. The outer Finally re-enables both buttons on every exit, including
    ''' the early Exit Sub when the workbook yields no tables.
    ''' </summary>
    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        Try
            ' An empty path ends the click before any button is disabled or any file is read.
            If txtFilePath.Text = "" Then Exit Sub
            btnOk.Enabled = False
            btnCancel.Enabled = False
            ' Only the first table of the returned DataSet is used; every later step reads
            ' dsExcel.Tables(0).
            Dim dsExcel As DataSet = ReadBigExcel(txtFilePath.Text, 1, "", "")
            If dsExcel.Tables.Count = 0 Then Exit Sub
            ' When the layout check fails, the import stops before any backup, file copy or
            ' database write.
            If Not IsExcelFormatOk(dsExcel.Tables(0)) Then
                btnOk.Enabled = True
                btnCancel.Enabled = True
                Exit Sub
            End If

            Dim dlg As New ImportColumns
            ' The dialog receives the sheet before it is shown. Its lstColumns check states later
            ' decide which fields an update overwrites, while inserts ignore them.
            dlg.tblColumns = dsExcel.Tables(0)

            ' Cancelling the column dialog leaves the database and the log folder untouched.
            If dlg.ShowDialog() <> DialogResult.OK Then
                btnOk.Enabled = True
                btnCancel.Enabled = True
                Exit Sub
            End If
            Application.DoEvents()
            ' The header of the error output is written once from the source columns, before any
            ' WriteExcelRow call in the loop appends rows under it.
            WriteExcelHeader(dsExcel.Tables(0))

            ' groupId and grupad persist across rows and act as a one-entry cache of the last
            ' group lookup.
            Dim groupId As Integer
            Dim grupad As String = "", newgrup As String = ""
            '' backup
            Dim config_ As Model.Dto.Config.UygulamaConfig

            ' The same config supplies the server address and port for every connection string
            ' built inside the loop.
            config_ = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
            ' When automatic backup is on, the data is exported through frmMain before any row is
            ' changed.
            If config_.AutoExcelBackup Then
                frmMain.BackupToExcel("Import")
            End If
            Application.DoEvents()
            Dim kaynakYol As String
            Dim hedefYol As String
            kaynakYol = System.Windows.Forms.Application.StartupPath
            hedefYol = "\log\Import"
            Dim tarih As Date = Now
            ' The stamp follows "Import" directly, with no separator, so the copy lands in
            ' StartupPath\log under a name shaped like Import<day-month-year
            ' hour-minute-second>-Kopya.xlsx.
            Dim backupfile As String = kaynakYol & hedefYol _
                & tarih.ToString("dd-MM-yyyy HH-mm-ss") & "-Kopya.xlsx"
            ' File.Copy without overwrite throws if the target already exists, as with two imports
            ' in the same second, or if the log folder is missing. The outer Catch then shows the
            ' error and no row is processed.
            File.Copy(txtFilePath.Text, backupfile)
            Dim logger As New Logger
            logger.WriteLog("Excel Import(Asistan)", "", "Excel Dosyası Import Edildi:" & txtFilePath.Text & " Kopyası : " & backupfile)

            ' These counters feed the running summary label and the final LogDb entry. A row adds
            ' to at most one of them, and a delete request for a record that is not found adds to
            ' none.
            Dim InsertedRow As Integer = 0, DeletedRow As Integer = 0, UpdatedRow As Integer = 0
            Dim ErrorRow As Integer = 0
            ' The start entry records the source path, the path of the copy and the row count
            ' before any row is written.
            publicitems.LogDb("Excel Import(Asistan)", "Excel Dosyası Import Ediliyor : " & txtFilePath.Text & " Kopyası : " & backupfile & " Toplam Kayıt : " & dsExcel.Tables(0).Rows.Count)
            Application.DoEvents()
            Dim rowCounter As Integer = 0
            ' Each row has its own Try, so an exception is recorded against that row and the loop
            ' moves on to the next one.
            For Each rw As DataRow In dsExcel.Tables(0).Rows
                Try
                    ' Pumping messages at the start of each row lets lblRecords and the error link
                    ' repaint during a long import.
                    Application.DoEvents()
                    rowCounter += 1
                    ' Set on every row that is reached, so it becomes True once any row has been
                    ' visited, whether or not that row succeeded.
                    Me.Imported = True
                    lblRecords.Text = "Kayıtlar Aktarılıyor : " & rowCounter & "/" & dsExcel.Tables(0).Rows.Count
                    ' A row missing Kurum Adı or Föy No is written to the error output and
                    ' skipped. GoTo Devam jumps to the end of the Try body, so the summary label
                    ' below still updates for that row.
                    If publicitems.ChkNothing(rw("Kurum Adı"), "") = "" Or publicitems.ChkNothing(rw("Föy No"), "") = "" Then
                        WriteExcelRow(rw, "Zorunlu Alanlar Yok")
                        ErrorRow += 1
                        lnkErrors.Text = "Hatalı Kayıtlar : " & ErrorRow
                        lnkErrors.Visible = True
                        GoTo Devam
                    End If

                    newgrup = publicitems.ChkNothing(rw("Kurum Adı"), "")
                    ' Consecutive rows with the same institution reuse the cached groupId. Under
                    ' Option Compare Text, "ABC" followed by "abc" counts as unchanged and skips
                    ' GetGroupId. Rows that alternate between institutions trigger a lookup each
                    ' time.
                    If grupad <> newgrup Then
                        grupad = newgrup
                        groupId = publicitems.GetGroupId(grupad)
                    End If
                    '' find existing record
                    Dim recordId As Integer = publicitems.GetRecordId(groupId, rw("Föy No"))
                    ' GetRecordId returns a positive id when a customer with this group and Föy No
                    ' exists. A row asks for deletion when the sheet has more than 37 columns and
                    ' its 38th cell (index 37) reads "sil" in any casing; for example "SIL"
                    ' lowercases to "sil". This check comes before the update/insert split, so a
                    ' deletion row is never inserted, even when no record matches.
                    If dsExcel.Tables(0).Columns.Count > 37 AndAlso publicitems.ChkNothing(rw.Item(37), "").ToString.ToLower = "sil" Then
                        ' Kayıt silinecek
                        If recordId > 0 Then
                            ' Each row builds its own connection from the server address and SQL
                            ' port in the config.
                            Dim mySqlConnectionStr As String = "server=" & config_.ServerIp & ";user=asistan;database=phonebook;port=" & config_.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;"
                            Dim sqlConnection As New MySqlConnection(mySqlConnectionStr)
                            ' One batch removes the rows keyed by CustomerId in four tables before
                            ' the Customers row itself, with all five statements bound to the same
                            ' @RecId.
                            Dim commandText As String = "Delete From CustomerPromises Where CustomerId=@RecId; Delete From CustomersGsmByTc Where CustomerId=@RecId; Delete From Customers118 Where CustomerId=@RecId; Delete From CustomerNotes Where CustomerId=@RecId; Delete From Customers Where  RecId=@RecId;"
                            Dim sqlCommand = New MySqlCommand(commandText, sqlConnection)
                            sqlCommand.Parameters.AddWithValue("@RecId", recordId)
                            Log.Information("Not Siliniyor içeri aktarırken {CustomerId} : ", recordId)
                            ' The Finally closes the connection even when the batch fails. The
                            ' exception then reaches the per-row Catch, and DeletedRow is not
                            ' incremented.
                            sqlConnection.Open()
                            Try
                                sqlCommand.ExecuteNonQuery()
                            Finally
                                sqlConnection.Close()
                            End Try
                            Log.Information("Not Silindi içeri aktarırken {CustomerId} : ", recordId)
                            DeletedRow += 1
                        End If
                        ' Whether or not a record was deleted, the row ends here and is never
                        ' handled as an update or insert.
                        GoTo Devam
                    End If
                    If recordId > 0 Then
                        Dim mySqlConnectionStr As String = "server=" & config_.ServerIp & ";user=asistan;database=phonebook;port=" & config_.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;"
                        Dim sqlConnection As New MySqlConnection(mySqlConnectionStr)
                        ' FileNo and GroupId are written on every update, and each optional column
                        ' is appended only when its caption is checked in the dialog. For example,
                        ' with only Şehir and Not checked, the text becomes Update Customers set
                        ' FileNo=@FileNo,GroupId=@GroupId ,City=@City,Note=@Note Where
                        ' RecId=@RecId, and unchecked columns keep their stored values.
                        Dim commandText As String = "Update Customers set FileNo=@FileNo,GroupId=@GroupId "
                        If dlg.lstColumns.Items("Kapanma Tarihi").CheckState = CheckState.Checked Then
                            commandText &= ",FileCloseDate=@FileCloseDate"
                        End If
                        If dlg.lstColumns.Items("Borçlu Türü").CheckState = CheckState.Checked Then
                            commandText &= ",FileCompany=@FileCompany"
                        End If
                        If dlg.lstColumns.Items("Ek Alan 3").CheckState = CheckState.Checked Then
                            commandText &= ",EkAlan3=@EkAlan3"
                        End If
                        If dlg.lstColumns.Items("Ek Alan 2").CheckState = CheckState.Checked Then
                            commandText &= ",EkAlan2=@EkAlan2"
                        End If
                        If dlg.lstColumns.Items("Ek Alan 1").CheckState = CheckState.Checked Then
                            commandText &= ",EkAlan1=@EkAlan1"
                        End If
                        If dlg.lstColumns.Items("Tebligat Tarihi").CheckState = CheckState.Checked Then
                            commandText &= ",TebligatTarihi=@TebligatTarihi"
                        End If
                        If dlg.lstColumns.Items("Tebligat Durumu").CheckState = CheckState.Checked Then
                            commandText &= ",TebligatDurumu=@TebligatDurumu"
                        End If
                        If dlg.lstColumns.Items("Barkod").CheckState = CheckState.Checked Then
                            commandText &= ",Barkod=@Barkod"
                        End If
                        If dlg.lstColumns.Items("Agent").CheckState = CheckState.Checked Then
                            commandText &= ",Agent=@Agent"
                        End If
                        If dlg.lstColumns.Items("Borç Tutarı").CheckState = CheckState.Checked Then
                            commandText &= ",Total=@Total"
                        End If
                        If dlg.lstColumns.Items("Sonraki Arama Tarihi").CheckState = CheckState.Checked Then
                            commandText &= ",NextCallDate=@NextCallDate"
                        End If
                        If dlg.lstColumns.Items("3.Yakını").CheckState = CheckState.Checked Then
                            commandText &= ",Name5=@Name5"
                        End If
                        If dlg.lstColumns.Items("3.Yakını Telefon").CheckState = CheckState.Checked Then
                            commandText &= ",Phone5=@Phone5"
                        End If
                        If dlg.lstColumns.Items("2.Yakını").CheckState = CheckState.Checked Then
                            commandText &= ",Name4=@Name4"
                        End If
                        If dlg.lstColumns.Items("2.Yakını Telefon").CheckState = CheckState.Checked Then
                            commandText &= ",Phone4=@Phone4"
                        End If
                        If dlg.lstColumns.Items("1.Yakını").CheckState = CheckState.Checked Then
                            commandText &= ",Name3=@Name3"
                        End If
                        If dlg.lstColumns.Items("1.Yakını Telefon").CheckState = CheckState.Checked Then
                            commandText &= ",Phone3=@Phone3"
                        End If
                        If dlg.lstColumns.Items("Adı Soyadı").CheckState = CheckState.Checked Then
                            commandText &= ",Name0=@Name0"
                        End If
                        If dlg.lstColumns.Items("Ev Telefonu").CheckState = CheckState.Checked Then
                            commandText &= ",Phone2=@Phone2"
                        End If
                        If dlg.lstColumns.Items("İş Telefonu").CheckState = CheckState.Checked Then
                            commandText &= ",Phone1=@Phone1"
                        End If
                        If dlg.lstColumns.Items("Cep Telefonu").CheckState = CheckState.Checked Then
                            commandText &= ",Phone0=@Phone0"
                        End If
                        If dlg.lstColumns.Items("Gelişme Sonucu").CheckState = CheckState.Checked Then
                            commandText &= ",FileStatus2=@FileStatus2"
                        End If
                        If dlg.lstColumns.Items("Hukuki Durumu").CheckState = CheckState.Checked Then
                            commandText &= ",FileStatus=@FileStatus"
                        End If
                        If dlg.lstColumns.Items("Dosya Türü").CheckState = CheckState.Checked Then
                            commandText &= ",FileType=@FileType"
                        End If
                        If dlg.lstColumns.Items("Dosya Tarihi").CheckState = CheckState.Checked Then
                            commandText &= ",FileDate=@FileDate"
                        End If
                        If dlg.lstColumns.Items("Şehir").CheckState = CheckState.Checked Then
                            commandText &= ",City=@City"
                        End If
                        If dlg.lstColumns.Items("Müşteri No").CheckState = CheckState.Checked Then
                            commandText &= ",FileAccount=@FileAccount"
                        End If
                        If dlg.lstColumns.Items("Uyap Sorgulandı").CheckState = CheckState.Checked Then
                            commandText &= ",UyapChecked=@UyapChecked"
                        End If
                        If dlg.lstColumns.Items("İcra Dairesi").CheckState = CheckState.Checked Then
                            commandText &= ",IcraDairesi=@IcraDairesi"
                        End If
                        If dlg.lstColumns.Items("Esas No").CheckState = CheckState.Checked Then
                            commandText &= ",EsasNo=@EsasNo"
                        End If
                        If dlg.lstColumns.Items("Ana Adı").CheckState = CheckState.Checked Then
                            commandText &= ",MotherName=@MotherName"
                        End If
                        If dlg.lstColumns.Items("Baba Adı").CheckState = CheckState.Checked Then
                            commandText &= ",FatherName=@FatherName"
                        End If
                        If dlg.lstColumns.Items("T.C. Kimlik No").CheckState = CheckState.Checked Then
                            commandText &= ",TcNo=@TcNo"
                        End If
                        If dlg.lstColumns.Items("Doğum Tarihi").CheckState = CheckState.Checked Then
                            commandText &= ",BirthDate=@BirthDate"
                        End If
                        If dlg.lstColumns.Items("Not").CheckState = CheckState.Checked Then
                            commandText &= ",Note=@Note"
                        End If

                        ' The WHERE clause is appended after the last optional fragment, so any
                        ' new optional column must be added above this line.
                        commandText &= " Where RecId=@RecId "
                        Dim sqlCommand = New MySqlCommand(commandText, sqlConnection)
                        ' Parameters for every mapped column are bound no matter which fragments
                        ' were appended, so the SET list alone decides what changes.
                        sqlCommand.Parameters.AddWithValue("@GroupId", groupId)
                        sqlCommand.Parameters.AddWithValue("@FileNo", publicitems.ChkNothing(rw("Föy No"), ""))
                        ' Hukuki Durumu passes "Derdest" as the fallback argument of ChkNothing,
                        ' while most of the other fields pass DBNull.Value.
                        sqlCommand.Parameters.AddWithValue("@FileStatus", publicitems.ChkNothing(rw("Hukuki Durumu"), "Derdest"))
                        ' Dots are stripped from İcra Dairesi, so "5. İcra" becomes "5 İcra". On
                        ' this update path the value is not trimmed.
                        sqlCommand.Parameters.AddWithValue("@IcraDairesi", publicitems.ChkNothing(rw("İcra Dairesi"), "").ToString.Replace(".", ""))
                        sqlCommand.Parameters.AddWithValue("@EsasNo", publicitems.ChkNothing(rw("Esas No"), ""))
                        sqlCommand.Parameters.AddWithValue("@UyapChecked", publicitems.ChkNothing(rw("Uyap Sorgulandı"), 0))
                        ' Date cells go through ConvertDate rather than ChkNothing; the same holds
                        ' for the birth, notification, next-call and close dates.
                        sqlCommand.Parameters.AddWithValue("@FileDate", publicitems.ConvertDate(rw("Dosya Tarihi")))
                        sqlCommand.Parameters.AddWithValue("@FileType", publicitems.ChkNothing(rw("Dosya Türü"),
                         DBNull.Value))
                        ' An empty Borçlu Türü becomes "Kişi". IIf evaluates both branches, so
                        ' ChkNothing runs twice on that cell.
                        sqlCommand.Parameters.AddWithValue("@FileCompany", IIf(publicitems.ChkNothing(rw("Borçlu Türü"), "") = "", "Kişi", publicitems.ChkNothing(rw("Borçlu Türü"), "")))
                        sqlCommand.Parameters.AddWithValue("@FileAccount", publicitems.ChkNothing(rw("Müşteri No"),
                          DBNull.Value))
                        ' CleanNameInput receives the result of ChkNothing, which has DBNull.Value
                        ' as its fallback argument.
                        sqlCommand.Parameters.AddWithValue("@Name0", publicitems.CleanNameInput(publicitems.ChkNothing(rw("Adı Soyadı"),
                       DBNull.Value)))
                        sqlCommand.Parameters.AddWithValue("@TcNo", publicitems.ChkNothing(rw("T.C. Kimlik No"),
                         DBNull.Value))
                        sqlCommand.Parameters.AddWithValue("@BirthDate", publicitems.ConvertDate(rw("Doğum Tarihi")))
                        sqlCommand.Parameters.AddWithValue("@FatherName", publicitems.ChkNothing(rw("Baba Adı"),
                          DBNull.Value))
                        sqlCommand.Parameters.AddWithValue("@MotherName", publicitems.ChkNothing(rw("Ana Adı"),
                          DBNull.Value))
                        sqlCommand.Parameters.AddWithValue("@City", publicitems.ChkNothing(rw("Şehir"),
                         DBNull.Value))
                        sqlCommand.Parameters.AddWithValue("@Phone0", publicitems.ChkNothing(rw("Cep Telefonu"),
                          DBNull.Value))
                        sqlCommand.Parameters.AddWithValue("@Phone1", publicitems.ChkNothing(rw("İş Telefonu"),
                          DBNull.Value))
                        sqlCommand.Parameters.AddWithValue("@Phone2", publicitems.ChkNothing(rw("Ev Telefonu"),
                          DBNull.Value))
                        sqlCommand.Parameters.AddWithValue("@Name3", publicitems.ChkNothing(rw("1.Yakını"), DBNull.Value))
                        sqlCommand.Parameters.AddWithValue("@Phone3", publicitems.ChkNothing(rw("1.Yakını Telefon"),
                          DBNull.Value))
                        sqlCommand.Parameters.AddWithValue("@Name4", publicitems.ChkNothing(rw("2.Yakını"), DBNull.Value))
                        sqlCommand.Parameters.AddWithValue("@Phone4", publicitems.ChkNothing(rw("2.Yakını Telefon"),
                          DBNull.Value))
                        sqlCommand.Parameters.AddWithValue("@Name5", publicitems.ChkNothing(rw("3.Yakını"), DBNull.Value))
                        sqlCommand.Parameters.AddWithValue("@Phone5", publicitems.ChkNothing(rw("3.Yakını Telefon"),
                          DBNull.Value))
                        sqlCommand.Parameters.AddWithValue("@Barkod", publicitems.ChkNothing(rw("Barkod"),
                          DBNull.Value))
                        sqlCommand.Parameters.AddWithValue("@TebligatDurumu", publicitems.ChkNothing(rw("Tebligat Durumu"),
                      DBNull.Value))
                        sqlCommand.Parameters.AddWithValue("@TebligatTarihi", publicitems.ConvertDate(rw("Tebligat Tarihi")))
                        sqlCommand.Parameters.AddWithValue("@FileStatus2", publicitems.ChkNothing(rw("Gelişme Sonucu"), DBNull.Value))
                        sqlCommand.Parameters.AddWithValue("@NextCallDate", publicitems.ConvertDate(rw("Sonraki Arama Tarihi")))
                        ' Agent passes the string "0" as its fallback rather than DBNull.Value.
                        sqlCommand.Parameters.AddWithValue("@Agent", publicitems.ChkNothing(rw("Agent"), "0"))
                        sqlCommand.Parameters.AddWithValue("@Total", publicitems.ChkNothing(rw("Borç Tutarı"), DBNull.Value))
                        sqlCommand.Parameters.AddWithValue("@FileCloseDate", publicitems.ConvertDate(rw("Kapanma Tarihi")))
                        sqlCommand.Parameters.AddWithValue("@EkAlan1", publicitems.ChkNothing(rw("Ek Alan 1"), DBNull.Value))
                        sqlCommand.Parameters.AddWithValue("@EkAlan2", publicitems.ChkNothing(rw("Ek Alan 2"), DBNull.Value))
                        sqlCommand.Parameters.AddWithValue("@EkAlan3", publicitems.ChkNothing(rw("Ek Alan 3"), DBNull.Value))
                        ' Not goes through ChkNothingString, unlike the other text fields.
                        sqlCommand.Parameters.AddWithValue("@Note", publicitems.ChkNothingString(rw("Not"), DBNull.Value))

                        ' @RecId ties the update to the record that GetRecordId found.
                        sqlCommand.Parameters.AddWithValue("@RecId", recordId)
                        sqlConnection.Open()
                        Try
                            sqlCommand.ExecuteNonQuery()
                        Finally
                            sqlConnection.Close()
                        End Try
                        ' insert note
                        commandText = "INSERT INTO CustomerNotes(CustomerId,Agent,AgentNumber,Note,NoteType) Values(@CustomerId,@Agent,@AgentNumber,@Note,@NoteType);"
                        ' Each update adds a fixed note of type 2, carrying the current agent's
                        ' name and number, to that customer's notes. It reuses the now-closed
                        ' connection with a new command.
                        sqlCommand = New MySqlCommand(commandText, sqlConnection)
                        sqlCommand.Parameters.AddWithValue("@CustomerId", recordId)
                        sqlCommand.Parameters.AddWithValue("@Agent", publicitems.AgentName)
                        sqlCommand.Parameters.AddWithValue("@AgentNumber", publicitems.AgentNumber)
                        sqlCommand.Parameters.AddWithValue("@Note", "Güncelleme : Excel Toplu Güncelleme")
                        sqlCommand.Parameters.AddWithValue("@NoteType", 2)
                        Log.Information("Not Ekleniyor içeri aktarırken {CustomerId} : {Agent} : {AgentNumber} : {Note} : {NoteType}", recordId, publicitems.AgentName, publicitems.AgentNumber, "Güncelleme : Excel Toplu Güncelleme", 2)
                        ' The note is written in a second round trip after the update has been
                        ' stored. If this insert throws, the update stays, UpdatedRow is not
                        ' incremented and the row counts as an error.
                        sqlConnection.Open()
                        Try
                            sqlCommand.ExecuteNonQuery()
                        Finally
                            sqlConnection.Close()
                        End Try
                        Log.Information("Not Eklendi içeri aktarırken {CustomerId} : {Agent} : {AgentNumber} : {Note} : {NoteType}", recordId, publicitems.AgentName, publicitems.AgentNumber, "Güncelleme : Excel Toplu Güncelleme", 2)
                        UpdatedRow += 1
                    Else
                        ' No record matched, so the row becomes a new customer.
                        Dim mySqlConnectionStr As String = "server=" & config_.ServerIp & ";user=asistan;database=phonebook;port=" & config_.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;"
                        Dim sqlConnection As New MySqlConnection(mySqlConnectionStr)
                        ' The insert writes every mapped column regardless of the dialog's check
                        ' states, which only govern updates.
                        Dim commandText As String = "INSERT INTO Customers" _
                            & "(FileNo,TcNo,BirthDate,FatherName,MotherName,GroupId,EsasNo,IcraDairesi,UyapChecked,FileAccount" _
                            & ",City,FileDate,FileType,FileStatus,Phone0,Phone1,Phone2,Name0,Phone3,Name3,Phone4,Name4,Phone5,Name5" _
                            & ",NextCallDate,Note,Agent,Total,FileStatus2,Barkod,TebligatDurumu,TebligatTarihi,EkAlan1,EkAlan2,EkAlan3,FileCompany,FileCloseDate) " _
                            & "Values(@FileNo,@TcNo,@BirthDate,@FatherName,@MotherName,@GroupId,@EsasNo,@IcraDairesi,@UyapChecked" _
                            & ",@FileAccount,@City,@FileDate,@FileType,@FileStatus,@Phone0,@Phone1,@Phone2,@Name0,@Phone3,@Name3,@Phone4" _
                            & ",@Name4,@Phone5,@Name5,@NextCallDate,@Note,@Agent,@Total,@FileStatus2,@Barkod,@TebligatDurumu,@TebligatTarihi,@EkAlan1,@EkAlan2,@EkAlan3,@FileCompany,@FileCloseDate)"
                        Dim sqlCommand = New MySqlCommand(commandText, sqlConnection)
                        sqlCommand.Parameters.AddWithValue("@GroupId", groupId)
                        sqlCommand.Parameters.AddWithValue("@FileNo", publicitems.ChkNothing(rw("Föy No"), ""))
                        sqlCommand.Parameters.AddWithValue("@FileStatus", publicitems.ChkNothing(rw("Hukuki Durumu"), "Derdest"))
                        ' Here İcra Dairesi has its dots removed and is also trimmed, so " 5. İcra
                        ' " becomes "5 İcra".
                        sqlCommand.Parameters.AddWithValue("@IcraDairesi", publicitems.ChkNothing(rw("İcra Dairesi"), "").ToString.Replace(".", "").Trim)
                        sqlCommand.Parameters.AddWithValue("@EsasNo", publicitems.ChkNothing(rw("Esas No"), ""))
                        sqlCommand.Parameters.AddWithValue("@UyapChecked", publicitems.ChkNothing(rw("Uyap Sorgulandı"), 0))
                        sqlCommand.Parameters.AddWithValue("@FileDate", publicitems.ConvertDate(rw("Dosya Tarihi")))
                        sqlCommand.Parameters.AddWithValue("@FileType", publicitems.ChkNothing(rw("Dosya Türü"), DBNull.Value))
                        ' Same "Kişi" default for an empty Borçlu Türü as on the update path.
                        sqlCommand.Parameters.AddWithValue("@FileCompany", IIf(publicitems.ChkNothing(rw("Borçlu Türü"), "") = "", "Kişi", publicitems.ChkNothing(rw("Borçlu Türü"), "")))
                        sqlCommand.Parameters.AddWithValue("@FileAccount", publicitems.ChkNothing(rw("Müşteri No"),
                          DBNull.Value))
                        sqlCommand.Parameters.AddWithValue("@Name0", publicitems.CleanNameInput(publicitems.ChkNothing(rw("Adı Soyadı"),
                       DBNull.Value)))
                        sqlCommand.Parameters.AddWithValue("@TcNo", publicitems.ChkNothing(rw("T.C. Kimlik No"),
                         DBNull.Value))
                        sqlCommand.Parameters.AddWithValue("@BirthDate", publicitems.ConvertDate(rw("Doğum Tarihi")))
                        sqlCommand.Parameters.AddWithValue("@FatherName", publicitems.ChkNothing(rw("Baba Adı"),
                          DBNull.Value))
                        sqlCommand.Parameters.AddWithValue("@MotherName", publicitems.ChkNothing(rw("Ana Adı"),
                          DBNull.Value))
                        sqlCommand.Parameters.AddWithValue("@City", publicitems.ChkNothing(rw("Şehir"),
                         DBNull.Value))
                        sqlCommand.Parameters.AddWithValue("@Phone0", publicitems.ChkNothing(rw("Cep Telefonu"),
                          DBNull.Value))
                        sqlCommand.Parameters.AddWithValue("@Phone1", publicitems.ChkNothing(rw("İş Telefonu"),
                          DBNull.Value))
                        sqlCommand.Parameters.AddWithValue("@Phone2", publicitems.ChkNothing(rw("Ev Telefonu"),
                          DBNull.Value))
                        sqlCommand.Parameters.AddWithValue("@Name3", publicitems.ChkNothing(rw("1.Yakını"), DBNull.Value))
                        sqlCommand.Parameters.AddWithValue("@Phone3", publicitems.ChkNothing(rw("1.Yakını Telefon"),
                          DBNull.Value))
                        sqlCommand.Parameters.AddWithValue("@Name4", publicitems.ChkNothing(rw("2.Yakını"), DBNull.Value))
                        sqlCommand.Parameters.AddWithValue("@Phone4", publicitems.ChkNothing(rw("2.Yakını Telefon"),
                          DBNull.Value))
                        sqlCommand.Parameters.AddWithValue("@Name5", publicitems.ChkNothing(rw("3.Yakını"), DBNull.Value))
                        sqlCommand.Parameters.AddWithValue("@Phone5", publicitems.ChkNothing(rw("3.Yakını Telefon"),
                          DBNull.Value))
                        sqlCommand.Parameters.AddWithValue("@Barkod", publicitems.ChkNothing(rw("Barkod"),
                          DBNull.Value))
                        sqlCommand.Parameters.AddWithValue("@TebligatDurumu", publicitems.ChkNothing(rw("Tebligat Durumu"),
                          DBNull.Value))
                        sqlCommand.Parameters.AddWithValue("@TebligatTarihi", publicitems.ConvertDate(rw("Tebligat Tarihi")))
                        sqlCommand.Parameters.AddWithValue("@FileStatus2", publicitems.ChkNothing(rw("Gelişme Sonucu"), DBNull.Value))
                        sqlCommand.Parameters.AddWithValue("@NextCallDate", publicitems.ConvertDate(rw("Sonraki Arama Tarihi")))
                        sqlCommand.Parameters.AddWithValue("@Agent", publicitems.ChkNothing(rw("Agent"), "0"))
                        sqlCommand.Parameters.AddWithValue("@Total", publicitems.ChkNothing(rw("Borç Tutarı"), DBNull.Value))
                        sqlCommand.Parameters.AddWithValue("@FileCloseDate", publicitems.ConvertDate(rw("Kapanma Tarihi")))
                        sqlCommand.Parameters.AddWithValue("@EkAlan1", publicitems.ChkNothing(rw("Ek Alan 1"), DBNull.Value))
                        sqlCommand.Parameters.AddWithValue("@EkAlan2", publicitems.ChkNothing(rw("Ek Alan 2"), DBNull.Value))
                        sqlCommand.Parameters.AddWithValue("@EkAlan3", publicitems.ChkNothing(rw("Ek Alan 3"), DBNull.Value))
                        sqlCommand.Parameters.AddWithValue("@Note", publicitems.ChkNothingString(rw("Not"), DBNull.Value))

                        ' InsertedRow is counted only after ExecuteNonQuery returns; a failing
                        ' insert goes to the per-row Catch instead.
                        sqlConnection.Open()
                        Try
                            sqlCommand.ExecuteNonQuery()
                        Finally
                            sqlConnection.Close()
                        End Try
                        InsertedRow += 1
                    End If
' Target of each GoTo. It sits at the end of the Try body, so skipped rows still pass on to the
' summary label update.
Devam:
                Catch ex As Exception
                    ' Recording the failure is itself guarded. If writing the error row throws,
                    ' the failure is dropped, ErrorRow is not increased, and the loop still moves
                    ' on.
                    Try
                        WriteExcelRow(rw, ex.ToString)
                        ErrorRow += 1
                        lnkErrors.Text = "Hatalı Kayıtlar : " & ErrorRow
                        lnkErrors.Visible = True
                    Catch

                    End Try

                End Try
                ' Refreshed after every row, whatever its outcome, with the running counts against
                ' the total row count.
                lblRecordsInfo.Text = "Eklenen Kayıt : " & InsertedRow & " Güncellenen Kayıt : " & UpdatedRow & " Silinen Kayıt : " & DeletedRow & " Hatalı Kayıt : " & ErrorRow & " Toplam Kayıt : " & dsExcel.Tables(0).Rows.Count
            Next
            ' The logged column list is "Tümü" when the dialog's all-checkbox is ticked. Otherwise
            ' it holds the checked values, each followed by a comma, such as "Şehir,Not,", or an
            ' empty string when nothing is checked.
            Dim controllist = "Tümü"
            If dlg.chkAll.Checked = False Then
                controllist = ""
                For Each checkItem As CheckedListBoxItem In dlg.lstColumns.Items
                    If checkItem.CheckState = CheckState.Checked Then
                        controllist &= checkItem.Value & ","
                    End If
                Next
            End If
            ' The summary entry is written only when the loop completes; an exception escaping the
            ' loop goes to the outer Catch instead.
            publicitems.LogDb("Excel Import", "Excel Dosyası Import Edildi Eklenen Kayıt : " & InsertedRow & " Güncellenen Kayıt : " & UpdatedRow & " Silinen Kayıt : " & DeletedRow & " Hatalı Kayıt : " & ErrorRow & " Toplam Kayıt : " & dsExcel.Tables(0).Rows.Count & vbCrLf & " Güncelenen Kolonlar : " & controllist)
            btnOk.Enabled = True
            btnCancel.Enabled = True
        Catch ex As Exception
            ' Failures outside the per-row Try, such as reading the file, the backup or the copy,
            ' are shown in a message box and end the import.
            MessageBox.Show(ex.ToString, "Hata", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' Runs on every exit path, including each Exit Sub inside the Try, so the buttons
            ' cannot stay disabled.
            btnOk.Enabled = True
            btnCancel.Enabled = True

        End Try

    End Sub

End Class
