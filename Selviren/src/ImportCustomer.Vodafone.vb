' Imports debtor files from two Excel workbooks into the MySQL Customers table for the group
' picked in the form. The first workbook holds the cases, and the second holds addresses and
' contacts keyed by the same "Servis Dosya ID". The OK handler checks the inputs, reads both
' workbooks, validates their columns, then backs up and copies the source files. It then walks the
' case rows: a known file id updates the existing customer and adds a CustomerNotes entry, while
' an unknown id inserts a new customer whose phones, note and status come from the matching
' address rows. Failed rows go through WriteExcelRow, and counters feed the labels and the final
' LogDb entry. Option Compare Text makes every plain = string comparison in this file
' case-insensitive.
Option Compare Text
Imports System.IO
Imports Model.Servis.AyarServis
Partial Public Class ImportCustomer
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Runs the whole import on the UI thread. Control returns early with a message when either
    ''' path or the group is empty, and does nothing further when either workbook yields no table or
    ''' a column check fails.
    ''' </summary>
    Private Sub btnOkYts7_Click(sender As Object, e As EventArgs) Handles btnOkYts7.Click
        If txtFilePath1Yts7.Text = "" Then
            MessageBox.Show("Derdest Dosya Yolu Seçmelisiniz")
            Exit Sub
        End If
        If txtFilePath2Yts7.Text = "" Then
            MessageBox.Show("Adres Dosya Yolu Seçmelisiniz")
            Exit Sub
        End If

        ' An empty group value stops the import before anything is read, so groupid below is never
        ' taken from an empty selection.
        If (ddlGroupYts7.SelectedItem.Value = "") Then
            MessageBox.Show("Kurum Seçmelisiniz")
            Exit Sub
        End If
        Try
            ' Both buttons stay disabled for the whole run so a second import cannot start while
            ' DoEvents is pumping messages; the Finally block re-enables them on every exit path,
            ' including the early Exit Sub below.
            btnOkYts7.Enabled = False
            btnCancel.Enabled = False
            Dim ds As DataSet = ReadBigExcel(txtFilePath1Yts7.Text, 1, "", "")
            Dim dsAdres As DataSet = ReadBigExcel(txtFilePath2Yts7.Text, 1, "", "")


            ' Or evaluates both sides, so both DataSets are checked before deciding; either one
            ' having no tables ends the import silently.
            If ds.Tables.Count = 0 Or dsAdres.Tables.Count = 0 Then
                Exit Sub
            End If
            Dim groupid As Integer = ddlGroupYts7.SelectedItem.Value
            If IsExcelFormatOk7Yts1(ds.Tables(0)) Then
                If IsExcelFormatOk7Yts2(dsAdres.Tables(0)) Then
                    ' The case table is handed to WriteExcelHeader before the loop, and every
                    ' later WriteExcelRow call passes a row from this same table.
                    WriteExcelHeader(ds.Tables(0))
                    Dim setting As Model.Dto.Config.UygulamaConfig = SelvirenAyarlarınıOku()
                    If setting.AutoExcelBackup = "True" Then
                        frmMain.BackupToExcel("Import")
                    End If
                    ' The copy names are stamped to the second, and the "Import" and "Import
                    ' Adres" prefixes keep the two copies apart. File.Copy without overwrite
                    ' throws if a copy with the same name already exists, which aborts the whole
                    ' import through the outer Catch.
                    Dim excelcopy As String = Application.StartupPath & "\log\Import" & Now.ToString("dd-MM-yyyy HH-mm-ss") & "-Kopya.xlsx"
                    File.Copy(txtFilePath1Yts7.Text, excelcopy)
                    Dim AdresExcelCopy As String = Application.StartupPath & "\log\Import Adres" & Now.ToString("dd-MM-yyyy HH-mm-ss") & "-Kopya.xlsx"
                    File.Copy(txtFilePath2Yts7.Text, AdresExcelCopy)

                    Dim datelog As New Logger
                    datelog.WriteLog("Excel Import(Yts-Vodafone)", "", "Excel Dosyası Import Edildi:" & txtFilePath1Yts7.Text & " Kopyası : " & excelcopy)

                    Dim eklenen As Integer = 0
                    Dim silinen As Integer = 0
                    Dim guncellenen As Integer = 0
                    Dim hatali As Integer = 0
                    LogDb("Excel Import(YTS-Vodafone)", "Excel Dosyası Import Ediliyor : " & txtFilePath1Yts7.Text & " Kopyası : " & excelcopy & " Toplam Kayıt : " & ds.Tables(0).Rows.Count)
                    Dim recordcount As Integer = 0
                    ' Each case row has its own Try, so one bad row is recorded and counted
                    ' without stopping the rest. The counters here only ever grow.
                    For Each dr As DataRow In ds.Tables(0).Rows
                        Try
                            ' Lets the form repaint the progress labels during a long loop.
                            Application.DoEvents()
                            recordcount += 1
                            Imported = True
                            lblRecordsYts7.Text = "Kayıtlar Aktarılıyor : " & recordcount & "/" & ds.Tables(0).Rows.Count
                            ' The file id is the only mandatory field. A row without one is
                            ' written out as faulty, and Exit Try jumps to the summary label
                            ' update, skipping the database.
                            If ChkNothing(dr("Servis Dosya ID"), "") = "" Then
                                WriteExcelRow(dr, "Zorunlu Alanlar Yok")
                                hatali = hatali + 1

                                lnkErrorsyts7.Text = "Hatalı Kayıtlar : " & hatali
                                lnkErrorsyts7.Visible = True
                                Exit Try
                            End If
                            Dim recid As Integer
                            ' A positive id is treated as an existing customer in this group and
                            ' takes the update path; anything else inserts a new customer.
                            recid = GetRecordId(groupid, dr("Servis Dosya ID"))
                            If recid > 0 Then
                                ' Narrows the address table's default view to this file id. Only
                                ' the first matching row supplies the close date and close type
                                ' for the update.
                                dsAdres.Tables(0).DefaultView.RowFilter = "[Servis Dosya ID]='" & dr("Servis Dosya ID") & "'"
                                Dim closedate As String = ""
                                Dim closetype As String = ""
                                If dsAdres.Tables(0).DefaultView.Count > 0 Then
                                    closedate = ChkNothing(dsAdres.Tables(0).DefaultView(0)("Kapanış Tarihi"), "")
                                    closetype = ChkNothing(dsAdres.Tables(0).DefaultView(0)("Kapanış Tipi"), "")
                                End If
                                Dim con = New MySql.Data.MySqlClient.MySqlConnection(
                                                             "server=" & setting.ServerIp & ";user=asistan;database=phonebook;port=" & setting.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;")
                                ' The update touches only the balance, enforcement office, case
                                ' number, status and close date columns; names, phones and the
                                ' note of an existing customer are left as they are.
                                Dim str As String = "Update Customers set Total=@Total,IcraDairesi=@IcraDairesi,EsasNo=@EsasNo,FileStatus=@FileStatus,FileCloseDate=@FileCloseDate"


                                str = str & " Where RecId=@RecId "
                                Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(str, con)
                                With cmd.Parameters
                                    .AddWithValue("@Total", ChkNothing(dr("Bakiye Toplamı"), DBNull.Value))
                                    ' Any non-empty close type marks the file "İnfaz"; no matching
                                    ' address row, or an empty type, leaves it "Derdest".
                                    .AddWithValue("@FileStatus", IIf(closetype = "", "Derdest", "İnfaz"))
                                    .AddWithValue("@FileCloseDate", ConvertDate(closedate))

                                    ' Dots are stripped from the enforcement office name, e.g.
                                    ' "İst. 5. İcra" becomes "İst 5 İcra". The insert path applies
                                    ' the same rule.
                                    .AddWithValue("@IcraDairesi", ChkNothing(dr("İcra Dairesi"), "").ToString.Replace(".", ""))
                                    .AddWithValue("@EsasNo", ChkNothing(dr("İcra Dosya Nosu"), ""))
                                    .AddWithValue("@RecId", recid)
                                End With
                                ' The connection is opened and closed around each command and then
                                ' reused for the note insert below, so one connection object
                                ' serves both statements for this row.
                                con.Open()
                                cmd.ExecuteNonQuery()
                                con.Close()
                                ' YENİ LOG SİSTEMİ
                                Dim sqlx As String = "INSERT INTO CustomerNotes(CustomerId,Agent,AgentNumber,Note,NoteType) Values(@CustomerId,@Agent,@AgentNumber,@Note,@NoteType);"
                                ' Records an audit note (type 2) against the updated customer with
                                ' the current agent, and mirrors the same values to Serilog.
                                Dim cmdx As New MySql.Data.MySqlClient.MySqlCommand(sqlx, con)
                                cmdx.Parameters.AddWithValue("@CustomerId", recid)
                                cmdx.Parameters.AddWithValue("@Agent", AgentName)
                                cmdx.Parameters.AddWithValue("@AgentNumber", AgentNumber)
                                cmdx.Parameters.AddWithValue("@Note", "Güncelleme : Excel Toplu Güncelleme")
                                cmdx.Parameters.AddWithValue("@NoteType", 2)
                                Serilog.Log.Information("btnOkYts7_Click log ekleniyor CustomerId : {CustomerId} Agent : {Agent} AgentNumber : {AgentNumber} Note : {Note} NoteType : {NoteType}", recid, AgentName, AgentNumber, "Güncelleme : Excel Toplu Güncelleme", 2)
                                con.Open()
                                cmdx.ExecuteNonQuery()
                                con.Close()
                                guncellenen = guncellenen + 1
                            Else
                                Dim con = New MySql.Data.MySqlClient.MySqlConnection(
"server=" & setting.ServerIp & ";user=asistan;database=phonebook;port=" & setting.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;")
                                ' The VALUES list names 26 parameters. Only some are added in the
                                ' With block; FileStatus, FileCloseDate, Phone0 to Phone5, City,
                                ' Note and Agent are added after it. All of them must be bound
                                ' before ExecuteNonQuery runs.
                                Dim str As String = "INSERT INTO Customers(FileNo,GroupId,Total,IcraDairesi,EsasNo,FileDate,FileStatus,FileCloseDate,TcNo,FileAccount,Name0,FileCompany,BirthDate,FatherName,MotherName,Phone0,Phone1,Phone2,Phone3,Phone4,Phone5,City,Note,Agent,TebligatDurumu,TebligatTarihi) Values(@FileNo,@GroupId,@Total,@IcraDairesi,@EsasNo,@FileDate,@FileStatus,@FileCloseDate,@TcNo,@FileAccount,@Name0,@FileCompany,@BirthDate,@FatherName,@MotherName,@Phone0,@Phone1,@Phone2,@Phone3,@Phone4,@Phone5,@City,@Note,@Agent,@TebligatDurumu,@TebligatTarihi)"
                                Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(str, con)
                                With cmd.Parameters


                                    .AddWithValue("@FileNo", ChkNothing(dr("Servis Dosya ID"), ""))
                                    .AddWithValue("@GroupId", groupid)
                                    .AddWithValue("@Total", ChkNothing(dr("Bakiye Toplamı"), DBNull.Value))


                                    .AddWithValue("@IcraDairesi", ChkNothing(dr("İcra Dairesi"), "").ToString.Replace(".", ""))
                                    .AddWithValue("@EsasNo", ChkNothing(dr("İcra Dosya Nosu"), ""))

                                    .AddWithValue("@FileDate", ConvertDate(dr("Birime Atama Veya Devir Tarihi")))


                                    .AddWithValue("@TcNo", ChkNothing(dr("Vatandaslik Nosu"), DBNull.Value))


                                    .AddWithValue("@FileAccount", ChkNothing(dr("Muhatap ID"), DBNull.Value))
                                    .AddWithValue("@Name0", CleanNameInput(ChkNothing(dr("Adı"), DBNull.Value) & " " & ChkNothing(dr("Soyadı"), DBNull.Value)))

                                    ' A blank surname classifies the debtor as an institution
                                    ' ("Kurum"); otherwise as a person ("Kişi").
                                    .AddWithValue("@FileCompany", IIf(ChkNothing(dr("Soyadı"), "") = "", "Kurum", "Kişi"))

                                    .AddWithValue("@BirthDate", ConvertDate(dr("Doğum Tarihi")))

                                    .AddWithValue("@FatherName", ChkNothing(dr("Baba Adı"), DBNull.Value))


                                    .AddWithValue("@MotherName", ChkNothing(dr("Ana Adi"), DBNull.Value))

                                    .AddWithValue("@TebligatDurumu", ChkNothing(dr("Tebligat Durumu"), DBNull.Value))
                                    .AddWithValue("@TebligatTarihi", ConvertDate(dr("Ödeme Emri Tebliğ Tarihi")))

                                End With
                                ' Artık bir müşteriye birden fazla adres tel ekleniyor. Sadece dr Servis Dosya ID göre filtreleniyor ve aynı kayıtlar alınıyor


                                dsAdres.Tables(0).DefaultView.RowFilter = "[Servis Dosya ID]='" & dr("Servis Dosya ID") & "'"
                                dsAdres.Tables(0).DefaultView.Sort = "Adresi Desc" 'GSM lerin önce alınmasını sağlıyor
                                Dim notlar As String = ""
                                Dim telefoncount As Integer = 0
                                Dim notcount As Integer = 0

                                If dsAdres.Tables(0).DefaultView.Count > 0 Then

                                    ' One pass over all address rows for this file id does two
                                    ' jobs: it fills the phone parameters and the note from
                                    ' entries that look like phone numbers, and it takes status
                                    ' and close date from the first row only.
                                    For Each item As DataRowView In dsAdres.Tables(0).DefaultView
                                        ' Burada adres boş olmasın dedikten sonra  if sorgusu gerçekleşiyor ve telefonların her zaman gerçek cep telefonu olduğuna inanılıyor
                                        If item("Adresi").ToString.Trim.Length > 5 And (item("İletişim Tipi (Adres ve Telefon )").ToString.Contains("GSM") Or item("İletişim Tipi (Adres ve Telefon )").ToString.Contains("Telefon")) And IsNumeric(CleanPhoneInput(item("adresi"))) AndAlso IsNumeric(item("Adresi").ToString.Trim.Substring(0, 1)) Then
                                            ' The counter runs 0 through 5, so at most six phones
                                            ' are bound, as @Phone0 to @Phone5. Further qualifying
                                            ' numbers are skipped here but still land in the note.
                                            If telefoncount <= 5 Then
                                                cmd.Parameters.AddWithValue("@Phone" & telefoncount, CleanPhoneInput(ChkNothingString(item("Adresi"), "")))
                                                telefoncount += 1
                                            End If
                                            notlar &= item("İletişim Tipi (Adres ve Telefon )") & " : " & item("adresi") & vbNewLine
                                        End If
                                        ' notcount is 0 only on the first row of the view, so
                                        ' @FileStatus and @FileCloseDate are added exactly once
                                        ' however many address rows match.
                                        If notcount = 0 Then
                                            cmd.Parameters.AddWithValue("@FileStatus", IIf(ChkNothing(item("Kapanış Tipi"), "") = "", "Derdest", "İnfaz"))
                                            cmd.Parameters.AddWithValue("@FileCloseDate", ConvertDate(item("Kapanış Tarihi")))
                                        End If
                                        notcount += 1
                                    Next
                                Else
                                    ' Without address rows the new customer starts as "Derdest"
                                    ' with no close date, so the two parameters are still bound.
                                    cmd.Parameters.AddWithValue("@FileStatus", "Derdest")
                                    cmd.Parameters.AddWithValue("@FileCloseDate", DBNull.Value)

                                End If
                                ' Pads every phone slot that was not filled with an empty string.
                                ' For example, with two phones found, telefoncount is 2 and
                                ' @Phone2 to @Phone5 are added as "".
                                While telefoncount <= 5
                                    cmd.Parameters.AddWithValue("@Phone" & telefoncount, "")
                                    telefoncount += 1
                                End While
                                cmd.Parameters.AddWithValue("@City", ChkNothing(dr("İl"), DBNull.Value))

                                ' The note holds one line per qualifying phone entry, as "type :
                                ' number", including any beyond the sixth.
                                cmd.Parameters.AddWithValue("@Note", notlar)
                                cmd.Parameters.AddWithValue("@Agent", "0")
                                con.Open()
                                cmd.ExecuteNonQuery()
                                con.Close()
                                eklenen = eklenen + 1
                            End If

                        Catch ex As Exception
                            Try
                                WriteExcelRow(dr, ex.ToString)
                                hatali = hatali + 1
                                lnkErrorsyts7.Text = "Hatalı Kayıtlar : " & hatali
                                lnkErrorsyts7.Visible = True
                            Catch exp As Exception

                            End Try

                        End Try
                        ' Refreshed after every row, faulty or not, so the totals always match the
                        ' rows processed so far.
                        lblRecordsYtsInfo7.Text = "Eklenen Kayıt : " & eklenen & " Güncellenen Kayıt : " & guncellenen & " Silinen Kayıt : " & silinen & " Hatalı Kayıt : " & hatali & " Toplam Kayıt : " & ds.Tables(0).Rows.Count

                    Next

                    LogDb("Excel Import(YTS-Vodafone)", "Excel Dosyası Import Edildi Eklenen Kayıt : " & eklenen & " Güncellenen Kayıt : " & guncellenen & " Silinen Kayıt : " & silinen & " Hatalı Kayıt : " & hatali & " Toplam Kayıt : " & ds.Tables(0).Rows.Count)
                    btnOkYts7.Enabled = True
                    btnCancel.Enabled = True

                End If
            End If
        Catch ex As Exception
            ' Anything thrown outside the per-row Try, such as reading, validation or copying,
            ' ends the import with the full exception shown; rows already written stay in the
            ' database.
            MessageBox.Show(ex.ToString, "Hata", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            btnOkYts7.Enabled = True
            btnCancel.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Hands the error workbook path under the data folder to Process.Start so it opens with
    ''' whatever program handles .xlsx files.
    ''' </summary>
    Private Sub lnkErrorsyts7_OpenLinkyts(sender As Object, e As DevExpress.XtraEditors.Controls.OpenLinkEventArgs) Handles lnkErrorsyts7.OpenLink
        Dim startInfo As New System.Diagnostics.ProcessStartInfo()
        startInfo.FileName = System.Windows.Forms.Application.StartupPath & "\data\hatalı kayıtlar.xlsx"

        Dim process As New System.Diagnostics.Process()
        process.StartInfo = startInfo
        process.Start()

    End Sub

    ''' <summary>
    ''' Puts the chosen case workbook path into the first Yts8 box; cancelling the dialog leaves the
    ''' box unchanged.
    ''' </summary>
    Private Sub txtFilePath1Yts8_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFilePath1Yts8.ButtonClick
        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            txtFilePath1Yts8.Text = OpenFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' Same as above for the address workbook box, using its own dialog.
    ''' </summary>
    Private Sub txtFilePath2Yts8_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFilePath2Yts8.ButtonClick
        If OpenFileDialog2.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            txtFilePath2Yts8.Text = OpenFileDialog2.FileName
        End If
    End Sub

    ''' <summary>
    ''' Checks the case table's columns one by one and returns False at the first missing one, after
    ''' showing a message that names it. Any exception while checking also yields False, and result
    ''' is True whenever no check fails. Column lookup in a DataColumnCollection falls back to a
    ''' case-insensitive match, so "Birime Atama veya Devir Tarihi" also finds "Birime Atama Veya
    ''' Devir Tarihi".
    ''' </summary>
    Private Function IsExcelFormatOk8Yts1(dt As DataTable) As Boolean
        Dim result As Boolean = True
        Try
            If dt.Columns("Servis Dosya ID") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Servis Dosya ID' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("İcra Dairesi") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'İcra Dairesi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("İcra Dosya Nosu") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'İcra Dosya Nosu' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Birime Atama veya Devir Tarihi") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Birime Atama veya Devir Tarihi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Kapanış Tipi") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Kapanış Tipi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Kapanış Tarihi") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Kapanış Tarihi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("TC Kimlik No") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Vatandaslik Nosu' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Adı") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Adı' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Soyadı") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Soyadı' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Ödeme Emri Tebliğ Tarihi") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Ödeme Emri Tebliğ Tarihi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Tebligat Durumu") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Tebligat Durumu' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("İl") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'İl' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

        Catch ex As Exception
            ' Turns any unexpected error during the checks into a generic format message, so
            ' callers only ever get True or False back.
            MessageBox.Show("Excel kolonları kontrolü yapılırken bir hata oluştu. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
        Return result
    End Function

End Class
