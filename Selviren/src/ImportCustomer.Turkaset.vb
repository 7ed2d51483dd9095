' Imports customer records from a pair of Excel workbooks into the MySQL Customers table for a
' chosen group, and checks the column layout of two workbook formats. The OK click handler checks
' that both paths and a group are set, then reads both workbooks with ReadBigExcel and validates
' them with IsExcelFormatOkBravifen1 and IsExcelFormatOkBravifen2. It then copies the source files
' into the log folder and walks the first workbook row by row. Each row either updates the status
' of an existing customer found by GetRecordId and adds a note, or inserts a new customer whose
' phone numbers come from the matching rows of the second workbook. Failed rows go to an error
' workbook through WriteExcelHeader and WriteExcelRow, and Option Compare Text makes every string
' "=" comparison here case-insensitive.
Option Compare Text

Imports System.IO
Imports MySql.Data.MySqlClient

Partial Public Class ImportCustomer
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Form controls declared WithEvents, which is what allows a Handles clause to attach a handler
    ''' to their events.
    ''' </summary>
    Friend WithEvents lblRecordsBravifenInfo As Label
    Friend WithEvents ddlGroupBravifen As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblRecordsBravifen As Label
    Friend WithEvents lnkErrorsBravifen As DevExpress.XtraEditors.HyperLinkEdit
    Friend WithEvents btnOkBravifen As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtFilePath2RalmeriaBank As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtFilePath1RalmeriaBank As DevExpress.XtraEditors.ButtonEdit

    ''' <summary>
    ''' Checks that the phone workbook has the MusteriNo, TelefonNo and Telefontipi columns, which
    ''' the import needs to filter, read and sort phone rows. It stops at the first missing column
    ''' with a message. Any exception during the check, such as a Nothing table, also shows a
    ''' message and returns False.
    ''' </summary>
    Private Function IsExcelFormatOkBravifen2(dt As DataTable) As Boolean
        ' Daha kesin mantık
        Dim isValid As Boolean = True
        Try
            If dt.Columns("MusteriNo") Is Nothing Then
                MessageBox.Show("Telefon Dosya formatı geçersiz. 'MusteriNo' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("TelefonNo") Is Nothing Then
                MessageBox.Show("Telefon Dosya formatı geçersiz. 'TelefonNo' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If


            If dt.Columns("Telefontipi") Is Nothing Then
                MessageBox.Show("Telefon Dosya formatı geçersiz. 'Telefontipi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If


        Catch ex As Exception
            MessageBox.Show("Excel kolonları kontrolü yapılırken bir hata oluştu. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
        ' isValid is never changed, so reaching this point means all three columns exist.
        Return isValid
    End Function


    ''' <summary>
    ''' Runs the whole import on the UI thread in a fixed order: input checks, reading, format
    ''' validation, error-sheet header, optional backup, file copies, logging, then the per-row
    ''' loop.
    ''' </summary>
    Private Sub btnOkBravifen_Click(sender As Object, e As EventArgs) Handles btnOkTurkaset.Click
        If txtFilePath1Turkaset.Text = "" Then
            MessageBox.Show("Derdest Dosya Yolu Seçmelisiniz")
            Return
        End If

        If txtFilePath2Turkaset.Text = "" Then
            MessageBox.Show("Adres Dosya Yolu Seçmelisiniz")
            Return
        End If


        ' The selected item's value is later converted to the integer GroupId, which scopes both
        ' the existing-record lookup and new inserts.
        If ddlGroupTurkaset.SelectedItem.Value = "" Then
            MessageBox.Show("Kurum Seçmelisiniz")
            Return
        End If

        ' Both buttons stay disabled for the whole import. Every exit path below re-enables them,
        ' so any new early exit must do the same.
        Try
            btnOkTurkaset.Enabled = False
            btnCancel.Enabled = False
            Dim ds = ReadBigExcel(txtFilePath1Turkaset.Text, 1, "", "MusteriNo")
            Dim ds2 = ReadBigExcel(txtFilePath2Turkaset.Text, 1, "", "MusteriNo")

            ' An empty DataSet from either read ends the import without a message, leaving the
            ' buttons usable again.
            If ds.Tables.Count = 0 Or ds2.Tables.Count = 0 Then
                btnOkTurkaset.Enabled = True
                btnCancel.Enabled = True
                Exit Sub
            End If

            ' Implicit conversion; a non-numeric group value throws here and is reported by the
            ' outer Catch.
            Dim GroupId As Integer = ddlGroupTurkaset.SelectedItem.Value

            ' Each validator shows its own message box, so a False result only needs the buttons
            ' restored.
            If IsExcelFormatOkBravifen1(ds.Tables(0)) = False Then
                btnOkTurkaset.Enabled = True
                btnCancel.Enabled = True
                Exit Sub
            End If

            If IsExcelFormatOkBravifen2(ds2.Tables(0)) = False Then
                btnOkTurkaset.Enabled = True
                btnCancel.Enabled = True
                Exit Sub
            End If

            ' Hatalıları yaz
            WriteExcelHeader(ds.Tables(0))
            Dim config As Model.Dto.Config.UygulamaConfig
            ' Settings are read once per import. ServerIp and SqlServerPort build every connection
            ' string in the loop, and AutoExcelBackup decides the backup.
            config = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
            'Backup

            If config.AutoExcelBackup = "True" Then
                ' The backup runs before any row is written, and only when the setting text equals
                ' "True", compared case-insensitively.
                frmMain.BackupToExcel("Import")
            End If

            Dim KopyaPath As String
            Dim KopyaPath2 As String
            ' Copy names carry a timestamp to the second. File.Copy does not overwrite, so an
            ' existing target or a missing log folder throws into the outer Catch before any row
            ' is imported.
            KopyaPath = System.Windows.Forms.Application.StartupPath & "\log\Import" & Now.ToString("dd-MM-yyyy HH-mm-ss") & "-Kopya.xlsx"
            File.Copy(txtFilePath1Turkaset.Text, KopyaPath)

            KopyaPath2 = System.Windows.Forms.Application.StartupPath & "\log\Import Adres" & Now.ToString("dd-MM-yyyy HH-mm-ss") & "-Kopya.xlsx"
            File.Copy(txtFilePath2Turkaset.Text, KopyaPath2)

            '' log
            Dim Logger = New Logger()
            Logger.WriteLog("Excel Import(Bravifen)", "", "Excel Dosyası Import Edildi:" & txtFilePath1Turkaset.Text & " Kopyası : " & KopyaPath)
            Dim numAdded As Integer = 0
            Dim numDeleted As Integer = 0
            Dim numUpdated As Integer = 0
            Dim numWrong As Integer = 0

            ' Records the start of the import with the total row count of the first workbook.
            publicitems.LogDb("Excel Import(Bravifen)", "Excel Dosyası Import Ediliyor : " & txtFilePath1Turkaset.Text & " Kopyası : " & KopyaPath & " Toplam Kayıt : " & ds.Tables(0).Rows.Count)


            Dim i = 0

            ' Each row has its own Try, so a failing row is counted and logged while the loop goes
            ' on with the next one.
            For Each row As DataRow In ds.Tables(0).Rows



                Try

                    ' Lets the progress labels repaint and the form stay responsive. Re-entry
                    ' through the OK button is blocked because it is disabled.
                    System.Windows.Forms.Application.DoEvents()
                    i = i + 1
                    ' Set on every processed row, including rows that later fail.
                    Imported = True
                    lblRecordsTurkaset.Text = "Kayıtlar Aktarılıyor : " & i & "/" & ds.Tables(0).Rows.Count

                    ' A blank MusteriNo is logged as missing required fields and counted as wrong.
                    ' Exit Try jumps past End Try, so the summary label below still updates.
                    If publicitems.ChkNothing(row("MusteriNo"), "") = "" Then
                        WriteExcelRow(row, "Zorunlu Alanlar Yok")
                        numWrong = numWrong + 1
                        lnkErrorsTurkaset.Text = "Hatalı Kayıtlar : " & numWrong
                        lnkErrorsTurkaset.Visible = True
                        Exit Try
                        '' Zorunlu alanlar yok
                    End If


                    '' Dosya Kontrolu
                    Dim recId1 As Integer = publicitems.GetRecordId(GroupId, row("MusteriNo"))

                    ' A positive id means the customer number already exists in this group. For
                    ' example, 57 updates RecId 57 and adds a note, while 0 or less leads to an
                    ' insert.
                    If recId1 > 0 Then
                        '' mevcut kayıt güncellemesi
                        Dim MySQLConnecst3 As New MySqlConnection("server=" & config.ServerIp & ";user=asistan;database=phonebook;port=" & config.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;")
                        Dim MySQLCmd3 As MySqlCommand
                        Dim SqlQuery3 As String = "Update Customers set FileStatus=@FileStatus"

                        SqlQuery3 = SqlQuery3 & " Where RecId=@RecId "
                        MySQLCmd3 = New MySqlCommand(SqlQuery3, MySQLConnecst3)

                        ' Only FileStatus changes on existing records. BorcStatu "Çözülmüş" gives
                        ' "İnfaz", and any other value, including blank, gives "Derdest".
                        MySQLCmd3.Parameters.AddWithValue("@FileStatus", IIf(publicitems.ChkNothing(row("BorcStatu"), "") = "Çözülmüş", "İnfaz", "Derdest"))

                        MySQLCmd3.Parameters.AddWithValue("@RecId", recId1)
                        ' The connection is opened only around each command. Finally closes it
                        ' even when the command throws, and the exception then reaches the row's
                        ' Catch.
                        Try
                            MySQLConnecst3.Open()
                            MySQLCmd3.ExecuteNonQuery()
                        Finally
                            MySQLConnecst3.Close()
                        End Try
                        Dim SqlQuery4 As String
                        ' Adds a type 2 note to the updated customer, reusing the same connection
                        ' object after it was closed.
                        SqlQuery4 = "INSERT INTO CustomerNotes(CustomerId,Agent,AgentNumber,Note,NoteType) Values(@CustomerId,@Agent,@AgentNumber,@Note,@NoteType);"
                        Dim MySQLCmd4 As New MySqlCommand(SqlQuery4, MySQLConnecst3)
                        MySQLCmd4.Parameters.AddWithValue("@CustomerId", recId1)
                        MySQLCmd4.Parameters.AddWithValue("@Agent", publicitems.AgentName)
                        MySQLCmd4.Parameters.AddWithValue("@AgentNumber", publicitems.AgentNumber)
                        MySQLCmd4.Parameters.AddWithValue("@Note", "Güncelleme : Excel Toplu Güncelleme")
                        MySQLCmd4.Parameters.AddWithValue("@NoteType", 2)
                        ' The two log entries bracket the note insert, so a failure shows as a
                        ' "ekleniyor" entry with no matching "eklendi".
                        Serilog.Log.Information("btnOkBravifen_Click log ekleniyor CustomerId : {CustomerId} Agent : {Agent} AgentNumber : {AgentNumber} Note : {Note} NoteType : {NoteType}", recId1, publicitems.AgentName, publicitems.AgentNumber, "Güncelleme : Excel Toplu Güncelleme", 2)
                        Try
                            MySQLConnecst3.Open()
                            MySQLCmd4.ExecuteNonQuery()
                        Finally
                            MySQLConnecst3.Close()
                        End Try
                        Serilog.Log.Information("btnOkBravifen_Click log eklendi CustomerId : {CustomerId} Agent : {Agent} AgentNumber : {AgentNumber} Note : {Note} NoteType : {NoteType}", recId1, publicitems.AgentName, publicitems.AgentNumber, "Güncelleme : Excel Toplu Güncelleme", 2)


                        ' Counted only after both statements succeed. If the note insert fails,
                        ' the status update is already saved but the row is counted as wrong.
                        numUpdated = numUpdated + 1


                    Else

                        '' yeni kayıt ekleme

                        Dim MySQLConnecst2 As New MySqlConnection("server=" & config.ServerIp & ";user=asistan;database=phonebook;port=" & config.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;")
                        Dim MySQLCmd2 As MySqlCommand
                        Dim SqlQuery2 As String
                        ' Every placeholder in this statement must get a parameter before
                        ' execution, including all six phone slots filled below.
                        SqlQuery2 = "INSERT INTO Customers(FileNo,GroupId,Total,IcraDairesi,EsasNo,FileDate,FileType,FileStatus,FileCloseDate,TcNo,FileAccount,Name0,FileCompany,BirthDate,FatherName,MotherName,Phone0,Phone1,Phone2,Phone3,Phone4,Phone5,City,Note,Agent,TebligatDurumu,TebligatTarihi) Values(@FileNo,@GroupId,@Total,@IcraDairesi,@EsasNo,@FileDate,@FileType,@FileStatus,@FileCloseDate,@TcNo,@FileAccount,@Name0,@FileCompany,@BirthDate,@FatherName,@MotherName,@Phone0,@Phone1,@Phone2,@Phone3,@Phone4,@Phone5,@City,@Note,@Agent,@TebligatDurumu,@TebligatTarihi)"

                        MySQLCmd2 = New MySqlCommand(SqlQuery2, MySQLConnecst2)


                        MySQLCmd2.Parameters.AddWithValue("@FileNo", publicitems.ChkNothing(row("MusteriNo"), ""))
                        MySQLCmd2.Parameters.AddWithValue("@GroupId", GroupId)
                        MySQLCmd2.Parameters.AddWithValue("@Total", DBNull.Value)
                        MySQLCmd2.Parameters.AddWithValue("@IcraDairesi", "")
                        MySQLCmd2.Parameters.AddWithValue("@EsasNo", "")
                        ' FileDate comes from VarYonAtamaTrh through ConvertDate. Missing text
                        ' fields become DBNull rather than empty strings.
                        MySQLCmd2.Parameters.AddWithValue("@FileDate", publicitems.ConvertDate(row("VarYonAtamaTrh")))
                        MySQLCmd2.Parameters.AddWithValue("@FileType", publicitems.ChkNothing(row("SorumlulukStatusu"), DBNull.Value))
                        MySQLCmd2.Parameters.AddWithValue("@FileStatus", IIf(publicitems.ChkNothing(row("BorcStatu"), "") = "Çözülmüş", "İnfaz", "Derdest"))


                        MySQLCmd2.Parameters.AddWithValue("@FileCloseDate", DBNull.Value)
                        MySQLCmd2.Parameters.AddWithValue("@TcNo", publicitems.ChkNothing(row("TCKimlikNo"), DBNull.Value))
                        MySQLCmd2.Parameters.AddWithValue("@FileAccount", publicitems.ChkNothing(row("MusteriNo"), DBNull.Value))
                        MySQLCmd2.Parameters.AddWithValue("@Name0", publicitems.CleanNameInput(publicitems.ChkNothing(row("AdSoyad"), DBNull.Value)))
                        ' Rows without a TCKimlikNo are stored as "Kurum", and rows with one as
                        ' "Kişi".
                        MySQLCmd2.Parameters.AddWithValue("@FileCompany", IIf(publicitems.ChkNothing(row("TCKimlikNo"), "") = "", "Kurum", "Kişi"))
                        MySQLCmd2.Parameters.AddWithValue("@BirthDate", DBNull.Value)
                        MySQLCmd2.Parameters.AddWithValue("@FatherName", DBNull.Value)
                        MySQLCmd2.Parameters.AddWithValue("@MotherName", DBNull.Value)

                        MySQLCmd2.Parameters.AddWithValue("@TebligatDurumu", DBNull.Value)
                        MySQLCmd2.Parameters.AddWithValue("@TebligatTarihi", DBNull.Value)

                        ' Narrows the phone table's view to the current customer. Single quotes
                        ' are doubled for the filter literal, so O'Neil becomes 'O''Neil'. The
                        ' filter is replaced on every inserted row, and the ascending Telefontipi
                        ' sort decides which numbers fill Phone0 first.
                        ds2.Tables(0).DefaultView.RowFilter = "[MusteriNo]='" & row("MusteriNo").ToString().Replace("'", "''") & "'"
                        ds2.Tables(0).DefaultView.Sort = "Telefontipi Asc"
                        '' telefon bilgileri
                        Dim Note As String = ""
                        Dim x As Integer = 0
                        For Each row2 As DataRowView In ds2.Tables(0).DefaultView
                            ' A phone is accepted when its trimmed text is longer than 5
                            ' characters and starts with a digit. "05321234567" passes, "12345"
                            ' fails on length, and "+90532…" fails on its first character.
                            If row2("TelefonNo").ToString().Trim().Length > 5 AndAlso IsNumeric(row2("TelefonNo").ToString().Trim().Substring(0, 1)) = True Then
                                ' Only the first six accepted numbers go into Phone0 to Phone5.
                                ' Every accepted number, including later ones, is added to Note as
                                ' a "number : type" line.
                                If x <= 5 Then
                                    MySQLCmd2.Parameters.AddWithValue("@Phone" & x, publicitems.CleanPhoneInput(publicitems.ChkNothingString(row2("TelefonNo"), "")))
                                    x = x + 1
                                End If
                                Note = Note & row2("TelefonNo") & " : " & row2("Telefontipi") & ControlChars.NewLine
                            End If
                        Next

                        ' Fills the unused phone slots with empty strings. With x = 2, Phone2 to
                        ' Phone5 are blank; with x = 6 the loop does not run.
                        For y As Integer = x To 5
                            MySQLCmd2.Parameters.AddWithValue("@Phone" & y, "")
                        Next


                        MySQLCmd2.Parameters.AddWithValue("@City", DBNull.Value)
                        MySQLCmd2.Parameters.AddWithValue("@Note", Note)
                        ' New records are stored with Agent "0".
                        MySQLCmd2.Parameters.AddWithValue("@Agent", "0")

                        Try
                            MySQLConnecst2.Open()

                            MySQLCmd2.ExecuteNonQuery()
                        Finally
                            MySQLConnecst2.Close()
                        End Try

                        numAdded = numAdded + 1

                    End If

                Catch ex As Exception
                    ' The row's exception text goes to the error workbook. The inner Try swallows
                    ' a failure to write it, so the loop continues either way.
                    Try
                        WriteExcelRow(row, ex.ToString)
                        numWrong = numWrong + 1
                        lnkErrorsTurkaset.Text = "Hatalı Kayıtlar : " & numWrong
                        lnkErrorsTurkaset.Visible = True
                    Catch

                    End Try

                End Try
                ' Refreshed after every row, whether it succeeded, failed or was skipped.
                lblRecordsTurkasetInfo.Text = "Eklenen Kayıt : " & numAdded & " Güncellenen Kayıt : " & numUpdated & " Silinen Kayıt : " & numDeleted & " Hatalı Kayıt : " & numWrong & " Toplam Kayıt : " & ds.Tables(0).Rows.Count
            Next

            ' Final summary in the database log, using the same counters as the on-screen label.
            publicitems.LogDb("Excel Import(Bravifen)", "Excel Dosyası Import Edildi Eklenen Kayıt : " & numAdded & " Güncellenen Kayıt : " & numUpdated & " Silinen Kayıt : " & numDeleted & " Hatalı Kayıt : " & numWrong & " Toplam Kayıt : " & ds.Tables(0).Rows.Count)


            btnOkTurkaset.Enabled = True
            btnCancel.Enabled = True
        Catch ex As Exception
            ' Catches failures outside the per-row handling, such as reading, validating, copying,
            ' backup or logging, and shows the full exception. Rows already written stay in the
            ' database.
            MessageBox.Show(ex.ToString, "Hata", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            btnOkTurkaset.Enabled = True
            btnCancel.Enabled = True
        End Try


    End Sub

    ''' <summary>
    ''' The link is shown only after the import counts a wrong row. Clicking it starts a process on
    ''' the fixed error workbook path under the application folder.
    ''' </summary>
    Private Sub lnkErrorsBravifen_OpenLink(sender As Object, e As DevExpress.XtraEditors.Controls.OpenLinkEventArgs) Handles lnkErrorsTurkaset.OpenLink
        Dim proc As New Process
        proc.StartInfo.FileName = System.Windows.Forms.Application.StartupPath & "\data\hatalı kayıtlar.xlsx"
        proc.Start()
    End Sub

    ''' <summary>
    ''' Fills the first path box from the file dialog; cancelling leaves the current text unchanged.
    ''' </summary>
    Private Sub txtFilePath1RalmeriaBank_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFilePath1OdeaBank.ButtonClick
        '' Ralmeria bank excel dosyasını seç
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            txtFilePath1OdeaBank.Text = OpenFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' Same as the first path box, but uses the second dialog and fills the second path box.
    ''' </summary>
    Private Sub txtFilePath2RalmeriaBank_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFilePath2OdeaBank.ButtonClick
        '' Ralmeria bank excel dosyasını seç
        If OpenFileDialog2.ShowDialog() = DialogResult.OK Then
            txtFilePath2OdeaBank.Text = OpenFileDialog2.FileName
        End If
    End Sub
    ''' <summary>
    ''' Checks that the bank workbook has each required column, stopping with a message at the first
    ''' one missing. Any exception during the check also returns False.
    ''' </summary>
    Private Function IsExcelFormatOkRalmeriaBank1(dt As DataTable) As Boolean
        '' Daha kesin mantık
        Dim isValid As Boolean = True
        Try
            If dt.Columns("ENTRY ID") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'ENTRY ID' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("TOPLAM MEVCUT FARK") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'TOPLAM MEVCUT FARK' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If


            If dt.Columns("KAPAMA TIPI") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'KAPAMA TIPI' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("KAPAMA TARIHI") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'KAPAMA TARIHI' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("ICRA DAIRESI KODU") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'ICRA DAIRESI KODU' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("DOSYA NO") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'DOSYA NO' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("TAKIM ATAMA TARIHI") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'TAKIM ATAMA TARIHI' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("URUN KODU") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'URUN KODU' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("MUSTERI NO") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'MUSTERI NO' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("MUSTERI ADI SOYADI") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'MUSTERI ADI SOYADI' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If


            If dt.Columns("MUSTERI NO") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'MUSTERI NO' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("MUSTERI NO") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'MUSTERI NO' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If


        Catch ex As Exception
            MessageBox.Show("Excel kolonları kontrolü yapılırken bir hata oluştu. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
        ' isValid is never changed, so True here means every checked column exists.
        Return isValid
    End Function

End Class
