' Imports a spreadsheet of case files into the MySQL Customers table for the group chosen on the
' form. A row whose file number already exists in that group is updated, and any other row is
' inserted as a new customer. The click handler reads the sheet, checks its columns, optionally
' backs up the data, and copies the source file into the log folder. It then walks the rows one at
' a time, passing each failing row and its reason to WriteExcelRow and keeping running counts on
' the form's labels. The other members pick file paths, open the error workbook and check the
' column sets of other sheet layouts.
Option Compare Text

Imports System.IO
Imports DevExpress.XtraEditors.Controls
Imports Model.Dto.Config
Imports MySql.Data.MySqlClient
Imports Serilog

Partial Public Class ImportCustomer
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Runs the whole import synchronously on the UI thread. It validates the inputs before
    ''' touching any data. It disables both buttons while working, and every exit after that point
    ''' re-enables them, whether on an empty read, a bad format, normal completion or the outer
    ''' Catch.
    ''' </summary>
    Private Sub btnOkHts_Click(sender As Object, e As EventArgs) Handles btnOkHts.Click
        Dim ds As DataSet
        ' Because of Option Compare Text, these string equality tests compare case-insensitively,
        ' though that makes no difference for the empty string.
        If txtFilePathHts.Text = "" Then
            MessageBox.Show("Dosya Yolu Seçmelisiniz")
            Exit Sub
        End If
        If ddlGroupHts.SelectedItem.Value = "" Then
            MessageBox.Show("Kurum Seçmelisiniz")
            Exit Sub
        End If
        Try
            btnOkHts.Enabled = False
            btnCancel.Enabled = False

            ' The result must contain at least one table. Only the first table is used from here
            ' on.
            ds = ReadBigExcel(txtFilePathHts.Text, 1, "", "")

            If ds.Tables.Count = 0 Then
                btnOkHts.Enabled = True
                btnCancel.Enabled = True
                Exit Sub
            End If
            ' IsExcelFormatOkHts shows its own message when it fails, so this branch only restores
            ' the buttons.
            If IsExcelFormatOkHts(ds.Tables(0)) = False Then
                btnOkHts.Enabled = True
                btnCancel.Enabled = True
                Exit Sub
            End If

            ' Called once, before any WriteExcelRow call in the loop, and with the same table
            ' whose rows are later reported.
            WriteExcelHeader(ds.Tables(0))

            ' The selected item's Value is converted implicitly to Integer. Every inserted row
            ' uses this GroupId, and it also scopes the existing-record lookup.
            Dim GroupId As Integer = ddlGroupHts.SelectedItem.Value
            Dim uyg As UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
            ' The backup runs before any row is written, so it captures the database state from
            ' before the import.
            If uyg.AutoExcelBackup Then
                frmMain.BackupToExcel("Import")
            End If

            'Excel Yedeği tutuluyor
            Dim FilePath As String = Application.StartupPath & "\log\Import" & Now.ToString("dd-MM-yyyy HH-mm-ss") & "-Kopya" & ".xlsx"
            ' File.Copy is called without overwrite, so it throws if a file with the same name
            ' already exists. The name includes the time to the second. Any throw, including one
            ' for a missing log folder, lands in the outer Catch before any row is processed.
            IO.File.Copy(txtFilePathHts.Text, FilePath)
            Dim importLogger As Logger = New Logger()
            importLogger.WriteLog("Excel Import(Hts)", "", "Excel Dosyası Import Edildi:" & txtFilePathHts.Text & " Kopyası : " & FilePath)

            ' DeleteRecords is reported in the summaries together with the other counters.
            Dim NewRecords As Integer = 0
            Dim DeleteRecords As Integer = 0
            Dim UpdateRecords As Integer = 0
            Dim ErrorRecords As Integer = 0


            LogDb("Excel Import(HTS)", "Excel Dosyası Import Ediliyor : " & txtFilePathHts.Text & " Kopyası : " & FilePath & " Toplam Kayıt : " & ds.Tables(0).Rows.Count)
            Dim i As Integer = 0
            For Each row As DataRow In ds.Tables(0).Rows
                Try
                    ' Lets the form repaint the progress labels and handle input between rows.
                    ' Without it, the labels would only refresh after the loop ends.
                    Application.DoEvents()

                    i = i + 1
                    ' Set on every pass, even for rows that later fail or are skipped.
                    Imported = True
                    lblRecordsHts.Text = "Kayıtlar Aktarılıyor : " & i & "/" & ds.Tables(0).Rows.Count
                    ' BuroFoyNo is the only required column. Exit Try jumps past End Try, so the
                    ' summary label below still refreshes for a skipped row.
                    If ChkNothing(row("BuroFoyNo"), "") = "" Then
                        WriteExcelRow(row, "Zorunlu Alanlar Yok")
                        ErrorRecords = ErrorRecords + 1
                        lnkErrorsHts.Text = "Hatalı Kayıtlar : " & ErrorRecords
                        lnkErrorsHts.Visible = True
                        Exit Try
                    End If

                    ' A positive id means the file number already exists in this group, and the
                    ' row becomes an update. Zero or less means it becomes an insert.
                    Dim RecId As Integer = GetRecordId(GroupId, row("BuroFoyNo"))
                    If RecId > 0 Then
                        Dim conn As New MySqlConnection("server=" & uyg.ServerIp & ";user=asistan;database=phonebook;port=" & uyg.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;")
                        ' An update changes only these five columns. Names, phones, dates of birth
                        ' and other fields already in the database are left as they are.
                        Dim sqlComDest0 As String = "Update Customers set Total=@Total,FileStatus=@FileStatus,IcraDairesi=@IcraDairesi,EsasNo=@EsasNo,FileCloseDate=@FileCloseDate"
                        sqlComDest0 = sqlComDest0 & " Where RecId=@RecId "
                        Dim sqlCmdDest0 As New MySqlCommand(sqlComDest0, conn)

                        ' Dots are stripped as thousand separators before the value is sent, so
                        ' "12.500" becomes "12500". String.Replace is ordinal, so Option Compare
                        ' Text does not affect it.
                        sqlCmdDest0.Parameters.AddWithValue("@Total", ChkNothing(row("ToplamBorc"), 0).ToString.Replace(".", ""))
                        ' An empty or missing Statu defaults to "Derdest". The same rule is used
                        ' for inserts.
                        sqlCmdDest0.Parameters.AddWithValue("@FileStatus", IIf(ChkNothing(row("Statu"), "") = "", "Derdest", ChkNothing(row("Statu"), "")))
                        sqlCmdDest0.Parameters.AddWithValue("@FileCloseDate", ConvertDate(row("InfazTarihi")))
                        ' Reduces the office name to its prefix. For example, "ANKARA 3. İCRA
                        ' DAİRESİ" loses ". İCRA DAİRESİ" and becomes "ANKARA 3". Any remaining
                        ' dots are then removed and the result is trimmed. The match is
                        ' case-sensitive, so lowercase suffixes stay in place.
                        sqlCmdDest0.Parameters.AddWithValue("@IcraDairesi", ChkNothing(row("IcraDairesi"), "").ToString.Replace(". İCRA DAİRESİ", "").Replace(".", "").Trim)
                        sqlCmdDest0.Parameters.AddWithValue("@EsasNo", ChkNothing(row("IcraNo"), ""))

                        sqlCmdDest0.Parameters.AddWithValue("@RecId", RecId)
                        ' The connection is opened and closed separately around each command. The
                        ' update is already committed before the note insert runs.
                        conn.Open()
                        sqlCmdDest0.ExecuteNonQuery()
                        conn.Close()

                        ' Adds an audit note of type 2 for the updated customer, credited to the
                        ' current agent. If this insert throws, the update above stays in the
                        ' database while the row is still counted as an error.
                        Dim sqlComDestNote As String = "INSERT INTO CustomerNotes(CustomerId,Agent,AgentNumber,Note,NoteType) Values(@CustomerId,@Agent,@AgentNumber,@Note,@NoteType);"
                        Dim sqlCmdDestNote As New MySqlCommand(sqlComDestNote, conn)
                        sqlCmdDestNote.Parameters.AddWithValue("@CustomerId", RecId)
                        sqlCmdDestNote.Parameters.AddWithValue("@Agent", AgentName)
                        sqlCmdDestNote.Parameters.AddWithValue("@AgentNumber", AgentNumber)
                        sqlCmdDestNote.Parameters.AddWithValue("@Note", "Güncelleme : Excel Toplu Güncelleme")
                        sqlCmdDestNote.Parameters.AddWithValue("@NoteType", 2)
                        Serilog.Log.Information("btnOkHts_Click log ekleniyor CustomerId : {CustomerId} Agent : {Agent} AgentNumber : {AgentNumber} Note : {Note} NoteType : {NoteType}", RecId, AgentName, AgentNumber, "Güncelleme : Excel Toplu Güncelleme", 2)
                        conn.Open()
                        sqlCmdDestNote.ExecuteNonQuery()
                        conn.Close()
                        Serilog.Log.Information("btnOkHts_Click log eklendi CustomerId : {CustomerId} Agent : {Agent} AgentNumber : {AgentNumber} Note : {Note} NoteType : {NoteType}", RecId, AgentName, AgentNumber, "Güncelleme : Excel Toplu Güncelleme", 2)
                        ' Counted only after both the update and the note have succeeded.
                        UpdateRecords = UpdateRecords + 1
                    Else
                        'Kayıt Yoksa ekleniyor

                        Dim conn As New MySqlConnection("server=" & uyg.ServerIp & ";user=asistan;database=phonebook;port=" & uyg.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;")
                        ' Inserts a full customer record. Unlike the update path, it also writes
                        ' identity, phone, address and note fields.
                        Dim sqlComDest0 As String = "INSERT INTO Customers(FileNo,GroupId,Total,IcraDairesi,EsasNo,FileDate,FileType,FileStatus,FileCloseDate,TcNo,FileAccount,Name0,FileCompany,BirthDate,FatherName,MotherName,Phone0,Phone1,Phone2,Phone3,Phone4,Phone5,City,Note,Agent,TebligatDurumu) Values(@FileNo,@GroupId,@Total,@IcraDairesi,@EsasNo,@FileDate,@FileType,@FileStatus,@FileCloseDate,@TcNo,@FileAccount,@Name0,@FileCompany,@BirthDate,@FatherName,@MotherName,@Phone0,@Phone1,@Phone2,@Phone3,@Phone4,@Phone5,@City,@Note,@Agent,@TebligatDurumu)"
                        Dim sqlCmdDest0 As New MySqlCommand(sqlComDest0, conn)
                        sqlCmdDest0.Parameters.AddWithValue("@FileNo", ChkNothing(row("BuroFoyNo"), ""))
                        sqlCmdDest0.Parameters.AddWithValue("@GroupId", GroupId)
                        sqlCmdDest0.Parameters.AddWithValue("@Total", ChkNothing(row("ToplamBorc"), 0).ToString.Replace(".", ""))
                        sqlCmdDest0.Parameters.AddWithValue("@IcraDairesi", ChkNothing(row("IcraDairesi"), "").ToString.Replace(". İCRA DAİRESİ", "").Replace(".", "").Trim)
                        sqlCmdDest0.Parameters.AddWithValue("@EsasNo", ChkNothing(row("IcraNo"), ""))
                        ' Optional columns fall back to DBNull.Value, so they are stored as NULL
                        ' rather than as empty strings.
                        sqlCmdDest0.Parameters.AddWithValue("@TebligatDurumu", ChkNothing(row("TebligatDurumu"), DBNull.Value))
                        sqlCmdDest0.Parameters.AddWithValue("@FileDate", ConvertDate(row("BuroTarihi")))
                        sqlCmdDest0.Parameters.AddWithValue("@FileType", ChkNothing(row("UrunTipi"), DBNull.Value))
                        sqlCmdDest0.Parameters.AddWithValue("@FileStatus", IIf(ChkNothing(row("Statu"), "") = "", "Derdest", ChkNothing(row("Statu"), "")))
                        sqlCmdDest0.Parameters.AddWithValue("@FileCloseDate", ConvertDate(row("InfazTarihi")))
                        sqlCmdDest0.Parameters.AddWithValue("@TcNo", ChkNothing(row("Tckn"), DBNull.Value))
                        sqlCmdDest0.Parameters.AddWithValue("@FileAccount", ChkNothing(row("MusteriNo"), DBNull.Value))
                        ' The default is DBNull.Value, so CleanNameInput receives DBNull when the
                        ' name is missing.
                        sqlCmdDest0.Parameters.AddWithValue("@Name0", CleanNameInput(ChkNothing(row("AdiSoyadi"), DBNull.Value)))
                        ' A missing TCKN, or one equal to "0", marks the record as "Kurum". Any
                        ' other value marks it as "Kişi".
                        sqlCmdDest0.Parameters.AddWithValue("@FileCompany", IIf(ChkNothing(row("Tckn"), "") = "" Or ChkNothing(row("Tckn"), "") = "0", "Kurum", "Kişi"))
                        sqlCmdDest0.Parameters.AddWithValue("@BirthDate", ConvertDate(row("DogumTarihi")))
                        sqlCmdDest0.Parameters.AddWithValue("@FatherName", ChkNothing(row("BabaAdi"), DBNull.Value))
                        sqlCmdDest0.Parameters.AddWithValue("@MotherName", ChkNothing(row("AnneAdi"), DBNull.Value))
                        ' Telefon1 to Telefon6 map to Phone0 to Phone5, each passed through
                        ' CleanPhoneInput with "" as the fallback.
                        sqlCmdDest0.Parameters.AddWithValue("@Phone0", CleanPhoneInput(ChkNothing(row("Telefon1"), "")))
                        sqlCmdDest0.Parameters.AddWithValue("@Phone1", CleanPhoneInput(ChkNothing(row("Telefon2"), "")))
                        sqlCmdDest0.Parameters.AddWithValue("@Phone2", CleanPhoneInput(ChkNothing(row("Telefon3"), "")))
                        sqlCmdDest0.Parameters.AddWithValue("@Phone3", CleanPhoneInput(ChkNothing(row("Telefon4"), "")))
                        sqlCmdDest0.Parameters.AddWithValue("@Phone4", CleanPhoneInput(ChkNothing(row("Telefon5"), "")))
                        sqlCmdDest0.Parameters.AddWithValue("@Phone5", CleanPhoneInput(ChkNothing(row("Telefon6"), "")))
                        sqlCmdDest0.Parameters.AddWithValue("@City", ChkNothing(row("AdresIl"), DBNull.Value))
                        ' Stores Telefonlar, a line break, and then the GuncelCekTaahhutTutari
                        ' amount, which defaults to "0". For example, the note becomes "555...\r\n
                        ' GuncelCekTaahhutTutari : 0" when the amount is empty.
                        sqlCmdDest0.Parameters.AddWithValue("@Note", ChkNothingString(row("Telefonlar"), "") & vbNewLine & " GuncelCekTaahhutTutari : " & ChkNothingString(row("GuncelCekTaahhutTutari"), "0"))
                        ' New customers start with Agent 0.
                        sqlCmdDest0.Parameters.AddWithValue("@Agent", 0)

                        conn.Open()
                        sqlCmdDest0.ExecuteNonQuery()
                        conn.Close()
                        NewRecords = NewRecords + 1
                    End If
                Catch ex As Exception
                    ' Records the failed row with the full exception text. The inner Catch
                    ' swallows any failure in reporting, so one bad row never stops the loop.
                    Try
                        WriteExcelRow(row, ex.ToString)
                        ErrorRecords = ErrorRecords + 1
                        lnkErrorsHts.Text = "Hatalı Kayıtlar : " & ErrorRecords
                        lnkErrorsHts.Visible = True
                    Catch
                    End Try
                End Try
                ' Refreshed after every row, whether it succeeded, failed or was skipped. The
                ' total is the row count of the first table.
                lblRecordsHtsInfo.Text = "Eklenen Kayıt : " & NewRecords & " Güncellenen Kayıt : " & UpdateRecords & " Silinen Kayıt : " & DeleteRecords & " Hatalı Kayıt : " & ErrorRecords & " Toplam Kayıt : " & ds.Tables(0).Rows.Count
            Next
            ' Writes the final counters once the loop has finished. It is not reached if the outer
            ' Try fails before the loop.
            LogDb("Excel Import YTS", "Excel Dosyası Import Edildi Eklenen Kayıt : " & NewRecords & " Güncellenen Kayıt : " & UpdateRecords & " Silinen Kayıt : " & DeleteRecords & " Hatalı Kayıt : " & ErrorRecords & " Toplam Kayıt : " & ds.Tables(0).Rows.Count)
            btnOkHts.Enabled = True
            btnCancel.Enabled = True
        Catch ex As Exception
            ' Catches failures outside the per-row handling, such as reading the file, the
            ' settings, the backup or the file copy, and shows the full exception text.
            MessageBox.Show(ex.ToString, "Hata",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Exclamation)
            btnOkHts.Enabled = True
            btnCancel.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Starts a process on the workbook path under the application's data folder. The link is made
    ''' visible only after a row has failed.
    ''' </summary>
    Private Sub lnkErrorsHts_OpenLinkyts(sender As Object, e As OpenLinkEventArgs) Handles lnkErrorsHts.OpenLink
        Dim p As New Process()
        p.StartInfo.FileName = Application.StartupPath & "\data\hatalı kayıtlar.xlsx"
        p.Start()
    End Sub

    ''' <summary>
    ''' Leaves the text box unchanged when the dialog is cancelled.
    ''' </summary>
    Private Sub txtFilePathAys1_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtFilePathHsbcRiskRaporu.ButtonClick
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtFilePathHsbcRiskRaporu.Text = OpenFileDialog1.FileName
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the handler above, using OpenFileDialog3 for the address file path.
    ''' </summary>
    Private Sub txtFilePathAys3_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtFilePathHsbcAdres.ButtonClick
        If OpenFileDialog3.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtFilePathHsbcAdres.Text = OpenFileDialog3.FileName
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Checks the listed columns in order and reports only the first one that is missing.
    ''' DataColumnCollection returns Nothing for an unknown name. A Nothing table throws, and that
    ''' is reported through the generic message.
    ''' </summary>
    Private Function IsExcelFormatOkAys1(ByVal dt As DataTable) As Boolean
        Dim c = New List(Of String) From {"Müşteri No", "Ad Soyad", "ÜRÜN TİPİ", "Dosya No", "ENFORCEMENT_OFFICE_CODE", "FILE_NUMBER", "PROSECUTION_ACCOUNT_CREDIT_MAX_DATE", "DOSYA DURUMU", "GÜNCEL BAKİYE TOPLAMI", "BİRİME ATAMA VEYA DEVIR TARİHİ"}
        Try
            For Each ci As String In c
                If dt.Columns(ci) Is Nothing Then
                    MessageBox.Show($"Dosya formatı geçersiz. '{ci}' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata",
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Error)
                    Return False
                End If
            Next
        Catch ex As Exception
            MessageBox.Show("Excel kolonları kontrolü yapılırken bir hata oluştu. Lütfen dosya formatını kontrol ediniz.", "Hata",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error)

            Return False
        End Try
        Return True
    End Function

    Private Function IsExcelFormatOkAys2(ByVal dt As DataTable) As Boolean
        ' Assigning the function's name up front makes the function return True when all four
        ' checks pass and execution falls off the end.
        IsExcelFormatOkAys2 = True
        Try
            ' The columns are checked in a fixed order: Müşteri No, Alan Kodu, Telefon, Telefon
            ' Tipi. The first missing one is named in the message and stops the check.
            If dt.Columns("Müşteri No") Is Nothing Then
                MessageBox.Show("Telefon Dosya formatı geçersiz. 'Müşteri No' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Alan Kodu") Is Nothing Then
                MessageBox.Show("Telefon Dosya formatı geçersiz. 'Alan Kodu' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Telefon") Is Nothing Then
                MessageBox.Show("Telefon Dosya formatı geçersiz. 'Telefon' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Telefon Tipi") Is Nothing Then
                MessageBox.Show("Telefon Dosya formatı geçersiz. 'Telefon Tipi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
                Return False
            End If
        Catch ex As Exception
            MessageBox.Show("Telefon Dosyası Excel kolonları kontrolü yapılırken bir hata oluştu. Lütfen dosya formatını kontrol ediniz.", "Hata",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error)

            Return False
        End Try
    End Function

    Private Function IsExcelFormatOkAys3(ByVal dt As DataTable) As Boolean
        ' Defaults the result to True, as IsExcelFormatOkAys2 does. Only the two address columns
        ' below are required.
        IsExcelFormatOkAys3 = True
        Try
            If dt.Columns("Müşteri No") Is Nothing Then
                MessageBox.Show("Adres Dosya formatı geçersiz. 'Müşteri No' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
                Return False
            End If
            ' The name must match "İl" as written, with a dotted capital İ.
            If dt.Columns("İl") Is Nothing Then
                MessageBox.Show("Adres Dosya formatı geçersiz. 'İl' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
                Return False
            End If
        Catch ex As Exception
            MessageBox.Show("Excel kolonları kontrolü yapılırken bir hata oluştu. Lütfen dosya formatını kontrol ediniz.", "Hata",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error)

            Return False
        End Try
    End Function

End Class
