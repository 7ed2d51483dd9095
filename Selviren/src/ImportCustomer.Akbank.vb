' Imports an Akbank-format pair of workbooks: a case workbook with one row per file and an address
' workbook with contact rows linked through "Birim Raf No". After both are read and their columns
' validated, the inputs are backed up and each case row either updates an existing customer (found
' through GetRecordId) or inserts a new one whose phones and note come from its matching address
' rows. Rejected or failing rows go to an error workbook through WriteExcelRow, and the "Yts3"
' handlers and validators check another layout's file paths and columns. Option Compare Text makes
' every string "=" comparison here case-insensitive.
Option Compare Text
Imports System.IO
Imports Serilog

Partial Public Class ImportCustomer
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Değişkenler"
#End Region


    ''' <summary>
    ''' Runs the whole import on the UI thread; each guard before the Try leaves without touching
    ''' the buttons, and each early exit inside the Try still reaches the Finally.
    ''' </summary>
    Private Sub btnOkYts2_Click(sender As Object, e As EventArgs) Handles btnOkYts2.Click
        If txtFilePath1Yts2.Text = "" Then
            MessageBox.Show("Derdest Dosya Yolu Seçmelisiniz")
            Exit Sub
        End If
        If txtFilePath2Yts2.Text = "" Then
            MessageBox.Show("Adres Dosya Yolu Seçmelisiniz")
            Exit Sub
        End If
        ' The selected group is required because every lookup and insert below is scoped to it.
        If ddlGroupYts2.SelectedItem.Value = "" Then
            MessageBox.Show("Kurum Seçmelisiniz")
            Exit Sub
        End If
        Try
            ' The buttons are re-enabled in the Finally, on every way out of the Try.
            btnOkYts2.Enabled = False
            btnCancel.Enabled = False
            ' Both workbooks are read the same way, and only the first table of each is used from
            ' here on.
            Dim DosyaReaderYts1 As DataSet = ReadBigExcel(txtFilePath1Yts2.Text, 1, "", "")
            Dim DosyaReaderYts2 As DataSet = ReadBigExcel(txtFilePath2Yts2.Text, 1, "", "")

            ' If either workbook yields no tables, the import stops with no message; the Finally
            ' still restores the buttons.
            If DosyaReaderYts1.Tables.Count = 0 Or DosyaReaderYts2.Tables.Count = 0 Then
                Exit Sub
            End If
            ' The selected value is converted to Integer implicitly, so a non-numeric value throws
            ' and is reported by the outer Catch.
            Dim groupId As Integer = ddlGroupYts2.SelectedItem.Value
            If IsExcelFormatOk2Yts1(DosyaReaderYts1.Tables(0)) = False Then
                Exit Sub
            End If
            If IsExcelFormatOk2Yts2(DosyaReaderYts2.Tables(0)) = False Then
                Exit Sub
            End If
            ' The header is written once from the case table, before the loop calls WriteExcelRow
            ' for any rejected row.
            WriteExcelHeader(DosyaReaderYts1.Tables(0))

            Dim config As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
            ' Under Option Compare Text this matches "True", "true" or "TRUE" stored as text in
            ' the config.
            If config.AutoExcelBackup = "True" Then
                frmMain.BackupToExcel("Import")

            End If

            ' The copy name carries a timestamp to the second; File.Copy without overwrite throws
            ' if that name already exists, and the outer Catch then reports it.
            Dim copyFileName As String = System.Windows.Forms.Application.StartupPath & "\log\Import" & Now.ToString("dd-MM-yyyy HH-mm-ss") & "-Kopya.xlsx"

            IO.File.Copy(txtFilePath1Yts2.Text, copyFileName)

            ' The address workbook is copied as well, so both inputs of this run are kept in the
            ' log folder.
            Dim copyFileName2 As String = System.Windows.Forms.Application.StartupPath & "\log\Import Adres" & Now.ToString("dd-MM-yyyy HH-mm-ss") & "-Kopya.xlsx"

            IO.File.Copy(txtFilePath2Yts2.Text, copyFileName2)

            Dim Logger1 As New Logger

            Logger1.WriteLog("Excel Import(Yts-Akbank)", "", "Excel Dosyası Import Edildi:" & txtFilePath1Yts2.Text & " Kopyası : " & copyFileName)
            Dim addCustomer As Integer = 0
            Dim deleteCustomer As Integer = 0
            Dim updateCustomer As Integer = 0
            Dim errorCustomer As Integer = 0

            ' The starting entry records the source path, its copy and the row total, and the
            ' closing entry after the loop records the per-outcome counts.
            LogDb("Excel Import(YTS-Akbank)", "Excel Dosyası Import Ediliyor : " & txtFilePath1Yts2.Text & " Kopyası : " & copyFileName & " Toplam Kayıt : " & DosyaReaderYts1.Tables(0).Rows.Count)
            Dim rowCounter As Integer = 0
            For Each row As DataRow In DosyaReaderYts1.Tables(0).Rows
                Try
                    ' DoEvents lets the progress labels repaint during a long import; the disabled
                    ' buttons keep a second click from starting a nested run meanwhile.
                    System.Windows.Forms.Application.DoEvents()
                    rowCounter += 1
                    ' The form's Imported flag is set as soon as any row is reached, even one that
                    ' is later rejected.
                    Imported = True
                    lblRecordsYts2.Text = "Kayıtlar Aktarılıyor : " & rowCounter & "/" & DosyaReaderYts1.Tables(0).Rows.Count

                    ' Both operands of Or are always evaluated; a row missing either key is logged
                    ' to the error workbook, and Exit Try jumps to the summary update after the
                    ' inner Try.
                    If ChkNothing(row("Servis Dosya ID"), "") = "" Or ChkNothing(row("Birim Raf No"), "") = "" Then
                        WriteExcelRow(row, "Zorunlu Alanlar Yok")
                        errorCustomer += 1
                        lnkErrorsyts2.Text = "Hatalı Kayıtlar : " & errorCustomer
                        lnkErrorsyts2.Visible = True
                        Exit Try
                    End If
                    ' A positive id selects the update path, while zero or less selects the insert
                    ' path.
                    Dim RecordId As Integer = GetRecordId(groupId, row("Servis Dosya ID"))
                    If RecordId > 0 Then
                        ' Each row gets its own connection, opened only around each
                        ' ExecuteNonQuery and closed in a Finally so a failing command does not
                        ' leave it open.
                        Dim sqlConnection1 As New MySql.Data.MySqlClient.MySqlConnection("server=" & config.ServerIp & ";user=appuser;database=phonebook;port=" & config.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;")
                        Dim cmd As MySql.Data.MySqlClient.MySqlCommand
                        Dim sqlx As String

                        ' An existing record only has these five columns refreshed; its name,
                        ' phones, note and other fields keep their stored values.
                        sqlx = "Update Customers set Total=@Total,FileStatus=@FileStatus,IcraDairesi=@IcraDairesi,EsasNo=@EsasNo,FileCloseDate=@FileCloseDate"

                        sqlx += " Where RecId=@RecId "

                        cmd = New MySql.Data.MySqlClient.MySqlCommand(sqlx, sqlConnection1)
                        ' The balance passes DBNull.Value rather than an empty string as
                        ' ChkNothing's second argument, unlike the text columns.
                        cmd.Parameters.AddWithValue("@Total", ChkNothing(row("Güncel Bakiye Toplamı"), DBNull.Value))
                        Dim FileStatus = ""
                        ' An open file ("Açık", in any letter case) is stored as "Derdest", and
                        ' any other closure type is stored as read.
                        If ChkNothing(row("Kapanış Tipi"), "") = "Açık" Then
                            FileStatus = "Derdest"
                        Else
                            FileStatus = ChkNothing(row("Kapanış Tipi"), "")
                        End If
                        cmd.Parameters.AddWithValue("@FileStatus", FileStatus)
                        ' The update fills FileCloseDate from the last collection date, the same
                        ' source column the insert path uses.
                        cmd.Parameters.AddWithValue("@FileCloseDate", ConvertDate((row("Son Tahsilat Tarihi"))))
                        ' Dots are stripped from the enforcement office name, so "İstanbul 5.
                        ' İcra" is stored as "İstanbul 5 İcra"; the insert path does the same, so
                        ' both paths store one form.
                        cmd.Parameters.AddWithValue("@IcraDairesi", ChkNothing(row("İcra Dairesi"), "").ToString.Replace(".", ""))
                        cmd.Parameters.AddWithValue("@EsasNo", ChkNothing(row("İcra Dosya No"), ""))
                        cmd.Parameters.AddWithValue("@RecId", RecordId)
                        Try
                            sqlConnection1.Open()
                            cmd.ExecuteNonQuery()
                        Finally
                            sqlConnection1.Close()
                        End Try
                        ' The note is written only after the update succeeds; if the update
                        ' throws, no note is added and the row is counted as an error.
                        Dim sqlcommands As String = "INSERT INTO CustomerNotes(CustomerId,Agent,AgentNumber,Note,NoteType) Values(@CustomerId,@Agent,@AgentNumber,@Note,@NoteType);"

                        ' The note command reuses the connection object the update just closed,
                        ' reopening it below.
                        Dim cmd2 As New MySql.Data.MySqlClient.MySqlCommand(sqlcommands, sqlConnection1)

                        cmd2.Parameters.AddWithValue("@CustomerId", RecordId)
                        cmd2.Parameters.AddWithValue("@Agent", AgentName)
                        cmd2.Parameters.AddWithValue("@AgentNumber", AgentNumber)
                        cmd2.Parameters.AddWithValue("@Note", "Güncelleme : Excel Toplu Güncelleme")
                        cmd2.Parameters.AddWithValue("@NoteType", 2)

                        Log.Information("btnOkYts2_Click not ekleniyor CustomerId : {CustomerId} Agent : {Agent} AgentNumber : {AgentNumber} Note : {Note} NoteType : {NoteType}", RecordId, AgentName, AgentNumber, "Güncelleme : Excel Toplu Güncelleme", 2)
                        Try
                            sqlConnection1.Open()
                            cmd2.ExecuteNonQuery()
                        Finally
                            sqlConnection1.Close()
                        End Try
                        Log.Information("btnOkYts2_Click not eklendi CustomerId : {CustomerId} Agent : {Agent} AgentNumber : {AgentNumber} Note : {Note} NoteType : {NoteType}", RecordId, AgentName, AgentNumber, "Güncelleme : Excel Toplu Güncelleme", 2)
                        ' A row counts as updated only after both the update and the note insert
                        ' have finished.
                        updateCustomer += 1
                    Else
                        Dim sqlConnection1 As New MySql.Data.MySqlClient.MySqlConnection("server=" & config.ServerIp & ";user=appuser;database=phonebook;port=" & config.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;")

                        Dim sqlx As String

                        sqlx = "INSERT INTO Customers(FileNo,GroupId,Total,IcraDairesi,EsasNo,FileDate,FileType,FileStatus,FileCloseDate,TcNo,FileAccount,Name0,FileCompany,BirthDate,FatherName,MotherName,Phone0,Phone1,Phone2,Phone3,Phone4,Phone5,City,Note,Agent,TebligatDurumu,TebligatTarihi) Values(@FileNo,@GroupId,@Total,@IcraDairesi,@EsasNo,@FileDate,@FileType,@FileStatus,@FileCloseDate,@TcNo,@FileAccount,@Name0,@FileCompany,@BirthDate,@FatherName,@MotherName,@Phone0,@Phone1,@Phone2,@Phone3,@Phone4,@Phone5,@City,@Note,@Agent,@TebligatDurumu,@TebligatTarihi)"

                        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(sqlx, sqlConnection1)
                        cmd.Parameters.AddWithValue("@FileNo", ChkNothing(row("Servis Dosya ID"), ""))
                        cmd.Parameters.AddWithValue("@GroupId", groupId)
                        cmd.Parameters.AddWithValue("@Total", ChkNothing(row("Güncel Bakiye Toplamı"), DBNull.Value))
                        cmd.Parameters.AddWithValue("@IcraDairesi", ChkNothing(row("İcra Dairesi"), "").ToString.Replace(".", ""))
                        cmd.Parameters.AddWithValue("@EsasNo", ChkNothing(row("İcra Dosya No"), ""))
                        cmd.Parameters.AddWithValue("@FileDate", ConvertDate(row("Birime Atama veya Devir Tarihi")))
                        cmd.Parameters.AddWithValue("@FileType", ChkNothing(row("Bölümü"), DBNull.Value))
                        Dim FileStatus = ""
                        If ChkNothing(row("Kapanış Tipi"), "") = "Açık" Then
                            FileStatus = "Derdest"
                        Else
                            FileStatus = ChkNothing(row("Kapanış Tipi"), "")
                        End If
                        cmd.Parameters.AddWithValue("@FileStatus", FileStatus)
                        cmd.Parameters.AddWithValue("@FileCloseDate", ConvertDate(row("Son Tahsilat Tarihi")))
                        cmd.Parameters.AddWithValue("@TcNo", ChkNothing(row("T.C.Kimlik Nosu"), DBNull.Value))
                        cmd.Parameters.AddWithValue("@FileAccount", ChkNothing(row("MBB No"), DBNull.Value))
                        ' The name is cleaned through CleanNameInput before it is stored.
                        cmd.Parameters.AddWithValue("@Name0", CleanNameInput(ChkNothing(row("Adı / Ünvanı"), DBNull.Value)))
                        ' A row with an empty T.C. identity number is stored as a company
                        ' ("Kurum"), and any other row as a person ("Kişi").
                        cmd.Parameters.AddWithValue("@FileCompany", IIf(ChkNothing(row("T.C.Kimlik Nosu"), "") = "", "Kurum", "Kişi"))
                        cmd.Parameters.AddWithValue("@BirthDate", ConvertDate(row("Doğum Tarihi")))
                        cmd.Parameters.AddWithValue("@FatherName", ChkNothing(row("Baba Adı"), DBNull.Value))
                        cmd.Parameters.AddWithValue("@MotherName", ChkNothing(row("Ana Adı"), DBNull.Value))
                        cmd.Parameters.AddWithValue("@TebligatDurumu", ChkNothing(row("Ödeme Emri Tebliğ Şekli"), DBNull.Value))
                        cmd.Parameters.AddWithValue("@TebligatTarihi", ConvertDate(row("Ödeme Emri Tebliğ Tarihi")))

                        ' The address table's shared DefaultView is refiltered for each new
                        ' customer, leaving only the address rows with this row's "Birim Raf No".
                        DosyaReaderYts2.Tables(0).DefaultView.RowFilter = "[Birim Raf No]='" & row("Birim Raf No") & "'"
                        ' Descending order on the address value decides which qualifying entries
                        ' land in Phone0 first.
                        DosyaReaderYts2.Tables(0).DefaultView.Sort = "Adres. Desc"
                        Dim Note0 As String = ""
                        Dim phoneIndex = 0
                        For Each rowView As DataRowView In DosyaReaderYts2.Tables(0).DefaultView
                            ' An address row qualifies only if its trimmed value is longer than
                            ' five characters, its type contains GSM, Telefon or Diğer Adresi, and
                            ' its cleaned value is numeric; VB's And evaluates all of these parts.
                            If rowView("Adres.").ToString.Trim.Length > 5 And (rowView("Adres Tipi.").ToString.Contains("GSM") Or rowView("Adres Tipi.").ToString.Contains("Telefon") Or rowView("Adres Tipi.").ToString.Contains("Diğer Adresi")) And IsNumeric(CleanPhoneInput(rowView("Adres."))) = True Then
                                ' The first trimmed character must also be a digit, which the
                                ' length check above guarantees exists.
                                If IsNumeric(rowView("Adres.").ToString.Trim.Substring(0, 1)) Then
                                    ' Only the first six qualifying rows fill Phone0 to Phone5;
                                    ' with eight qualifying rows, all eight still go into the
                                    ' note, but the seventh and eighth get no phone parameter.
                                    If phoneIndex <= 5 Then
                                        cmd.Parameters.AddWithValue("@Phone" & phoneIndex, CleanPhoneInput(ChkNothingString(rowView("Adres."), "")))
                                        phoneIndex += 1
                                    End If

                                    Note0 &= rowView("Adres Tipi.") & " : " & rowView("Adres.") & vbCrLf
                                End If
                            End If
                        Next
                        ' Unused phone slots are bound to empty strings so every placeholder in
                        ' the INSERT has a value; with two phones found, Phone2 to Phone5 are set
                        ' to "", and with six or more this loop does not run.
                        While phoneIndex <= 5
                            cmd.Parameters.AddWithValue("@Phone" & phoneIndex, "")
                            phoneIndex += 1
                        End While
                        cmd.Parameters.AddWithValue("@City", ChkNothing(row("İl"), DBNull.Value))
                        cmd.Parameters.AddWithValue("@Note", Note0)
                        ' New records are stored with Agent "0".
                        cmd.Parameters.AddWithValue("@Agent", "0")
                        Try
                            sqlConnection1.Open()
                            cmd.ExecuteNonQuery()
                        Finally
                            sqlConnection1.Close()
                        End Try

                        ' The added count grows only after the insert has executed without an
                        ' exception.
                        addCustomer += 1
                    End If
                Catch ex As Exception
                    ' Any failure while processing the row is written to the error workbook with
                    ' its exception text; the nested Catch swallows failures in that reporting so
                    ' the loop moves on to the next row.
                    Try

                        WriteExcelRow(row, ex.ToString)
                        errorCustomer += 1
                        lnkErrorsyts2.Text = "Hatalı Kayıtlar : " & errorCustomer
                        lnkErrorsyts2.Visible = True
                    Catch
                    End Try
                End Try
                ' The summary is refreshed after every row, including rejected and failed ones.
                lblRecordsYtsInfo2.Text = "Eklenen Kayıt : " & addCustomer & " Güncellenen Kayıt : " & updateCustomer & " Silinen Kayıt : " & deleteCustomer & " Hatalı Kayıt : " & errorCustomer & " Toplam Kayıt : " & DosyaReaderYts1.Tables(0).Rows.Count
            Next
            LogDb("Excel Import(YTS-Akbank)", "Excel Dosyası Import Edildi Eklenen Kayıt : " & addCustomer & " Güncellenen Kayıt : " & updateCustomer & " Silinen Kayıt : " & deleteCustomer & " Hatalı Kayıt : " & errorCustomer & " Toplam Kayıt : " & DosyaReaderYts1.Tables(0).Rows.Count)

            btnOkYts2.Enabled = True
            btnCancel.Enabled = True
        Catch ex As Exception
            ' Failures outside the per-row handling, such as read, copy or validation errors, are
            ' shown in full and end the import.
            MessageBox.Show(ex.ToString, "Hata", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            btnOkYts2.Enabled = True
        Finally
            btnOkYts2.Enabled = True
            btnCancel.Enabled = True
        End Try
    End Sub


    ''' <summary>
    ''' Opens the fixed error-records workbook under the application's data folder by starting a
    ''' process on that path.
    ''' </summary>
    Private Sub lnkErrorsyts2_OpenLinkyts(sender As Object, e As DevExpress.XtraEditors.Controls.OpenLinkEventArgs) Handles lnkErrorsyts2.OpenLink
        Dim newProcess As New Process()
        newProcess.StartInfo.FileName = System.Windows.Forms.Application.StartupPath & "\data\hatalı kayıtlar.xlsx"
        newProcess.Start()
    End Sub


    ''' <summary>
    ''' Fills the first "Yts3" path box only when the user confirms the dialog, so cancelling keeps
    ''' the previous path.
    ''' </summary>
    Private Sub txtFilePath1Yts3_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFilePath1Yts3.ButtonClick
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            txtFilePath1Yts3.Text = OpenFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' Does the same for the second "Yts3" path through its own dialog, so each box keeps its own
    ''' last folder.
    ''' </summary>
    Private Sub txtFilePath2Yts3_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFilePath2Yts3.ButtonClick
        If OpenFileDialog2.ShowDialog() = DialogResult.OK Then
            txtFilePath2Yts3.Text = OpenFileDialog2.FileName
        End If
    End Sub


    ''' <summary>
    ''' Checks nine required columns in a fixed order, shows a message for the first one missing and
    ''' returns False; True is returned only when all nine are present.
    ''' </summary>
    Private Function IsExcelFormatOk3Yts1(ByVal dt As DataTable) As Boolean
        Dim IsFormat As Boolean = True
        Try
            ' Gerekli kolonları kontrol et
            If dt.Columns("Grup ID") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Grup ID' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Takip ID") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Takip ID' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Takip Kapanış Tipi") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Kapanış Tipi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("İcra Dairesi") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'İcra Dairesi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("İcra Dosya No") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'İcra Dosya No' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Birime Atama veya Devir Tarihi") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Birime Atama veya Devir Tarihi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Borçlu TCKN/VKN/YKN") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Borçlu TCKN/VKN/YKN' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Borçlu Müşteri Numarası") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Borçlu Müşteri Numarası' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Borçlu Ad/Soyad - Unvan") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Borçlu Ad/Soyad - Unvan' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
        Catch ex As Exception
            MessageBox.Show("Excel kolonları kontrolü yapılırken bir hata oluştu. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
        Return IsFormat
    End Function

    ''' <summary>
    ''' Validates the "Yts3" address workbook, which needs only the "Takip ID" and "Adresi" columns,
    ''' returning False at the first one missing.
    ''' </summary>
    Private Function IsExcelFormatOk3Yts2(ByVal dt As DataTable) As Boolean
        Dim IsFormat As Boolean = True
        Try
            ' Gerekli kolonları kontrol et
            If dt.Columns("Takip ID") Is Nothing Then
                MessageBox.Show("Adres Dosya formatı geçersiz. 'Takip ID' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Adresi") Is Nothing Then
                MessageBox.Show("Adres Dosya formatı geçersiz. 'Adresi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
        Catch ex As Exception
            MessageBox.Show("Excel kolonları kontrolü yapılırken bir hata oluştu. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
        Return IsFormat
    End Function

End Class
