' Imports two Excel workbooks, a case sheet and an address sheet, into the MySQL Customers table
' for the group picked in ddlGroupYts5. Headers are first rewritten into snake_case keys, then
' both sheets are checked and copies are saved under the log folder. Each case row then updates
' the customer that GetRecordId finds for the group and servis_dosya_id, or inserts a new one with
' phones taken from address rows sharing its birim_raf_nosu. Failed rows go to WriteExcelRow, and
' the error link opens that workbook; Option Compare Text makes the = string comparisons below
' case-insensitive.
Option Compare Text

Imports MySql.Data.MySqlClient
Imports System.IO
Imports Serilog

Partial Public Class ImportCustomer
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Steps run in a fixed order: input checks, reading both sheets, renaming headers, format
    ''' checks, the error header, backups, then the row loop that needs all the renamed keys.
    ''' </summary>
    Private Sub btnOkYts5_Click(sender As Object, e As EventArgs) Handles btnOkYts5.Click
        If txtFilePath1Yts5.Text = "" Then
            MessageBox.Show("Derdest Dosya Yolu Seçmelisiniz")
            Exit Sub
        End If
        If txtFilePath2Yts5.Text = "" Then
            MessageBox.Show("Adres Dosya Yolu Seçmelisiniz")
            Exit Sub
        End If
        ' Value must be numeric, because it is converted to Integer further down; a non-numeric
        ' value throws there and the outer Catch shows it.
        If ddlGroupYts5.SelectedItem.Value = "" Then
            MessageBox.Show("Kurum Seçmelisiniz")
            Exit Sub
        End If
        Try
            btnOkYts5.Enabled = False
            btnCancel.Enabled = False
            Dim ds As DataSet = ReadBigExcel(txtFilePath1Yts5.Text, 1, "", "")
            Dim ds2 As DataSet = ReadBigExcel(txtFilePath2Yts5.Text, 1, "", "")
            ' Specific headers are replaced first because their keys differ from a plain
            ' transliteration; the last step lowercases, turns spaces into underscores and drops
            ' Turkish letters, so "Baba Adı" becomes "baba_adi" and "Ödeme Emri Tebliğ Tarihi"
            ' becomes "oe_teblig_tarihi".
            For Each dColumn As DataColumn In ds.Tables(0).Columns
                ' An exact match rather than Replace, so longer headers that merely contain "İl"
                ' keep their names; String.Replace on the lines below matches substrings and is
                ' case-sensitive whatever Option Compare says.
                If dColumn.ColumnName = "İl" Then dColumn.ColumnName = "il_kodu"
                dColumn.ColumnName = dColumn.ColumnName.Replace("Kapanış Tipi", "kapanis_tipi_kodu")
                dColumn.ColumnName = dColumn.ColumnName.Replace("İcra Dairesi", "icra_dairesi_kodu")
                dColumn.ColumnName = dColumn.ColumnName.Replace("Bölümü", "bolum_kodu")
                dColumn.ColumnName = dColumn.ColumnName.Replace("T.C.Kimlik Nosu", "vatandaslik_nosu")
                dColumn.ColumnName = dColumn.ColumnName.Replace("Ödeme Emri Tebliğ Şekli", "oe_teblig_sekli_kodu")
                dColumn.ColumnName = dColumn.ColumnName.Replace("Ödeme Emri Tebliğ Tarihi", "oe_teblig_tarihi")
                dColumn.ColumnName = dColumn.ColumnName.ToLower.Replace(" ", "_").Replace("ğ", "g").Replace("ü", "u").Replace("ş", "s").Replace("ı", "i").Replace("ö", "o").Replace("ç", "c")
            Next
            ' Only the address type gets a special key here; "Adresi" and "Birim Raf Nosu" become
            ' "adresi" and "birim_raf_nosu" through the generic rule.
            For Each dColumn As DataColumn In ds2.Tables(0).Columns
                dColumn.ColumnName = dColumn.ColumnName.Replace("Adres Tipi", "adres_tipi_kodu")
                dColumn.ColumnName = dColumn.ColumnName.ToLower.Replace(" ", "_").Replace("ğ", "g").Replace("ü", "u").Replace("ş", "s").Replace("ı", "i").Replace("ö", "o").Replace("ç", "c")
            Next
            ' Either workbook yielding no table ends the import quietly; the Finally block still
            ' re-enables the buttons.
            If ds.Tables.Count = 0 Or ds2.Tables.Count = 0 Then
                Exit Sub
            End If
            Dim selectedGroup As Integer = ddlGroupYts5.SelectedItem.Value
            ' A failed check stops the import before any backup, copy or database write.
            If Not IsExcelFormatOk5Yts1(ds.Tables(0)) Then
                Exit Sub
            End If
            If Not IsExcelFormatOk5Yts2(ds2.Tables(0)) Then
                Exit Sub
            End If
            ' Called once before the loop, because WriteExcelRow is called for each failed row
            ' inside it.
            WriteExcelHeader(ds.Tables(0))
            Dim ayar = Model.Servis.AyarServis.SelvirenAyarlarınıOku
            ' Compared as text, so with Option Compare Text "true" also triggers the backup.
            If ayar.AutoExcelBackup = "True" Then frmMain.BackupToExcel("Import")
            ' The name is stamped to the second, and File.Copy refuses to overwrite, so a second
            ' import within the same second throws into the outer Catch; the log folder must
            ' already exist.
            Dim copyPath As String = Application.StartupPath + "\log\Import" + Now.ToString("dd-MM-yyyy HH-mm-ss") & "-Kopya.xlsx"
            File.Copy(txtFilePath1Yts5.Text, copyPath)
            Dim copyPathAdres As String = Application.StartupPath + "\log\Import Adres" + Now.ToString("dd-MM-yyyy HH-mm-ss") & "-Kopya.xlsx"
            File.Copy(txtFilePath2Yts5.Text, copyPathAdres)
            Dim importLogger As New Logger
            importLogger.WriteLog("Excel Import(Yts-Örnek Kurum)", "", "Excel Dosyası Import Edildi:" & txtFilePath1Yts5.Text & " Kopyası : " & copyPath)
            ' These counters feed the per-row summary label and the closing LogDb entry.
            Dim record As Integer = 0
            Dim record_del As Integer = 0
            Dim record_updated As Integer = 0
            Dim error_record As Integer = 0

            LogDb("Excel Import(YTS-Örnek Kurum)", "Excel Dosyası Import Ediliyor : " & txtFilePath1Yts5.Text & " Kopyası : " & copyPath & " Toplam Kayıt : " & ds.Tables(0).Rows.Count)

            Dim counter As Integer = 0
            ' Each row has its own Try, so one bad row is written to the error workbook and the
            ' loop goes on.
            For Each dr As DataRow In ds.Tables(0).Rows
                Try
                    ' Lets the labels repaint during a long import; the buttons were disabled
                    ' above so a click cannot start a second run meanwhile.
                    Application.DoEvents()
                    counter += 1
                    Imported = True
                    lblRecordsYts5.Text = "Kayıtlar Aktarılıyor : " + counter.ToString + "/" + ds.Tables(0).Rows.Count.ToString
                    ' A row without servis_dosya_id, judged by ChkNothing's fallback, is written
                    ' out as missing required fields and jumps to Sonra, which still refreshes the
                    ' summary.
                    If ChkNothing(dr("servis_dosya_id"), "") = "" Then
                        WriteExcelRow(dr, "Zorunlu Alanlar Yok")
                        error_record = error_record + 1
                        lnkErrorsyts5.Text = "Hatalı Kayıtlar : " + error_record.ToString
                        lnkErrorsyts5.Visible = True
                        GoTo Sonra
                    End If
                    ' A positive id takes the update path; zero or any other value inserts a new
                    ' customer.
                    Dim kyt_recid As Integer = GetRecordId(selectedGroup, dr("servis_dosya_id"))
                    If kyt_recid > 0 Then
                        Dim con As New MySqlConnection("server=" & ayar.ServerIp & ";user=asistan;database=phonebook;port=" & ayar.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;")
                        ' An update touches only these five columns, so names, phones and notes
                        ' from the first insert stay as they were.
                        Dim query As String = "Update Customers set Total=@Total,FileStatus=@FileStatus,IcraDairesi=@IcraDairesi,EsasNo=@EsasNo,FileCloseDate=@FileCloseDate"
                        query += " Where RecId=@RecId "
                        Dim cmd As New MySqlCommand(query, con)
                        cmd.Parameters.AddWithValue("@Total", ChkNothing(dr("bakiye_toplami"), DBNull.Value))
                        ' A blank closure type gives "Derdest"; any non-blank closure type gives
                        ' "İnfaz".
                        cmd.Parameters.AddWithValue("@FileStatus", IIf(ChkNothing(dr("kapanis_tipi_kodu"), "") = "", "Derdest", "İnfaz"))
                        cmd.Parameters.AddWithValue("@FileCloseDate", ConvertDate(dr("kapanis_tarihi")))
                        ' Dots are stripped, so "İstanbul 5. İcra" is stored as "İstanbul 5 İcra".
                        cmd.Parameters.AddWithValue("@IcraDairesi", ChkNothing(dr("icra_dairesi_kodu"), "").ToString().Replace(".", ""))
                        cmd.Parameters.AddWithValue("@EsasNo", ChkNothing(dr("icra_dosya_nosu"), ""))
                        cmd.Parameters.AddWithValue("@RecId", kyt_recid)
                        ' The connection is opened just for this command and closed in Finally, so
                        ' the same object can be reopened for the note insert below.
                        con.Open()
                        Try
                            cmd.ExecuteNonQuery()
                        Finally
                            con.Close()
                        End Try
                        ' Each updated customer gets a note of type 2 carrying the form's
                        ' AgentName and AgentNumber.
                        Dim notequery As String = "INSERT INTO CustomerNotes(CustomerId,Agent,AgentNumber,Note,NoteType) Values(@CustomerId,@Agent,@AgentNumber,@Note,@NoteType);"
                        Dim notecmd As New MySqlCommand(notequery, con)
                        notecmd.Parameters.AddWithValue("@CustomerId", kyt_recid)
                        notecmd.Parameters.AddWithValue("@Agent", AgentName)
                        notecmd.Parameters.AddWithValue("@AgentNumber", AgentNumber)
                        notecmd.Parameters.AddWithValue("@Note", "Güncelleme : Excel Toplu Güncelleme")
                        notecmd.Parameters.AddWithValue("@NoteType", 2)
                        ' The named placeholders are filled by the arguments in order.
                        Log.Information("btnOkYts5_Click not ekleniyor CustomerId : {CustomerId} Agent : {Agent} AgentNumber : {AgentNumber} Note : {Note} NoteType : {NoteType}", kyt_recid, AgentName, AgentNumber, "Güncelleme : Excel Toplu Güncelleme", 2)
                        con.Open()
                        Try
                            notecmd.ExecuteNonQuery()
                        Finally
                            con.Close()
                        End Try
                        Log.Information("btnOkYts5_Click not eklendi CustomerId : {CustomerId} Agent : {Agent} AgentNumber : {AgentNumber} Note : {Note} NoteType : {NoteType}", kyt_recid, AgentName, AgentNumber, "Güncelleme : Excel Toplu Güncelleme", 2)
                        ' Counted only after both the update and the note succeed; a failing note
                        ' sends the row to the error workbook even though Customers was already
                        ' updated.
                        record_updated = record_updated + 1
                    Else
                        Dim con As New MySqlConnection("server=" & ayar.ServerIp & ";user=asistan;database=phonebook;port=" & ayar.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;")
                        ' Phone0 to Phone5 are bound later by the address loop and the padding
                        ' loop; every placeholder needs a value before ExecuteNonQuery.
                        Dim query As String = "INSERT INTO Customers(FileNo,GroupId,Total,IcraDairesi,EsasNo,FileDate,FileType,FileStatus,FileCloseDate,TcNo,FileAccount,Name0,FileCompany,BirthDate,FatherName,MotherName,Phone0,Phone1,Phone2,Phone3,Phone4,Phone5,City,Note,Agent,TebligatDurumu,TebligatTarihi) Values(@FileNo,@GroupId,@Total,@IcraDairesi,@EsasNo,@FileDate,@FileType,@FileStatus,@FileCloseDate,@TcNo,@FileAccount,@Name0,@FileCompany,@BirthDate,@FatherName,@MotherName,@Phone0,@Phone1,@Phone2,@Phone3,@Phone4,@Phone5,@City,@Note,@Agent,@TebligatDurumu,@TebligatTarihi)"
                        Dim cmd As New MySqlCommand(query, con)
                        cmd.Parameters.AddWithValue("@FileNo", ChkNothing(dr("servis_dosya_id"), ""))
                        cmd.Parameters.AddWithValue("@GroupId", selectedGroup)
                        cmd.Parameters.AddWithValue("@Total", ChkNothing(dr("bakiye_toplami"), DBNull.Value))
                        cmd.Parameters.AddWithValue("@IcraDairesi", ChkNothing(dr("icra_dairesi_kodu"), "").ToString().Replace(".", ""))
                        cmd.Parameters.AddWithValue("@EsasNo", ChkNothing(dr("icra_dosya_nosu"), ""))
                        cmd.Parameters.AddWithValue("@FileDate", ConvertDate(dr("birime_atama_veya_devir_tarihi")))
                        cmd.Parameters.AddWithValue("@FileType", ChkNothing(dr("bolum_kodu"), ""))
                        cmd.Parameters.AddWithValue("@FileStatus", IIf(ChkNothing(dr("kapanis_tipi_kodu"), "") = "", "Derdest", "İnfaz"))
                        cmd.Parameters.AddWithValue("@FileCloseDate", ConvertDate(dr("kapanis_tarihi")))
                        cmd.Parameters.AddWithValue("@TcNo", ChkNothing(dr("vatandaslik_nosu"), DBNull.Value))
                        cmd.Parameters.AddWithValue("@FileAccount", ChkNothing(dr("musteri_nosu"), DBNull.Value))
                        cmd.Parameters.AddWithValue("@Name0", CleanNameInput(ChkNothing(dr("adi"), DBNull.Value) & " " & ChkNothing(dr("soyadi"), DBNull.Value)))
                        ' An empty citizenship number marks the customer as "Kurum", any value as
                        ' "Kişi".
                        cmd.Parameters.AddWithValue("@FileCompany", IIf(ChkNothing(dr("vatandaslik_nosu"), "") = "", "Kurum", "Kişi"))
                        cmd.Parameters.AddWithValue("@BirthDate", ConvertDate(dr("dogum_tarihi")))
                        cmd.Parameters.AddWithValue("@FatherName", ChkNothing(dr("baba_adi"), DBNull.Value))
                        cmd.Parameters.AddWithValue("@MotherName", ChkNothing(dr("ana_adi"), DBNull.Value))
                        cmd.Parameters.AddWithValue("@TebligatDurumu", ChkNothing(dr("oe_teblig_sekli_kodu"), DBNull.Value))
                        cmd.Parameters.AddWithValue("@TebligatTarihi", ConvertDate(dr("oe_teblig_tarihi")))
                        ' Filter and sort are set on the shared DefaultView for every row,
                        ' replacing the previous row's, so only this case's address rows are
                        ' enumerated.
                        ds2.Tables(0).DefaultView.RowFilter = "[birim_raf_nosu]='" & dr("birim_raf_nosu") & "'"
                        ' A descending text sort decides which numbers take the first phone slots,
                        ' e.g. "5321234567" comes before "2121234567".
                        ds2.Tables(0).DefaultView.Sort = "Adresi Desc"
                        Dim note As String = ""
                        Dim phoneIndex As Integer = 0
                        For Each drv As DataRowView In ds2.Tables(0).DefaultView
                            ' A row qualifies when its trimmed address is longer than five
                            ' characters, its type mentions GSM, Telefon or Diğer Adresi, the
                            ' cleaned number is numeric and it starts with a digit; the length
                            ' test guarantees Substring(0, 1) has a character to read. "0532 123
                            ' 45 67" with type GSM passes, "Atatürk Cad." does not.
                            If drv("adresi").ToString.Trim.Length > 5 And (drv("adres_tipi_kodu").ToString().Contains("GSM") Or drv("adres_tipi_kodu").ToString().Contains("Telefon") Or drv("adres_tipi_kodu").ToString().Contains("Diğer Adresi")) And IsNumeric(CleanPhoneInput(drv("adresi"))) AndAlso IsNumeric(drv("adresi").ToString.Trim.Substring(0, 1)) Then
                                ' Runs at most once per matching row because of Exit Do. After six
                                ' phones, phoneIndex is 6 and later numbers are skipped, but they
                                ' are still appended to the note.
                                Do While phoneIndex <= 5
                                    cmd.Parameters.AddWithValue("@Phone" & phoneIndex, CleanPhoneInput(ChkNothingString(drv("adresi"), "")))
                                    phoneIndex = phoneIndex + 1
                                    Exit Do
                                Loop
                                ' Every qualifying row lands in the note, including those past the
                                ' six phone slots.
                                note &= drv("adres_tipi_kodu") & " : " & drv("adresi") & vbNewLine
                            End If
                        Next
                        ' Fills the slots that got no number with empty strings; two phones found
                        ' means Phone2 to Phone5 are "".
                        Do While phoneIndex <= 5
                            cmd.Parameters.AddWithValue("@Phone" & phoneIndex, "")
                            phoneIndex = phoneIndex + 1
                        Loop
                        cmd.Parameters.AddWithValue("@City", ChkNothing(dr("il_kodu"), DBNull.Value))
                        cmd.Parameters.AddWithValue("@Note", note)
                        ' New customers start with agent "0".
                        cmd.Parameters.AddWithValue("@Agent", "0")
                        con.Open()
                        Try
                            cmd.ExecuteNonQuery()
                        Finally
                            con.Close()
                        End Try
                        record = record + 1
                    End If
                Catch ex As Exception
                    ' A nested Try keeps a failure in writing the error workbook from stopping the
                    ' import; such a row is then not counted.
                    Try
                        WriteExcelRow(dr, ex.ToString)
                        error_record = error_record + 1
                        lnkErrorsyts5.Text = "Hatalı Kayıtlar : " + error_record.ToString
                        lnkErrorsyts5.Visible = True
                    Catch
                    End Try
                End Try
' Jump target for skipped rows, so the summary label is refreshed after every row whatever its
' outcome.
Sonra:
                lblRecordsYtsInfo5.Text = "Eklenen Kayıt : " + record.ToString + " Güncellenen Kayıt : " + record_updated.ToString + " Silinen Kayıt : " + record_del.ToString + " Hatalı Kayıt : " + error_record.ToString + " Toplam Kayıt : " + ds.Tables(0).Rows.Count.ToString
            Next
            ' Reached only when the loop finishes; an exception outside the per-row handlers skips
            ' this entry.
            LogDb("Excel Import(YTS-Örnek Kurum)", "Excel Dosyası Import Edildi Eklenen Kayıt : " + record.ToString + " Güncellenen Kayıt : " + record_updated.ToString + " Silinen Kayıt : " + record_del.ToString + " Hatalı Kayıt : " + error_record.ToString + " Toplam Kayıt : " + ds.Tables(0).Rows.Count.ToString)
            btnOkYts5.Enabled = True
            btnCancel.Enabled = True
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Hata", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' Exit Sub inside the Try also runs Finally, so the early exits above leave the
            ' buttons usable too.
            btnOkYts5.Enabled = True
            btnCancel.Enabled = True
        End Try
    End Sub

    Private Sub lnkErrorsyts5_OpenLinkyts(sender As Object, e As DevExpress.XtraEditors.Controls.OpenLinkEventArgs) Handles lnkErrorsyts5.OpenLink
        Dim prc As New Process
        ' Fixed path under the data folder, opened through the file's associated program.
        prc.StartInfo.FileName = Application.StartupPath + "\data\hatalı kayıtlar.xlsx"
        prc.Start()
    End Sub

    ''' <summary>
    ''' One handler serves two text boxes; sender is late-bound, so the chosen path goes into
    ''' whichever box raised the click.
    ''' </summary>
    Private Sub txtFilePath1Yts6_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFilePath1Tfs.ButtonClick, txtFilePath1Yts6.ButtonClick
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            sender.Text = OpenFileDialog1.FileName
        End If
    End Sub
    ''' <summary>
    ''' Uses the second dialog, so the address picker keeps its own last folder apart from the case
    ''' picker.
    ''' </summary>
    Private Sub txtFilePath2Yts6_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFilePath2Tfs.ButtonClick, txtFilePath2Yts6.ButtonClick
        If OpenFileDialog2.ShowDialog() = Windows.Forms.DialogResult.OK Then
            sender.Text = OpenFileDialog2.FileName
        End If
    End Sub

    ''' <summary>
    ''' Looks up each required header by name; the column collection returns Nothing for a missing
    ''' one, and the first gap shows a single message naming it and returns False.
    ''' </summary>
    Private Function IsExcelFormatOkTFS1(dt As DataTable) As Boolean
        Dim list1 As New List(Of String) From {
            "DOSYA NO",
            "İCRA DAİRESİ",
            "DOSYA NUMARASI",
            "BİRİME ATAMA VEYA DEVIR TARİHİ",
            "ÜRÜN TİPİ",
            "İŞ KOLU",
            "MÜŞTERİ NO",
            "AD SOYAD",
            "GÜNCEL BAKİYE TOPLAMI"
        }

        ' Any exception during the lookup, such as a null table, gets a generic message and counts
        ' as an invalid format.
        Try
            For Each item In list1
                If dt.Columns(item) Is Nothing Then
                    MessageBox.Show($"Dosya formatı geçersiz. '{item}' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If
            Next
        Catch ex As Exception
            MessageBox.Show("Excel kolonları kontrolü yapılırken bir hata oluştu. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Same check for the second sheet: every listed header must be present or the sheet is
    ''' rejected.
    ''' </summary>
    Private Function IsExcelFormatOkTFS2(dt As DataTable) As Boolean
        Dim list1 As New List(Of String) From {
            "Vatandaslik Nosu",
            "Doğum Tarihi",
            "Baba Adı",
            "İl",
            "Telefon 1",
            "Telefon 2",
            "Telefon 3",
            "Ödeme Emri Tebliğ Şekli",
            "Ödeme Emri Tebliğ Teslim Tarihi",
            "Kapama Tarihi"
        }

        Try
            For Each item In list1
                If dt.Columns(item) Is Nothing Then
                    MessageBox.Show($"Dosya formatı geçersiz. '{item}' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If
            Next
        Catch ex As Exception
            MessageBox.Show("Excel kolonları kontrolü yapılırken bir hata oluştu. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
        Return True
    End Function
End Class
