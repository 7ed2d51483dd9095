' Imports debtor rows from an Excel sheet into the Customers table for the group chosen in the
' form. The import handler reads the file with ReadBigExcel, checks the column layout with
' IsExcelFormatOkYts, optionally backs up, keeps a timestamped copy of the source, then walks the
' rows. Each row is either updated, when GetRecordId finds its file id in the group, or inserted.
' Rows that fail go to WriteExcelRow, and the error link opens a workbook. Option Compare Text
' makes string comparisons such as the "True" setting check case-insensitive, so "true" also
' matches.
Option Compare Text

Imports System.IO
Imports MySql.Data.MySqlClient
Imports Model.Dto.Config
Imports Model.Servis

Partial Public Class ImportCustomer
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Checks that every expected column name stands at its position in the list, as the rows are
    ''' read by position. It stops at the first missing or misplaced column and shows its name.
    ''' </summary>
    Private Function IsExcelFormatOkYts(dt As DataTable) As Boolean
        Try
            ' The order of this list is the ordinal each column must have, because the import
            ' reads cells by index, e.g. row(22) is the phone list and row(29) the actor.
            ' Inserting a name in the middle shifts every index after it.
            Dim requiredColumns = New List(Of String) From {
                "servis_dosya_id", "kurum_id", "bakiye_toplam_alacak", "uyap_icra_dairesi_kodu",
                "uyap_icra_dairesi_adi", "icra_dosya_nosu", "takip_talebi_id", "idari_takip_id",
                "dosya_atama_tarihi", "dayanak_referans_listesi", "dayanak_tip_listesi", "dosya_kapama_tarihi",
                "dosya_kapama_tipi", "borclu_yts_id", "borclu_tckn_no", "borclu_kurum_musteri_nosu",
                "borclu_adi_veya_unvani", "borclu_soyadi", "borclu_dogum_yeri", "borclu_dogum_tarihi",
                "borclu_baba_adi", "borclu_ana_adi", "borclu_telefon_listesi", "borclu_adresi",
                "borclu_il_adi", "borclu_ilce_adi", "muteselsil_borclu_bilgileri", "islem_birim_adi",
                "islem_birim_atama_tarihi", "islem_aktor_adi", "islem_notu"
            }

            For Each colName In requiredColumns
                ' A column that exists at the wrong position also fails. For example, "kurum_id"
                ' at ordinal 2 gives IndexOf 1, a mismatch. Only these 31 names are checked, so
                ' extra columns placed after them pass.
                If dt.Columns(colName) Is Nothing OrElse dt.Columns(colName).Ordinal <> requiredColumns.IndexOf(colName) Then
                    MessageBox.Show($"Dosya formatı geçersiz. '{colName}' kolonu yerinde bulunamadı. Lütfen dosya formatını kontrol ediniz.",
                                  "Hata",
                                  MessageBoxButtons.OK,
                                  MessageBoxIcon.Error)
                    Return False
                End If
            Next
        Catch ex As Exception
            ' Any exception during the check, for example a Nothing table, is reported as a format
            ' problem rather than thrown to the caller.
            MessageBox.Show("Excel kolonları kontrolü yapılırken bir hata oluştu. Lütfen dosya formatını kontrol ediniz.",
                          "Hata",
                          MessageBoxButtons.OK,
                          MessageBoxIcon.Error)
            Return False
        End Try
        Return True
    End Function

    Private Sub btnOkYts_Click(sender As Object, e As EventArgs) Handles btnOkYts.Click

        If txtFilePathYts.Text = "" Then
            MessageBox.Show("Dosya Yolu Seçmelisiniz")
            Exit Sub
        End If

        If ddlGroupYts.SelectedItem.Value = "" Then
            MessageBox.Show("Kurum Seçmelisiniz")
            Exit Sub
        End If

        Try
            ' Both buttons stay disabled for the whole run because the row loop calls DoEvents,
            ' which would otherwise let a second click start the handler again. Every exit path
            ' below turns them back on.
            btnOkYts.Enabled = False
            btnCancel.Enabled = False

            ' Only the first table of the returned set is used from here on.
            Dim ds As DataSet = ReadBigExcel(txtFilePathYts.Text, 1, "", "")

            If ds.Tables.Count = 0 Then
                btnOkYts.Enabled = True
                btnCancel.Enabled = True
                Exit Sub
            End If

            ' Runs before validation and before any WriteExcelRow call, which later receives rows
            ' of this same table.
            WriteExcelHeader(ds.Tables(0))
            ' The selected value is converted implicitly, so a non-numeric value throws here and
            ' ends in the outer Catch.
            Dim GroupId As Integer = ddlGroupYts.SelectedItem.Value

            If Not IsExcelFormatOkYts(ds.Tables(0)) Then
                btnOkYts.Enabled = True
                btnCancel.Enabled = True
                Exit Sub
            End If

            Dim ayar As UygulamaConfig = AyarServis.SelvirenAyarlarınıOku()
            If ayar.AutoExcelBackup = "True" Then
                frmMain.BackupToExcel("Import")
            End If

            ' The copy name includes the time to the second, and File.Copy does not overwrite. Two
            ' imports within the same second make this throw, and the outer Catch stops the import
            ' before any row is written.
            Dim CopyFile As String = Application.StartupPath & "\log\Import" & Now.ToString("dd-MM-yyyy HH-mm-ss") & "-Kopya.xlsx"
            File.Copy(txtFilePathYts.Text, CopyFile)
            Dim log As New Logger
            log.WriteLog("Excel Import(Yts)", "", "Excel Dosyası Import Edildi:" & txtFilePathYts.Text & " Kopyası : " & CopyFile)

            Dim Addcount As Integer = 0
            Dim Deletecount As Integer = 0
            Dim Updatecount As Integer = 0
            Dim FailedCount As Integer = 0
            LogDb("Excel Import(YTS)", "Excel Dosyası Import Ediliyor : " & txtFilePathYts.Text & " Kopyası : " & CopyFile & " Toplam Kayıt : " & ds.Tables(0).Rows.Count)
            Dim RowCount As Integer = 0
            For Each row As DataRow In ds.Tables(0).Rows
                Try
                    ' Lets the form repaint the progress labels between rows.
                    Application.DoEvents()
                    RowCount += 1
                    Imported = True
                    lblRecordsYts.Text = "Kayıtlar Aktarılıyor : " & RowCount & "/" & ds.Tables(0).Rows.Count
                    ' Or evaluates both sides. A row needs the file id (column 0) and kurum_id
                    ' (column 1), although kurum_id is never stored, since the group comes from
                    ' the dropdown. Exit Try skips to after End Try, so the summary label below is
                    ' still refreshed.
                    If ChkNothing(row.Item(0), "") = "" Or ChkNothing(row.Item(1), "") = "" Then
                        WriteExcelRow(row, "Zorunlu Alanlar Yok")
                        FailedCount += 1
                        lnkErrorsyts.Text = "Hatalı Kayıtlar : " & FailedCount
                        lnkErrorsyts.Visible = True
                        Exit Try
                    End If
                    ' The lookup uses the group and the file id. Any positive result is treated as
                    ' an existing record to update, and anything else leads to an insert.
                    Dim c As Integer = GetRecordId(GroupId, CStr(row(0)))
                    If c > 0 Then
                        ' A new connection is built for each row, and it is opened and closed
                        ' around each single command.
                        Dim connStr As String = "server=" & ayar.ServerIp & ";user=asistan;database=phonebook;port=" & ayar.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;"
                        Dim conn As New MySqlConnection(connStr)
                        Dim cmd As MySqlCommand
                        ' An existing record gets only these five fields refreshed. Name, phones
                        ' and the other columns set on insert stay as they were.
                        Dim sql = "Update Customers set Total=@Total,FileStatus=@FileStatus,IcraDairesi=@IcraDairesi,EsasNo=@EsasNo,FileCloseDate=@FileCloseDate"
                        sql += " Where RecId=@RecId "
                        cmd = New MySqlCommand(sql, conn)
                        cmd.Parameters.AddWithValue("@Total", ChkNothing(row(2), DBNull.Value))
                        ' An empty close date (column 11) means "Derdest". Any non-empty value
                        ' means "İnfaz", and the same cell also feeds FileCloseDate.
                        cmd.Parameters.AddWithValue("@FileStatus", IIf(ChkNothing(row(11), "") = "", "Derdest", "İnfaz"))
                        cmd.Parameters.AddWithValue("@FileCloseDate", ConvertDate(row(11)))
                        ' Uses the office name (column 4), not its code, with every dot removed,
                        ' e.g. "Ankara 5. İcra Dairesi" becomes "Ankara 5 İcra Dairesi".
                        cmd.Parameters.AddWithValue("@IcraDairesi", ChkNothing(row(4), "").ToString().Replace(".", ""))
                        cmd.Parameters.AddWithValue("@EsasNo", ChkNothing(row(5), ""))
                        cmd.Parameters.AddWithValue("@RecId", c)
                        conn.Open()
                        Try
                            cmd.ExecuteNonQuery()
                        Finally
                            conn.Close()
                        End Try

                        ' The note reuses the closed connection object and reopens it. It runs
                        ' only after the update succeeded. If the note insert then fails, the
                        ' update stands but the row is counted as failed.
                        Dim sqlstrNote As String = "INSERT INTO CustomerNotes(CustomerId,Agent,AgentNumber,Note,NoteType) Values(@CustomerId,@Agent,@AgentNumber,@Note,@NoteType);"
                        Dim NewMysqlCommandNote = New MySqlCommand(sqlstrNote, conn)
                        NewMysqlCommandNote.Parameters.AddWithValue("@CustomerId", c)
                        NewMysqlCommandNote.Parameters.AddWithValue("@Agent", AgentName)
                        NewMysqlCommandNote.Parameters.AddWithValue("@AgentNumber", AgentNumber)
                        NewMysqlCommandNote.Parameters.AddWithValue("@Note", "Güncelleme : Excel Toplu Güncelleme")
                        NewMysqlCommandNote.Parameters.AddWithValue("@NoteType", 2)
                        Serilog.Log.Information("btnOkYts_Click not ekleniyor CustomerId : {CustomerId} Agent : {Agent} AgentNumber : {AgentNumber} Note : {Note} NoteType : {NoteType}", c, AgentName, AgentNumber, "Güncelleme : Excel Toplu Güncelleme", 2)
                        conn.Open()
                        Try
                            NewMysqlCommandNote.ExecuteNonQuery()
                        Finally
                            conn.Close()
                        End Try
                        Serilog.Log.Information("btnOkYts_Click not eklendi CustomerId : {CustomerId} Agent : {Agent} AgentNumber : {AgentNumber} Note : {Note} NoteType : {NoteType}", c, AgentName, AgentNumber, "Güncelleme : Excel Toplu Güncelleme", 2)

                        ' Counted only after both the update and its note have gone through.
                        Updatecount += 1
                    Else
                        Dim connStr As String = "server=" & ayar.ServerIp & ";user=asistan;database=phonebook;port=" & ayar.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;"
                        Dim conn As New MySqlConnection(connStr)

                        Dim cmd As MySqlCommand
                        Dim sql = "INSERT INTO Customers(FileNo,GroupId,Total,IcraDairesi,EsasNo,FileDate,FileType,FileStatus,FileCloseDate,TcNo,FileAccount,Name0,FileCompany,BirthDate,FatherName,MotherName,Phone0,Phone1,Phone2,Phone3,Phone4,Phone5,City,Note,Agent) Values(@FileNo,@GroupId,@Total,@IcraDairesi,@EsasNo,@FileDate,@FileType,@FileStatus,@FileCloseDate,@TcNo,@FileAccount,@Name0,@FileCompany,@BirthDate,@FatherName,@MotherName,@Phone0,@Phone1,@Phone2,@Phone3,@Phone4,@Phone5,@City,@Note,@Agent)"
                        cmd = New MySqlCommand(sql, conn)

                        cmd.Parameters.AddWithValue("@FileNo", ChkNothing(row(0), ""))
                        cmd.Parameters.AddWithValue("@GroupId", GroupId)
                        cmd.Parameters.AddWithValue("@Total", ChkNothing(row(2), DBNull.Value))
                        cmd.Parameters.AddWithValue("@IcraDairesi", ChkNothing(row(4), "").ToString().Replace(".", ""))
                        cmd.Parameters.AddWithValue("@EsasNo", ChkNothing(row(5), ""))
                        ' FileDate comes from dosya_atama_tarihi (column 8), and FileType from
                        ' dayanak_tip_listesi (column 10).
                        cmd.Parameters.AddWithValue("@FileDate", ConvertDate(row(8)))
                        cmd.Parameters.AddWithValue("@FileType", ChkNothing(row(10), DBNull.Value))
                        cmd.Parameters.AddWithValue("@FileStatus", IIf(ChkNothing(row(11), "") = "", "Derdest", "İnfaz"))
                        cmd.Parameters.AddWithValue("@FileCloseDate", ConvertDate(row(11)))
                        cmd.Parameters.AddWithValue("@TcNo", ChkNothing(row(14), DBNull.Value))
                        cmd.Parameters.AddWithValue("@FileAccount", ChkNothing(row(15), DBNull.Value))
                        ' Name0 joins the name or title (column 16) and the surname (column 17)
                        ' with a space.
                        cmd.Parameters.AddWithValue("@Name0", CleanNameInput(ChkNothing(row(16), DBNull.Value)) & " " & CleanNameInput(ChkNothing(row(17), DBNull.Value)))
                        ' A row with no surname is stored as "Kurum", and one with a surname as
                        ' "Kişi".
                        cmd.Parameters.AddWithValue("@FileCompany", IIf(ChkNothing(row(17), "") = "", "Kurum", "Kişi"))
                        cmd.Parameters.AddWithValue("@BirthDate", ConvertDate(row(19)))
                        cmd.Parameters.AddWithValue("@FatherName", ChkNothing(row(20), DBNull.Value))
                        cmd.Parameters.AddWithValue("@MotherName", ChkNothing(row(21), DBNull.Value))
                        ' The phone cell is split on commas, and Resize to six either pads with
                        ' Nothing or drops the extras. For example, "5551,5552" gives two numbers
                        ' and four Nothing entries, which ChkNothingString then handles with an
                        ' empty default.
                        Dim aPhone() As String = ChkNothingString(row(22), "").ToString().Split(","c)
                        Array.Resize(aPhone, 6)
                        cmd.Parameters.AddWithValue("@Phone0", CleanPhoneInput(ChkNothingString(aPhone(0), "")))
                        cmd.Parameters.AddWithValue("@Phone1", CleanPhoneInput(ChkNothingString(aPhone(1), "")))
                        cmd.Parameters.AddWithValue("@Phone2", CleanPhoneInput(ChkNothingString(aPhone(2), "")))
                        cmd.Parameters.AddWithValue("@Phone3", CleanPhoneInput(ChkNothingString(aPhone(3), "")))
                        cmd.Parameters.AddWithValue("@Phone4", CleanPhoneInput(ChkNothingString(aPhone(4), "")))
                        cmd.Parameters.AddWithValue("@Phone5", CleanPhoneInput(ChkNothingString(aPhone(5), "")))
                        ' City comes from borclu_il_adi (column 24). The address and district
                        ' columns are not stored.
                        cmd.Parameters.AddWithValue("@City", ChkNothing(row(24), DBNull.Value))
                        ' Note takes the joint debtor details (column 26).
                        cmd.Parameters.AddWithValue("@Note", ChkNothingString(row(26), DBNull.Value))
                        ' Agent takes the actor column (29) as a number, with 0 when it has no
                        ' value.
                        cmd.Parameters.AddWithValue("@Agent", ChkNullToNumber(row(29), 0))

                        conn.Open()
                        Try
                            cmd.ExecuteNonQuery()
                        Finally
                            conn.Close()
                        End Try
                        Addcount += 1
                    End If
                Catch ex As Exception
                    ' The empty inner Catch keeps a failure while recording the bad row from
                    ' breaking out of the loop, so the remaining rows are still imported.
                    Try
                        WriteExcelRow(row, ex.ToString)
                        FailedCount += 1
                        lnkErrorsyts.Text = "Hatalı Kayıtlar : " & FailedCount
                        lnkErrorsyts.Visible = True
                    Catch
                    End Try


                End Try
                ' Refreshed after every row, including failed and skipped ones, so the totals add
                ' up as the import runs.
                lblRecordsYtsInfo.Text = "Eklenen Kayıt : " & Addcount & " Güncellenen Kayıt : " & Updatecount & " Silinen Kayıt : " & Deletecount & " Hatalı Kayıt : " & FailedCount & " Toplam Kayıt : " & ds.Tables(0).Rows.Count

            Next
            ' Written only when the loop finishes. An exception in the outer block skips it.
            LogDb("Excel Import YTS", "Excel Dosyası Import Edildi Eklenen Kayıt : " & Addcount & " Güncellenen Kayıt : " & Updatecount & " Silinen Kayıt : " & Deletecount & " Hatalı Kayıt : " & FailedCount & " Toplam Kayıt : " & ds.Tables(0).Rows.Count)
            btnOkYts.Enabled = True
            btnCancel.Enabled = True

        Catch ex As Exception
            ' Catches failures outside the per-row handling, such as reading, copying or loading
            ' the settings. Rows already written before the failure stay in the database.
            MessageBox.Show(ex.ToString, "Hata", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            btnOkYts.Enabled = True
            btnCancel.Enabled = True
        End Try
    End Sub

    Private Sub lnkErrorsyts_OpenLinkyts(sender As Object, e As DevExpress.XtraEditors.Controls.OpenLinkEventArgs) Handles lnkErrorsyts.OpenLink

        ' Creating the object of the Process class

        Dim process As New Process

        ' Opens the workbook at a fixed path under the application folder. The link becomes
        ' visible only after a row has failed.
        process.StartInfo.FileName = Application.StartupPath & "\data\hatalı kayıtlar.xlsx"

        process.Start()

    End Sub

    Private Sub txtFilePath1Yts2_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFilePath1Yts2.ButtonClick
        ' Cancelling the dialog leaves the current path unchanged.
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            txtFilePath1Yts2.Text = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub txtFilePath2Yts2_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFilePath2Yts2.ButtonClick
        ' Same picker behaviour for the second path box. Neither box is read by the import handler
        ' in this class.
        If OpenFileDialog2.ShowDialog() = DialogResult.OK Then
            txtFilePath2Yts2.Text = OpenFileDialog2.FileName
        End If
    End Sub


End Class
