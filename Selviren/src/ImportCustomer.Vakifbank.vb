' Imports customer records for one selected group from two Excel workbooks: a case file with one
' row per service file ID and an address file with many rows per ID. btnOkYts8_Click reads and
' validates both, backs them up and then walks the case rows. Each row is looked up by group and
' ID and either updated in the MySQL Customers table (plus a system note) or inserted, with phones
' and notes gathered from the matching address rows. Failed rows go to an error workbook that the
' error link opens. The remaining handlers fill path boxes from file dialogs and check the
' Bravifen columns.
Option Compare Text

Imports System.Data.OleDb
Imports DevExpress.Data.Diagram
Imports MySql.Data.MySqlClient
Imports OfficeOpenXml
Imports System.IO
Imports OfficeOpenXml.Style

Partial Public Class ImportCustomer
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents txtFilePath2Bravifen As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtFilePath1Bravifen As DevExpress.XtraEditors.ButtonEdit

    ''' <summary>
    ''' Checks the address workbook for the five columns the import reads from address rows. The
    ''' checks run in a fixed order and the first missing column shows an error and returns False.
    ''' isOk is never cleared, so True comes back only when all five exist. A lookup that throws
    ''' also yields False.
    ''' </summary>
    Private Function IsExcelFormatOk8Yts2(ByVal dt As DataTable) As Boolean
        Dim isOk As Boolean = True

        ' Gerekli sütunları kontrol et
        Try
            If dt.Columns("Servis Dosya ID") Is Nothing Then
                MessageBox.Show("Adres Dosya formatı geçersiz. 'Birim Raf Nosu' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("Müşteri Nosu") Is Nothing Then
                MessageBox.Show("Adres Dosya formatı geçersiz. 'Müşteri Nosu' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("Bakiye Toplamı") Is Nothing Then
                MessageBox.Show("Adres Dosya formatı geçersiz. 'Güncel Bakiye' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Adres Tipi") Is Nothing Then
                MessageBox.Show("Adres Dosya formatı geçersiz. 'Adres Tipi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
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

        Return isOk
    End Function

    ''' <summary>
    ''' Rejects the run unless both paths and a group are chosen, then imports the case workbook row
    ''' by row against the address workbook. The counters and the two labels report progress, and
    ''' every exit path re-enables the buttons it disables.
    ''' </summary>
    Private Sub btnOkYts8_Click(sender As Object, e As EventArgs) Handles btnOkYts8.Click
        If txtFilePath1Yts8.Text = "" Then
            MessageBox.Show("Derdest Dosya Yolu Seçmelisiniz")
            Exit Sub
        End If
        If txtFilePath2Yts8.Text = "" Then
            MessageBox.Show("Adres Dosya Yolu Seçmelisiniz")
            Exit Sub
        End If
        ' Under Option Compare Text this string equality ignores case; a group value that is not
        ' numeric later fails the Integer assignment and lands in the outer Catch.
        If ddlGroupYts8.SelectedItem.Value = "" Then
            MessageBox.Show("Kurum Seçmelisiniz")
            Exit Sub
        End If
        Try
            ' The buttons are disabled because Application.DoEvents in the loop pumps UI messages,
            ' which would otherwise let a second click start another import mid-run.
            btnOkYts8.Enabled = False
            btnCancel.Enabled = False
            ' Only the first table of each DataSet is used later; if either read yields no tables,
            ' the method quietly re-enables the buttons and stops.
            Dim ds As DataSet = ReadBigExcel(txtFilePath1Yts8.Text, 1, "", "")
            Dim dsAdress As DataSet = ReadBigExcel(txtFilePath2Yts8.Text, 1, "", "")
            If ds.Tables.Count = 0 Or dsAdress.Tables.Count = 0 Then
                btnOkYts8.Enabled = True
                btnCancel.Enabled = True
                Exit Sub
            End If

            Dim Id As Integer
            Id = ddlGroupYts8.SelectedItem.Value

            ' Both workbooks must pass their column checks before anything is copied, logged or
            ' written to the database.
            If Not IsExcelFormatOk8Yts1(ds.Tables(0)) Then
                btnOkYts8.Enabled = True
                btnCancel.Enabled = True
                Exit Sub
            End If
            If Not IsExcelFormatOk8Yts2(dsAdress.Tables(0)) Then
                btnOkYts8.Enabled = True
                btnCancel.Enabled = True
                Exit Sub
            End If

            ' This runs once before the loop, so it precedes every WriteExcelRow call made for
            ' failed rows.
            WriteExcelHeader(ds.Tables(0))
            Dim _ayar As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
            ' Option Compare Text makes this match "True" in any letter case.
            If _ayar.AutoExcelBackup = "True" Then
                frmMain.BackupToExcel("Import")
            End If

            ' The timestamp uses dashes instead of colons so it is valid in a file name. Each copy
            ' calls Now separately, so the two names can differ by a second. File.Copy does not
            ' overwrite here, so an existing target or a missing log folder throws into the outer
            ' Catch.
            Dim KopyaAdi As String = System.Windows.Forms.Application.StartupPath & "\log\Import" & Now.ToString("dd-MM-yyyy HH-mm-ss") & "-Kopya.xlsx"
            File.Copy(txtFilePath1Yts8.Text, KopyaAdi)
            Dim KopyaAdi2 As String = System.Windows.Forms.Application.StartupPath & "\log\Import Adres" & Now.ToString("dd-MM-yyyy HH-mm-ss") & "-Kopya.xlsx"
            File.Copy(txtFilePath2Yts8.Text, KopyaAdi2)

            Dim _Log As New Logger
            _Log.WriteLog("Excel Import(Yts-Elvovex)", "", "Excel Dosyası Import Edildi:" & txtFilePath1Yts8.Text & " Kopyası : " & KopyaAdi)
            Dim addedCount As Integer = 0
            Dim deletedCount As Integer = 0
            Dim updatedCount As Integer = 0
            Dim errorCount As Integer = 0

            publicitems.LogDb("Excel Import(YTS-Elvovex)", "Excel Dosyası Import Ediliyor : " & txtFilePath1Yts8.Text & " Kopyası : " & KopyaAdi & " Toplam Kayıt : " & ds.Tables(0).Rows.Count)
            Dim counter As Integer = 0
            ' Each row has its own Try, so a failing row is recorded and the loop continues with
            ' the next one.
            For Each dr As DataRow In ds.Tables(0).Rows
                Try
                    Application.DoEvents()
                    counter += 1
                    ' This is set on every iteration once the loop starts, including for rows that
                    ' later fail.
                    Imported = True
                    lblRecordsYts8.Text = "Kayıtlar Aktarılıyor : " & counter & "/" & ds.Tables(0).Rows.Count

                    ' Rows without a service file ID go to the error output. Exit Try skips to
                    ' after End Try, so the summary label at the end of the loop is still
                    ' refreshed.
                    If ChkNothing(dr("Servis Dosya ID"), "") = "" Then
                        WriteExcelRow(dr, "Zorunlu Alanlar Yok")
                        errorCount += 1
                        lnkErrorsyts8.Text = "Hatalı Kayıtlar : " & errorCount
                        lnkErrorsyts8.Visible = True
                        Exit Try
                    End If

                    Dim CustomerId As Integer
                    ' A positive result is used directly as the RecId to update; zero or less
                    ' sends the row down the insert path.
                    CustomerId = GetRecordId(Id, dr("Servis Dosya ID"))

                    If CustomerId > 0 Then
                        'UPDATE
                        dsAdress.Tables(0).DefaultView.RowFilter = "[Servis Dosya ID]='" & dr("Servis Dosya ID") & "'"
                        Dim Total As String = ""
                        If dsAdress.Tables(0).DefaultView.Count > 0 Then
                            ' Total comes from the first matching address row only. With no match
                            ' it stays an empty string and falls back to DBNull.Value through
                            ' ChkNothing.
                            Total = ChkNothing(dsAdress.Tables(0).DefaultView(0)("Bakiye Toplamı"), 0)
                        End If
                        ' One connection is opened and closed twice, first for the update and then
                        ' for the note. Using disposes it even when a command throws.
                        Using conn As New MySqlConnection($"server={_ayar.ServerIp};user=asistan;database=phonebook;port={_ayar.SqlServerPort};Connection Timeout=60;password=YOUR_DB_PASSWORD;")

                        ' An update refreshes only balance, enforcement office, case number,
                        ' status and close date; name, phones, city and notes from the first
                        ' import are left as they are.
                        Dim sqlupdate As String = "Update Customers set Total=@Total,IcraDairesi=@IcraDairesi,EsasNo=@EsasNo,FileStatus=@FileStatus,FileCloseDate=@FileCloseDate"
                        sqlupdate &= " Where RecId=@RecId "
                        Dim sqlcmd As New MySqlCommand(sqlupdate, conn)
                        sqlcmd.Parameters.AddWithValue("@Total", ChkNothing(Total, DBNull.Value))
                        ' A blank closing type means the file is still open ("Derdest"); any value
                        ' marks it "İnfaz".
                        sqlcmd.Parameters.AddWithValue("@FileStatus", IIf(ChkNothing(dr("Kapanış Tipi"), "") = "", "Derdest", "İnfaz"))
                        sqlcmd.Parameters.AddWithValue("@FileCloseDate", ConvertDate(dr("Kapanış Tarihi")))
                        ' Dots are stripped from the office name, e.g. "Ankara 3. İcra" is stored
                        ' as "Ankara 3 İcra".
                        sqlcmd.Parameters.AddWithValue("@IcraDairesi", ChkNothing(dr("İcra Dairesi"), "").ToString.Replace(".", ""))
                        sqlcmd.Parameters.AddWithValue("@EsasNo", ChkNothing(dr("İcra Dosya Nosu"), ""))
                        sqlcmd.Parameters.AddWithValue("@RecId", CustomerId)

                        conn.Open()
                        sqlcmd.ExecuteNonQuery()
                        conn.Close()
                        ' The note insert is a separate command with no transaction. If it fails,
                        ' the Customers update has already run, yet the row is counted as an error
                        ' and not as updated.
                        Dim sqlNote As String = "INSERT INTO CustomerNotes(CustomerId,Agent,AgentNumber,Note,NoteType) Values(@CustomerId,@Agent,@AgentNumber,@Note,@NoteType);"
                        Dim sqlcmdNote As New MySqlCommand(sqlNote, conn)
                        sqlcmdNote.Parameters.AddWithValue("@CustomerId", CustomerId)
                        sqlcmdNote.Parameters.AddWithValue("@Agent", AgentName)
                        sqlcmdNote.Parameters.AddWithValue("@AgentNumber", AgentNumber)
                        sqlcmdNote.Parameters.AddWithValue("@Note", "Güncelleme : Excel Toplu Güncelleme")
                        sqlcmdNote.Parameters.AddWithValue("@NoteType", 2)                                              'Sistem Notu
                        Serilog.Log.Information("btnOkYts8_Click log ekleniyor CustomerId : {CustomerId} Agent : {Agent} AgentNumber : {AgentNumber} Note : {Note} NoteType : {NoteType}", CustomerId, AgentName, AgentNumber, "Güncelleme : Excel Toplu Güncelleme", 2)

                        conn.Open()
                        sqlcmdNote.ExecuteNonQuery()
                        conn.Close()
                        Serilog.Log.Information("btnOkYts8_Click log eklendi CustomerId : {CustomerId} Agent : {Agent} AgentNumber : {AgentNumber} Note : {Note} NoteType : {NoteType}", CustomerId, AgentName, AgentNumber, "Güncelleme : Excel Toplu Güncelleme", 2)
                        End Using

                        ' Counted only after both commands succeed.
                        updatedCount += 1
                    Else
                        'INSERT

                        Using conn As New MySqlConnection($"server={_ayar.ServerIp};user=asistan;database=phonebook;port={_ayar.SqlServerPort};Connection Timeout=60;password=YOUR_DB_PASSWORD;")

                        ' MySqlCommand binds parameters by name, so the order they are added in
                        ' does not matter. Every placeholder, including @Total, @FileAccount and
                        ' all six phones, must still be added before ExecuteNonQuery, and the
                        ' branches below make sure of that.
                        Dim sqlinsert As String = "INSERT INTO Customers(FileNo,GroupId,Total,IcraDairesi,EsasNo,FileDate,FileStatus,FileCloseDate,TcNo,FileAccount,Name0,FileCompany,BirthDate,FatherName,MotherName,Phone0,Phone1,Phone2,Phone3,Phone4,Phone5,City,Note,Agent,TebligatDurumu,TebligatTarihi)" &
                            " Values(@FileNo,@GroupId,@Total,@IcraDairesi,@EsasNo,@FileDate,@FileStatus,@FileCloseDate,@TcNo,@FileAccount,@Name0,@FileCompany,@BirthDate,@FatherName,@MotherName,@Phone0,@Phone1,@Phone2,@Phone3,@Phone4,@Phone5,@City,@Note,@Agent,@TebligatDurumu,@TebligatTarihi)"
                        Dim sqlcmdinsert As New MySqlCommand(sqlinsert, conn)
                        sqlcmdinsert.Parameters.AddWithValue("@FileNo", ChkNothing(dr("Servis Dosya ID"), ""))
                        sqlcmdinsert.Parameters.AddWithValue("@GroupId", Id)
                        sqlcmdinsert.Parameters.AddWithValue("@IcraDairesi", ChkNothing(dr("İcra Dairesi"), "").ToString.Replace(".", ""))
                        sqlcmdinsert.Parameters.AddWithValue("@EsasNo", ChkNothing(dr("İcra Dosya Nosu"), ""))
                        sqlcmdinsert.Parameters.AddWithValue("@FileDate", ConvertDate(dr("Birime Atama Veya Devir Tarihi")))
                        sqlcmdinsert.Parameters.AddWithValue("@FileStatus", IIf(ChkNothing(dr("Kapanış Tipi"), "") = "", "Derdest", "İnfaz"))
                        sqlcmdinsert.Parameters.AddWithValue("@FileCloseDate", ConvertDate(dr("Kapanış Tarihi")))
                        sqlcmdinsert.Parameters.AddWithValue("@TcNo", ChkNothing(dr("TC Kimlik No"), DBNull.Value))
                        sqlcmdinsert.Parameters.AddWithValue("@Name0", CleanNameInput(ChkNothing(dr("Adı"), DBNull.Value) & " " & ChkNothing(dr("Soyadı"), DBNull.Value)))
                        ' An empty surname classifies the record as an organisation ("Kurum");
                        ' otherwise it is a person ("Kişi").
                        sqlcmdinsert.Parameters.AddWithValue("@FileCompany", IIf(ChkNothing(dr("Soyadı"), "") = "", "Kurum", "Kişi"))
                        sqlcmdinsert.Parameters.AddWithValue("@BirthDate", DBNull.Value)
                        sqlcmdinsert.Parameters.AddWithValue("@FatherName", DBNull.Value)
                        sqlcmdinsert.Parameters.AddWithValue("@MotherName", DBNull.Value)
                        sqlcmdinsert.Parameters.AddWithValue("@TebligatDurumu", ChkNothing(dr("Tebligat Durumu"), DBNull.Value))
                        sqlcmdinsert.Parameters.AddWithValue("@TebligatTarihi", ConvertDate(dr("Ödeme Emri Tebliğ Tarihi")))
                        dsAdress.Tables(0).DefaultView.RowFilter = "[Servis Dosya ID]='" & dr("Servis Dosya ID") & "'"
                        ' The descending sort on Adresi decides which address rows fill the phone
                        ' slots first and which row supplies Total and FileAccount.
                        dsAdress.Tables(0).DefaultView.Sort = "Adresi Desc"
                        Dim Notes As String = ""
                        Dim PhoneCount As Integer = 0
                        Dim counter2 As Integer = 0
                        If dsAdress.Tables(0).DefaultView.Count > 0 Then
                            For Each row As DataRowView In dsAdress.Tables(0).DefaultView
                                ' A row counts as a phone when its trimmed text is longer than 5
                                ' characters, its type contains "GSM" or "Telefon", the cleaned
                                ' value is numeric and the first character is a digit. AndAlso
                                ' binds looser than And, so Substring runs only after the length
                                ' check has passed. String.Contains stays case-sensitive despite
                                ' Option Compare Text.
                                If row("Adresi").ToString.Trim.Length > 5 And (row("Adres Tipi").ToString.Contains("GSM") Or row("Adres Tipi").ToString.Contains("Telefon")) And IsNumeric(CleanPhoneInput(row("adresi"))) AndAlso IsNumeric(row("Adresi").ToString.Trim.Substring(0, 1)) Then
                                    ' Slots run from Phone0 to Phone5. With eight qualifying rows,
                                    ' six fill the slots, and all eight are still listed in Notes.
                                    If PhoneCount <= 5 Then
                                        sqlcmdinsert.Parameters.AddWithValue("@Phone" & PhoneCount, CleanPhoneInput(ChkNothingString(row("Adresi"), "")))
                                        PhoneCount += 1
                                    End If
                                    Notes &= row("Adres Tipi") & " : " & row("adresi") & vbCrLf
                                End If
                                ' Total and FileAccount come only from the first row of the sorted
                                ' view, whether or not that row is a phone.
                                If counter2 = 0 Then
                                    sqlcmdinsert.Parameters.AddWithValue("@Total", ChkNothing(row("Bakiye Toplamı"), DBNull.Value))
                                    sqlcmdinsert.Parameters.AddWithValue("@FileAccount", ChkNothing(row("Müşteri Nosu"), DBNull.Value))
                                End If
                                counter2 += 1
                            Next
                        Else
                            sqlcmdinsert.Parameters.AddWithValue("@Total", DBNull.Value)
                            sqlcmdinsert.Parameters.AddWithValue("@FileAccount", DBNull.Value)
                        End If

                        ' Unfilled slots get empty strings. For example, two phones found leave
                        ' PhoneCount at 2, and this adds Phone2 through Phone5 as "".
                        While PhoneCount <= 5
                            sqlcmdinsert.Parameters.AddWithValue("@Phone" & PhoneCount, "")
                            PhoneCount += 1
                        End While
                        sqlcmdinsert.Parameters.AddWithValue("@City", ChkNothing(dr("İl"), DBNull.Value))
                        sqlcmdinsert.Parameters.AddWithValue("@Note", Notes)
                        ' New records are stored with Agent "0".
                        sqlcmdinsert.Parameters.AddWithValue("@Agent", "0")
                        conn.Open()
                        sqlcmdinsert.ExecuteNonQuery()
                        conn.Close()
                        End Using

                        addedCount += 1
                    End If
                Catch ex As Exception
                    ' The inner Try swallows failures while writing the error row, so logging a
                    ' bad row never stops the loop. errorCount rises only when WriteExcelRow
                    ' succeeds.
                    Try
                        WriteExcelRow(dr, ex.ToString)
                        errorCount += 1
                        lnkErrorsyts8.Text = "Hatalı Kayıtlar : " & errorCount
                        lnkErrorsyts8.Visible = True
                    Catch ex2 As Exception
                    End Try
                End Try

                ' Refreshed after every row, including skipped and failed ones.
                lblRecordsYtsInfo8.Text = "Eklenen Kayıt : " & addedCount & " Güncellenen Kayıt : " & updatedCount & " Silinen Kayıt : " & deletedCount & " Hatalı Kayıt : " & errorCount & " Toplam Kayıt : " & ds.Tables(0).Rows.Count
            Next
            publicitems.LogDb("Excel Import(YTS-Elvovex)", "Excel Dosyası Import Edildi Eklenen Kayıt : " & addedCount & " Güncellenen Kayıt : " & updatedCount & " Silinen Kayıt : " & deletedCount & " Hatalı Kayıt : " & errorCount & " Toplam Kayıt : " & ds.Tables(0).Rows.Count)

            btnOkYts8.Enabled = True
            btnCancel.Enabled = True
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Hata", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            btnOkYts8.Enabled = True
            btnCancel.Enabled = True
        End Try
    End Sub

    Private Sub lnkErrorsyts8_OpenLinkyts(sender As Object, e As DevExpress.XtraEditors.Controls.OpenLinkEventArgs) Handles lnkErrorsyts8.OpenLink
        ' Starts a process on a fixed workbook path under the application's data folder. Nothing
        ' here checks that the file exists before Start.
        Dim x As New Process With {
        .StartInfo = New ProcessStartInfo With {
            .FileName = Application.StartupPath & "\data\hatalı kayıtlar.xlsx"
        }
    }
        x.Start()
    End Sub

    Private Sub txtFilePath1Bravifen_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFilePath1Turkaset.ButtonClick
        ' The path box changes only when the dialog returns OK; cancelling keeps the previous
        ' path.
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtFilePath1Turkaset.Text = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub txtFilePath2Bravifen_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFilePath2Turkaset.ButtonClick
        ' Uses its own dialog, so picking this path leaves the other dialog's selection untouched;
        ' Cancel keeps the current text.
        If OpenFileDialog2.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtFilePath2Turkaset.Text = OpenFileDialog2.FileName
        End If
    End Sub

    ''' <summary>
    ''' Checks the Bravifen file for its required columns. Only the first missing column is reported,
    ''' and any exception returns False.
    ''' </summary>
    Private Function IsExcelFormatOkBravifen1(ByVal dt As DataTable) As Boolean
        ' isOk is never set to False, so True is returned only when MusteriNo, BorcStatu, AdSoyad,
        ' TCKimlikNo and VarYonAtamaTrh are all present.
        Dim isOk As Boolean = True

        ' Gerekli sütunları kontrol et
        Try
            If dt.Columns("MusteriNo") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'MusteriNo' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("BorcStatu") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'BorcStatu' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("AdSoyad") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'AdSoyad' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("TCKimlikNo") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'TCKimlikNo' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("VarYonAtamaTrh") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'VarYonAtamaTrh' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
        Catch ex As Exception
            MessageBox.Show("Excel kolonları kontrolü yapılırken bir hata oluştu. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

        Return isOk
    End Function

End Class
