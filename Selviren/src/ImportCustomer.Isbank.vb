' Imports a pair of Excel workbooks into the Customers table for the group chosen in a drop-down:
' one sheet lists cases and the other lists parties and addresses. The import button validates its
' inputs, reads both sheets, checks their layout, then makes backups and log copies before it
' loops over the case rows. For each row it either updates the customer found by GetRecordId or
' inserts a new one, taking extra fields from the address rows that share its "Takip ID". Rejected
' rows go to an error workbook through WriteExcelRow, and the error link opens that workbook.
' Option Compare Text makes the string comparisons here, such as the column-name and "True"
' checks, ignore case.
Option Compare Text

Imports System.IO
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports Model
Imports MySql.Data.MySqlClient
Imports Servis

Partial Public Class ImportCustomer
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Runs the whole import on the UI thread. The buttons are disabled once the checks pass, and
    ''' every later exit re-enables them: the empty-table exit, the normal end, a failed format
    ''' check and the outer Catch.
    ''' </summary>
    Private Sub btnOkYts3_Click(sender As Object, e As EventArgs) Handles btnOkYts3.Click
        If txtFilePath1Yts3.Text = "" Then
            System.Windows.Forms.MessageBox.Show("Derdest Dosya Yolu Seçmelisiniz")
            Exit Sub
        End If

        If txtFilePath2Yts3.Text = "" Then
            System.Windows.Forms.MessageBox.Show("Adres Dosya Yolu Seçmelisiniz")
            Exit Sub
        End If

        ' The group's value is used later both as the GroupId of new rows and as half of the
        ' lookup key for existing ones.
        If ddlGroupYts3.SelectedItem.Value = "" Then
            System.Windows.Forms.MessageBox.Show("Kurum Seçmelisiniz")
            Exit Sub
        End If
        Try
            btnOkYts3.Enabled = False
            btnCancel.Enabled = False
            ' Only the first table of each DataSet is used from here on.
            Dim ds As DataSet = ReadBigExcel(txtFilePath1Yts3.Text, 1, "", "")
            Dim ds2 As DataSet = ReadBigExcel(txtFilePath2Yts3.Text, 1, "", "")
            ' The rename runs before IsExcelFormatOk3Yts1, so the format check and the later code
            ' see "il_kodu" instead of "İl". Because of Option Compare Text, "İL" or "il" would
            ' also match.
            For Each column As DataColumn In ds.Tables(0).Columns
                If column.ColumnName = "İl" Then
                    column.ColumnName = "il_kodu"
                End If
            Next
            ' Or does not short-circuit, so both counts are evaluated. If either workbook produced
            ' no table, the method stops without a message.
            If ds.Tables.Count = 0 Or ds2.Tables.Count = 0 Then
                btnOkYts3.Enabled = True
                btnCancel.Enabled = True
                Exit Sub
            Else
                Dim groupId As Integer = ddlGroupYts3.SelectedItem.Value
                ' Both layouts must pass. If either check fails, nothing is imported and no
                ' message is shown; the buttons are re-enabled after the If block.
                If IsExcelFormatOk3Yts1(ds.Tables(0)) = True Then
                    If IsExcelFormatOk3Yts2(ds2.Tables(0)) = True Then
                        ' Called once before the loop, ahead of any WriteExcelRow call for a
                        ' rejected row.
                        WriteExcelHeader(ds.Tables(0))
                        Dim appSettings As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                        ' The setting is a string compared as text, so "true" matches as well as
                        ' "True".
                        If appSettings.AutoExcelBackup = "True" Then
                            frmMain.BackupToExcel("Import")
                        End If
                        ' Copy names use the time to the second, for example "Import05-03-2024
                        ' 14-07-09-Kopya.xlsx". File.Copy without overwrite throws if that name
                        ' already exists or the log folder is missing, and the outer Catch then
                        ' reports it before any row is processed.
                        Dim kopyaIsmi As String = Application.StartupPath & "\log\Import" & Now.ToString("dd-MM-yyyy HH-mm-ss") & "-Kopya.xlsx"
                        System.IO.File.Copy(txtFilePath1Yts3.Text, kopyaIsmi)
                        Dim kopyaIsmiAdres As String = Application.StartupPath & "\log\Import Adres" & Now.ToString("dd-MM-yyyy HH-mm-ss") & "-Kopya.xlsx"
                        System.IO.File.Copy(txtFilePath2Yts3.Text, kopyaIsmiAdres)
                        Dim Log As New Logger
                        Log.WriteLog("Excel Import(izci-İşbank)", "", "Excel Dosyası Import Edildi:" + txtFilePath1Yts3.Text + " Kopyası : " + kopyaIsmi)
                        ' These counters feed the status label after each row and the summary log
                        ' after the loop.
                        Dim eklenen As Integer = 0
                        Dim guncellenen As Integer = 0
                        Dim silinen As Integer = 0
                        Dim hatalı As Integer = 0
                        publicitems.LogDb("Excel Import(izci-İşbank)", "Excel Dosyası Import Ediliyor : " + txtFilePath1Yts3.Text + " Kopyası : " + kopyaIsmi + " Toplam Kayıt : " & ds.Tables(0).Rows.Count)

                        Dim aktarilan As Integer = 0
                        ' Each row has its own Try, so one bad row is recorded and the loop moves
                        ' on to the next. DoEvents lets the progress labels repaint during the
                        ' long loop.
                        For Each row As DataRow In ds.Tables(0).Rows
                            Try
                                Application.DoEvents()
                                aktarilan += 1
                                ' Set on each row that is reached, so it stays False only when the
                                ' sheet has no rows.
                                Imported = True
                                lblRecordsYts3.Text = "Kayıtlar Aktarılıyor : " & aktarilan & "/" & ds.Tables(0).Rows.Count

                                ' "Takip ID" links the row to the address sheet, and "Grup ID" is
                                ' the lookup key and the FileNo. A row missing either one is
                                ' written to the error workbook and skipped: GoTo devam jumps past
                                ' the Try straight to the status update.
                                If ChkNothing(row("Takip ID"), "") = "" Then
                                    WriteExcelRow(row, "Zorunlu Alanlar Yok")
                                    hatalı += 1
                                    lnkErrorsyts3.Text = "Hatalı Kayıtlar : " & hatalı
                                    lnkErrorsyts3.Visible = True
                                    GoTo devam
                                End If
                                If ChkNothing(row("Grup ID"), "") = "" Then
                                    WriteExcelRow(row, "Zorunlu Alanlar Yok")
                                    hatalı += 1
                                    lnkErrorsyts3.Text = "Hatalı Kayıtlar : " & hatalı
                                    lnkErrorsyts3.Visible = True
                                    GoTo devam
                                End If

                                ' A result above zero means the customer already exists in this
                                ' group, so it is updated. Zero or less takes the insert branch.
                                Dim recid = GetRecordId(groupId, row("Grup ID"))
                                If recid > 0 Then
                                    Console.WriteLine("update")
                                    ' Each row opens its own connection and closes it again around
                                    ' every command.
                                    Dim Con As New MySqlConnection("server=" & appSettings.ServerIp & ";user=asistan;database=phonebook;port=" & appSettings.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;")
                                    ' Only these five columns are changed on an existing customer,
                                    ' and names, phones and addresses are left as they are.
                                    Dim Sorgu As String = "Update Customers set Total=@Total,FileStatus=@FileStatus,IcraDairesi=@IcraDairesi,EsasNo=@EsasNo,FileCloseDate=@FileCloseDate"
                                    Sorgu += " Where RecId=@RecId "
                                    Dim Command As New MySqlCommand(Sorgu, Con)
                                    Command.Parameters.AddWithValue("@FileStatus", ChkNothing(row("Durumu"), ""))
                                    Command.Parameters.AddWithValue("@FileCloseDate", ConvertDate(row("Takip Kapanış Tarihi")))
                                    Command.Parameters.AddWithValue("@IcraDairesi", ChkNothing(row("İcra Dairesi"), "").toString.Replace(".", ""))
                                    ' The year and the number are joined with a slash, so "2021"
                                    ' and "1234" give "2021/1234". If both are empty, the value is
                                    ' "/".
                                    Command.Parameters.AddWithValue("@EsasNo", ChkNothing(row("İcra Dosya Yılı"), "") & "/" & ChkNothing(row("İcra Dosya No"), ""))
                                    Command.Parameters.AddWithValue("@RecId", recid)
                                    ' Single quotes are doubled so the filter literal stays valid:
                                    ' a Takip ID of O'1 becomes 'O''1'. Sorting by address
                                    ' descending decides which matching address row comes first.
                                    ds2.Tables(0).DefaultView.RowFilter = "[Takip ID]='" & row("Takip ID").ToString().Replace("'", "''") & "'"
                                    ds2.Tables(0).DefaultView.Sort = "Adresi Desc"
                                    For Each adresrow As DataRowView In ds2.Tables(0).DefaultView
                                        ' Only the first matching address row sets @Total. Later
                                        ' rows find the parameter already present and are ignored.
                                        If Not Command.Parameters.Contains("@Total") Then

                                            ' A comma decimal becomes a dot, so "1234,56" becomes
                                            ' "1234.56". cost is a String, so the {0:C2} format
                                            ' passes that text through as it is.
                                            Dim cost As String = ChkNothing(adresrow("Güncel Takip Tutarı").ToString().Replace(",", "."), "0")
                                            cost = String.Format("{0:C2}", cost)
                                            If Not Command.Parameters.Contains("@Total") Then
                                                Command.Parameters.AddWithValue("@Total", cost)
                                            End If

                                        End If
                                    Next
                                    ' These placeholders are added only when the address loop did
                                    ' not set the parameter. @Total ends up as "" when no address
                                    ' row matched.
                                    If Not Command.Parameters.Contains("@TcNo") Then
                                        Command.Parameters.AddWithValue("@TcNo", "")
                                    End If
                                    If Not Command.Parameters.Contains("@FatherName") Then
                                        Command.Parameters.AddWithValue("@FatherName", "")

                                    End If
                                    If Not Command.Parameters.Contains("@MotherName") Then
                                        Command.Parameters.AddWithValue("@MotherName", "")

                                    End If
                                    If Not Command.Parameters.Contains("@City") Then
                                        Command.Parameters.AddWithValue("@City", "")

                                    End If
                                    If Not Command.Parameters.Contains("@Total") Then
                                        Command.Parameters.AddWithValue("@Total", "")
                                    End If
                                    If Not Command.Parameters.Contains("@Note") Then
                                        Command.Parameters.AddWithValue("@Note", "")
                                    End If
                                    If Not Command.Parameters.Contains("@FileCompany") Then
                                        Command.Parameters.AddWithValue("@FileCompany", "")
                                    End If

                                    ' Finally closes the connection even if the command throws,
                                    ' and the exception then reaches the per-row Catch.
                                    Con.Open()
                                    Try
                                        Command.ExecuteNonQuery()
                                    Finally
                                        Con.Close()
                                    End Try

                                    'Not ekleniyor
                                    Dim cmdTextNote As String = "INSERT INTO CustomerNotes(CustomerId,Agent,AgentNumber,Note,NoteType) Values(@CustomerId,@Agent,@AgentNumber,@Note,@NoteType);"
                                    ' Reuses the connection that was just closed and opens it
                                    ' again. The note records the bulk update against the customer
                                    ' with NoteType 2 and the current agent.
                                    Dim cmdNote As New MySqlCommand(cmdTextNote, Con)
                                    cmdNote.Parameters.AddWithValue("@CustomerId", recid)
                                    cmdNote.Parameters.AddWithValue("@Agent", AgentName)
                                    cmdNote.Parameters.AddWithValue("@AgentNumber", AgentNumber)
                                    cmdNote.Parameters.AddWithValue("@Note", "Güncelleme : Excel Toplu Güncelleme")
                                    cmdNote.Parameters.AddWithValue("@NoteType", 2)
                                    Serilog.Log.Information("btnOkYts3_Click not ekleniyor CustomerId : {CustomerId} Agent : {Agent} AgentNumber : {AgentNumber} Note : {Note} NoteType : {NoteType}", recid, AgentName, AgentNumber, "Güncelleme : Excel Toplu Güncelleme", 2)
                                    Con.Open()
                                    Try
                                        cmdNote.ExecuteNonQuery()
                                    Finally
                                        Con.Close()
                                    End Try
                                    Serilog.Log.Information("btnOkYts3_Click not eklendi CustomerId : {CustomerId} Agent : {Agent} AgentNumber : {AgentNumber} Note : {Note} NoteType : {NoteType}", recid, AgentName, AgentNumber, "Güncelleme : Excel Toplu Güncelleme", 2)

                                    ' Counted only after both the update and the note succeed. The
                                    ' two commands are not in one transaction, so if the note
                                    ' fails, the update stays saved and the row is counted as an
                                    ' error.
                                    guncellenen += 1
                                Else
                                    Console.WriteLine("insert")
                                    Dim Con As New MySqlConnection("server=" & appSettings.ServerIp & ";user=asistan;database=phonebook;port=" & appSettings.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;")
                                    Dim Sorgu As String = "INSERT INTO Customers(FileNo,GroupId,Total,IcraDairesi,EsasNo,FileDate,FileType,FileStatus,FileCloseDate,TcNo,FileAccount,Name0,FileCompany,BirthDate,FatherName,MotherName,Phone0,Phone1,Phone2,Phone3,Phone4,Phone5,City,Note,Agent,TebligatDurumu,TebligatTarihi)"
                                    Sorgu += " Values(@FileNo,@GroupId,@Total,@IcraDairesi,@EsasNo,@FileDate,@FileType,@FileStatus,@FileCloseDate,@TcNo,@FileAccount,@Name0,@FileCompany,@BirthDate,@FatherName,@MotherName,@Phone0,@Phone1,@Phone2,@Phone3,@Phone4,@Phone5,@City,@Note,@Agent,@TebligatDurumu,@TebligatTarihi)"
                                    Dim Command As New MySqlCommand(Sorgu, Con)
                                    ' FileNo stores the same "Grup ID" that GetRecordId looks up,
                                    ' so importing the same row again takes the update branch.
                                    Command.Parameters.AddWithValue("@FileNo", ChkNothing(row("Grup ID"), ""))
                                    Command.Parameters.AddWithValue("@GroupId", groupId)
                                    Command.Parameters.AddWithValue("@FileStatus", ChkNothing(row("Durumu"), ""))
                                    Command.Parameters.AddWithValue("@EsasNo", ChkNothing(row("İcra Dosya Yılı"), "") & "/" & ChkNothing(row("İcra Dosya No"), ""))
                                    Command.Parameters.AddWithValue("@IcraDairesi", ChkNothing(row("İcra Dairesi"), "").toString.Replace(".", ""))
                                    Command.Parameters.AddWithValue("@FileDate", ConvertDate(row("Birime Atama veya Devir Tarihi")))
                                    Command.Parameters.AddWithValue("@FileType", ChkNothing(row("Kredi Türü"), "").toString)
                                    Command.Parameters.AddWithValue("@FileCompany", "")
                                    ' Missing values here are stored as NULL rather than as empty
                                    ' strings.
                                    Command.Parameters.AddWithValue("@FileAccount", ChkNothing(row("Borçlu Müşteri Numarası"), DBNull.Value))
                                    Command.Parameters.AddWithValue("@Name0", CleanNameInput(ChkNothing(row("Borçlu Ad/Soyad - Unvan"), DBNull.Value)))
                                    Command.Parameters.AddWithValue("@BirthDate", DBNull.Value)
                                    Command.Parameters.AddWithValue("@FileCloseDate", ConvertDate(row("Takip Kapanış Tarihi")))
                                    Command.Parameters.AddWithValue("@TebligatTarihi", DBNull.Value)
                                    Command.Parameters.AddWithValue("@TebligatDurumu", DBNull.Value)

                                    ' The same filter and order as the update branch. The first
                                    ' sorted address row fills each field, and the Contains checks
                                    ' keep that first value.
                                    ds2.Tables(0).DefaultView.RowFilter = "[Takip ID]='" & row("Takip ID").ToString().Replace("'", "''") & "'"
                                    ds2.Tables(0).DefaultView.Sort = "Adresi Desc"
                                    For Each adresrow As DataRowView In ds2.Tables(0).DefaultView
                                        If Not Command.Parameters.Contains("@TcNo") Then
                                            Command.Parameters.AddWithValue("@TcNo", ChkNothing(adresrow("TCKN/VKN/YKN"), DBNull.Value))

                                        End If
                                        If Not Command.Parameters.Contains("@FatherName") Then
                                            Command.Parameters.AddWithValue("@FatherName", ChkNothing(adresrow("Baba Adı"), DBNull.Value))

                                        End If
                                        If Not Command.Parameters.Contains("@MotherName") Then
                                            Command.Parameters.AddWithValue("@MotherName", ChkNothing(adresrow("Ana Adı"), DBNull.Value))

                                        End If
                                        If Not Command.Parameters.Contains("@City") Then
                                            Command.Parameters.AddWithValue("@City", ChkNothing(adresrow("İli"), ""))

                                        End If
                                        ' The default is applied after the comma replace, so it
                                        ' stays "0,0" exactly as written.
                                        Dim cost As String = ChkNothing(adresrow("Güncel Takip Tutarı").ToString().Replace(",", "."), "0,0")
                                        cost = String.Format("{0:C2}", cost)
                                        If Not Command.Parameters.Contains("@Total") Then
                                            Command.Parameters.AddWithValue("@Total", cost)
                                        End If
                                        If Not Command.Parameters.Contains("@Note") Then
                                            Command.Parameters.AddWithValue("@Note", ChkNothing(adresrow("Adresi"), DBNull.Value))
                                        End If
                                        If Not Command.Parameters.Contains("@FileCompany") Then
                                            Command.Parameters.AddWithValue("@FileCompany", ChkNothing(adresrow("Taraf Tipi"), DBNull.Value))

                                        End If
                                    Next
                                    ' Phone0 to Phone5 are always empty strings, because neither
                                    ' sheet supplies phone numbers.
                                    For sayi As Integer = 0 To 5
                                        Command.Parameters.AddWithValue("@Phone" & sayi, "")
                                    Next
                                    ' If no address row matched, these fields fall back to empty
                                    ' strings instead of NULL.
                                    If Not Command.Parameters.Contains("@TcNo") Then
                                        Command.Parameters.AddWithValue("@TcNo", "")
                                    End If
                                    If Not Command.Parameters.Contains("@FatherName") Then
                                        Command.Parameters.AddWithValue("@FatherName", "")

                                    End If
                                    If Not Command.Parameters.Contains("@MotherName") Then
                                        Command.Parameters.AddWithValue("@MotherName", "")

                                    End If
                                    If Not Command.Parameters.Contains("@City") Then
                                        Command.Parameters.AddWithValue("@City", "")

                                    End If
                                    If Not Command.Parameters.Contains("@Total") Then
                                        Command.Parameters.AddWithValue("@Total", "")
                                    End If
                                    If Not Command.Parameters.Contains("@Note") Then
                                        Command.Parameters.AddWithValue("@Note", "")
                                    End If
                                    If Not Command.Parameters.Contains("@FileCompany") Then
                                        Command.Parameters.AddWithValue("@FileCompany", "")
                                    End If
                                    ' Every imported customer starts with Agent "0".
                                    Command.Parameters.AddWithValue("@Agent", "0")
                                    Con.Open()
                                    Try
                                        Command.ExecuteNonQuery()
                                    Finally
                                        Con.Close()
                                    End Try


                                    eklenen += 1

                                End If
                            Catch ex As Exception
                                ' Writes the full exception text next to the failed row. The inner
                                ' Try swallows a failure of that write, so the loop still
                                ' continues.
                                Try
                                    WriteExcelRow(row, ex.tostring)
                                    hatalı += 1
                                    lnkErrorsyts3.Text = "Hatalı Kayıtlar : " & hatalı
                                    lnkErrorsyts3.Visible = True
                                Catch ex2 As Exception

                                End Try

                            End Try
' Skipped rows jump here, so the status line is refreshed after every row, whether it was
' imported, rejected or failed.
devam:


                            lblRecordsYtsInfo3.Text = "Eklenen Kayıt : " & eklenen & " Güncellenen Kayıt : " & guncellenen & " Silinen Kayıt : " & silinen & " Hatalı Kayıt : " & hatalı & " Toplam Kayıt : " & ds.Tables(0).Rows.Count
                        Next

                        ' The summary is logged once, after the last row.
                        publicitems.LogDb("Excel Import(YTS-İşbank)", "Excel Dosyası Import Edildi Eklenen Kayıt : " & eklenen & " Güncellenen Kayıt : " & guncellenen & " Silinen Kayıt : " & silinen & " Hatalı Kayıt : " & hatalı & " Toplam Kayıt : " & ds.Tables(0).Rows.Count)

                        btnOkYts3.Enabled = True
                        btnCancel.Enabled = True

                    Else
                        'EXCEL FORMAT HATALI

                    End If
                End If

            End If
            ' Reached after a normal run and also when a format check fails.
            btnOkYts3.Enabled = True
            btnCancel.Enabled = True

        Catch ex As Exception
            ' Rows saved before the exception stay in the database; only the remaining rows are
            ' skipped.
            System.Windows.Forms.MessageBox.Show(ex.ToString, "Hata", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            btnOkYts3.Enabled = True
            btnCancel.Enabled = True
        End Try
    End Sub
    ''' <summary>
    ''' Opens the error workbook that WriteExcelRow fills. Starting a .xlsx path hands it to the
    ''' program associated with that extension.
    ''' </summary>
    Private Sub lnkErrorsyts3_OpenLinkyts(sender As Object, e As OpenLinkEventArgs) Handles lnkErrorsyts3.OpenLink
        Dim _Process As New Process()

        ' Define the name of the file.
        _Process.StartInfo.FileName = Application.StartupPath & "\data\hatalı kayıtlar.xlsx"

        ' Start the process.
        _Process.Start()
    End Sub



    ''' <summary>
    ''' Cancelling the dialog leaves the path box unchanged.
    ''' </summary>
    Private Sub txtFilePath1Yts4_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtFilePath1Yts4.ButtonClick
        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            txtFilePath1Yts4.Text = OpenFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' Uses a second dialog, so it remembers its own folder apart from the first path box.
    ''' </summary>
    Private Sub txtFilePath2Yts4_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtFilePath2Yts4.ButtonClick
        If OpenFileDialog2.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            txtFilePath2Yts4.Text = OpenFileDialog2.FileName
        End If
    End Sub
End Class
