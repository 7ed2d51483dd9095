' Lists call-detail records from the phone server's MySQL database for a date range and optional
' number, and plays a selected recording. It bulk-exports the listed recordings by downloading
' each one over SSH into a chosen folder, indexing them in an xlsx workbook, and then running a
' conversion batch file there. WriteVoiceExcelHeader must run before any WriteVoiceExcelRow call,
' because each row call reopens the workbook, appends after its last row and rewrites the file.
' Other handlers load the audit log table and export the customer grid to xlsx, hiding the
' edit/delete columns and restoring the saved layout and filter afterwards. Others fill each tab's
' grid the first time it is shown while empty, send an originate action over the manager
' connection, and save named customer grid layouts. Option Compare Text makes the = and <> string
' comparisons in this file case-insensitive.
Option Compare Text
Imports System.Data.OleDb
Imports System.Drawing
Imports System.IO
Imports System.Threading
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Tab
Imports Asterisk.NET.Manager
Imports Asterisk.NET.Manager.Action
Imports Asterisk.NET.Manager.Response
Imports Asterisk.NET.Manager.Event
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports System.Media
Imports DevExpress.XtraPrinting
Imports NPOI.XSSF.UserModel
Imports NPOI.SS.UserModel
Imports System.Linq.Expressions
Imports System.Diagnostics.Eventing
Imports System.Xml
Imports DevExpress.Export
Imports File = System.IO.File
Imports DevExpress.XtraTab
Imports Model
Imports Model.Dto
Imports Model.Servis
Imports System.Security.Cryptography
Imports Serilog
Imports CrmCustomer = Model.Table.CrmCustomer

Partial Public Class frmMain
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Ses Kaydı"

    Private Sub btnShowVoiceRecord_Click(sender As Object, e As EventArgs) Handles btnShowVoiceRecord.Click

        ' Both date boxes must be filled; if either is empty the click does nothing and shows no
        ' message.
        If txtStartDateV.Text <> "" And txtEndDateV.Text <> "" Then
            ' The query runs on the UI thread, so DoEvents before and after Show lets the wait
            ' form paint before the call blocks.
            Application.DoEvents()
            Dim frmwait As New WaitForm
            frmwait.lblmsg.Text = "Rapor Oluşturuluyor... Lütfen Bekleyiniz."
            frmwait.Show()
            Application.DoEvents()
            Try
                Dim config = AyarServis.SelvirenAyarlarınıOku()
                Dim con As New MySql.Data.MySqlClient.MySqlConnection("server=" & config.ServerIp & ";user=asistan;database=phonebook;port=" & config.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                ' Only calls with a non-empty userfield (the recording reference) are returned.
                ' Disposition is mapped to Turkish labels: BUSY and FAILED both become
                ' 'Başarısız', and any other value becomes UNKNOWN.
                Dim Sqlstr As String = "select calldate,src,dst,channel,accountcode,dstchannel,billsec,userfield,CASE disposition WHEN 'ANSWERED' THEN 'Başarılı' WHEN 'NO ANSWER' THEN 'Cevap Yok' WHEN 'FAILED' THEN 'Başarısız' WHEN 'BUSY' THEN 'Başarısız' ELSE 'UNKNOWN' END AS disposition from asteriskcdrdb.cdr where  userfield<>'' and calldate >= @StartDate and calldate <= @EndDate "
                Dim src = txtPhoneNoV.Text
                Dim src1 = txtPhoneNoV.Text
                ' ddlSourceDestV value 0 filters on the caller column src, and any other value
                ' filters on dst. An 11-digit number starting with 0 also matches the same number
                ' with a 9 prefix, e.g. "01234567890" matches "01234567890" or "901234567890". A
                ' 12-digit number starting with 9 is matched both with and without that 9. Any
                ' other text must match exactly.
                If txtPhoneNoV.Text <> "" Then
                    If ddlSourceDestV.SelectedItem.Value = 0 Then
                        If txtPhoneNoV.Text.Length = 11 And txtPhoneNoV.Text.StartsWith("0") Then
                            src = txtPhoneNoV.Text
                            src1 = "9" & txtPhoneNoV.Text
                            Sqlstr = Sqlstr & " and (src=@src or src=@src1)"
                        ElseIf txtPhoneNoV.Text.Length = 12 And txtPhoneNoV.Text.StartsWith("9") Then
                            src = txtPhoneNoV.Text.Substring(1)
                            src1 = txtPhoneNoV.Text
                            Sqlstr = Sqlstr & " and (src=@src or src=@src1)"
                        Else
                            Sqlstr = Sqlstr & " and src=@src"
                        End If
                    Else
                        If txtPhoneNoV.Text.Length = 11 And txtPhoneNoV.Text.StartsWith("0") Then
                            src = txtPhoneNoV.Text
                            src1 = "9" & txtPhoneNoV.Text
                            Sqlstr = Sqlstr & " and (dst=@dst or dst=@dst1)"
                        ElseIf txtPhoneNoV.Text.Length = 12 And txtPhoneNoV.Text.StartsWith("9") Then
                            src = txtPhoneNoV.Text.Substring(1)
                            src1 = txtPhoneNoV.Text
                            Sqlstr = Sqlstr & " and (dst=@dst or dst=@dst1)"
                        Else
                            Sqlstr = Sqlstr & " and dst=@dst"
                        End If
                    End If
                End If
                ' All four number parameters are added whatever the query text uses. @dst and
                ' @dst1 take the same src and src1 values, so both branches above share one pair
                ' of variables.
                Dim adapter As New MySql.Data.MySqlClient.MySqlDataAdapter(Sqlstr, con)
                adapter.SelectCommand.Parameters.AddWithValue("@src", src)
                adapter.SelectCommand.Parameters.AddWithValue("@dst", src)
                adapter.SelectCommand.Parameters.AddWithValue("@src1", src1)
                adapter.SelectCommand.Parameters.AddWithValue("@dst1", src1)
                ' The start bound is midnight of the start day and the end bound is 23:59:59 of
                ' the end day, so both days are included whole; equal dates return that single
                ' day's calls.
                adapter.SelectCommand.Parameters.AddWithValue("@StartDate", txtStartDateV.DateTime.ToString("yyyy-MM-dd 00:00:00"))
                adapter.SelectCommand.Parameters.AddWithValue("@EndDate", txtEndDateV.DateTime.ToString("yyyy-MM-dd 23:59:59"))
                Dim ds As New DataSet()
                ' Fill opens the closed connection itself and closes it again once the rows are
                ' read.
                adapter.Fill(ds)
                dgVoice.DataSource = ds.Tables(0)
            Catch ex As Exception
                ' A timeout is recognised only by the message text; String.Contains is
                ' case-sensitive and is not affected by Option Compare Text. Any other error shows
                ' the full exception text.
                If ex.Message.Contains("Timeout") Then
                    MessageBox.Show("İşlem zaman aşımına uğradı. Lütfen tarih arama kriterlerini gözden geçirip tekrar deneyin.", "Zaman Aşımı")
                Else
                    MessageBox.Show(ex.ToString(), "Hata")
                End If
            End Try
            ' Runs after both a successful fill and a handled error, so the wait form closes in
            ' either case.
            frmwait.Close()
        End If
    End Sub

    ''' <summary>
    ''' The button editor's EditValue, the value of the clicked grid cell, is passed to the player
    ''' form as its file name, and the form is shown modally.
    ''' </summary>
    Private Sub btnPlayRecord_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles btnPlayRecord.ButtonClick
        Try
            Dim oneForm As PlayRecord = New Selviren.PlayRecord
            oneForm.FileName = sender.EditValue
            oneForm.ShowDialog()
        Catch ex As Exception
            Serilog.Log.Error(ex, "Ses dosyası oynatılırken hata oluştu")
            MessageBox.Show("Ses dosyası oynatılırken hata oluştu", "Zaman Aşımı")
        End Try

    End Sub

    ''' <summary>
    ''' Export runs in a fixed order: audit log entry, folder preparation, a fresh index workbook,
    ''' one SSH download plus index row per grid row, then a single run of the conversion batch.
    ''' </summary>
    Private Sub btnExportVoice_Click(sender As Object, e As EventArgs) Handles btnExportVoice.Click
        If dgvVoice.RowCount > 0 Then
            If MessageBox.Show("Toplam : " & dgvVoice.RowCount & " adet ses kaydı dışarıya aktarılacak. Bu işlem uzun sürebilir.", "Aktarma Onayı", MessageBoxButtons.OKCancel) = DialogResult.OK Then
                Dim folderDialog As New FolderBrowserDialog()
                Dim res As DialogResult = folderDialog.ShowDialog()
                If (res = DialogResult.OK) Then
                    ' The audit entry records the row count and the grid's active filter
                    ' expression before any file is written.
                    publicitems.LogDb("Toplu Ses Kaydı Export", "Toplu Ses Kaydı Export Edildi - Toplam Kayıt: " & dgvVoice.RowCount & " Export Edilen Kayıtlar :" & dgvVoice.ActiveFilter.Expression)
                    Dim FolderName As String = folderDialog.SelectedPath
                    If Not Directory.Exists(FolderName) Then
                        Directory.CreateDirectory(FolderName)
                    End If
                    ' Downloaded recordings go into the records subfolder, which is also the
                    ' relative target of the workbook hyperlinks.
                    If Not Directory.Exists(FolderName & "\records") Then
                        Directory.CreateDirectory(FolderName & "\records")
                    End If
                    ' ffmpeg.exe and convert.bat are copied from the application's sound folder
                    ' only when absent, so copies already in the target folder are kept and not
                    ' overwritten.
                    If Not File.Exists(FolderName & "\ffmpeg.exe") Then
                        File.Copy(Application.StartupPath & "\sound\ffmpeg.exe", FolderName & "\ffmpeg.exe")
                    End If
                    If Not File.Exists(FolderName & "\convert.bat") Then
                        File.Copy(Application.StartupPath & "\sound\convert.bat", FolderName & "\convert.bat")
                    End If
                    ' Deletes and recreates Kayıtlar.xlsx, so exporting again into the same folder
                    ' starts a new index, while earlier files in records stay in place.
                    WriteVoiceExcelHeader(FolderName & "\Kayıtlar.xlsx")
                    Dim frmwait As New WaitForm
                    frmwait.lblmsg.Text = "Aktarılıyor... Lütfen Bekleyiniz."
                    frmwait.Show()
                    Application.DoEvents()
                    ' Row indexes 0 to RowCount-1 are the grid's visible rows in their current
                    ' sort and filter order, so only what the user sees is exported.
                    For i As Integer = 0 To dgvVoice.RowCount - 1
                        frmwait.lblmsg.Text = i + 1 & "/" & dgvVoice.RowCount & " Aktarılıyor... Lütfen Bekleyiniz."
                        Application.DoEvents()
                        Dim calldate As String = dgvVoice.GetRowCellValue(i, "calldate")
                        Dim src As String = dgvVoice.GetRowCellValue(i, "src")
                        Dim dst As String = dgvVoice.GetRowCellValue(i, "dst")
                        Dim billsec As String = dgvVoice.GetRowCellValue(i, "billsec")
                        ' Stripping the "audio:" prefix leaves the path relative to /data/monitor/
                        ' on the server.
                        Dim userfield As String = dgvVoice.GetRowCellValue(i, "userfield").Replace("audio:", "")
                        ' Settings are read again and a new SSH session is opened for each row,
                        ' then closed in the Finally after that row. If Connect returns False the
                        ' row is skipped silently and gets no index row.
                        Dim config = AyarServis.SelvirenAyarlarınıOku()
                        Dim ssh As New SshTransfer("root", "SSH_ROOT_PASSWORD", config.ServerIp)
                        If ssh.Connect() Then
                            ' Deletes any earlier local copy with the same flattened name before
                            ' downloading.
                            If File.Exists(FolderName & "\records\" & userfield.Replace("/", "-")) Then
                                File.Delete(FolderName & "\records\" & userfield.Replace("/", "-"))
                            End If
                            Try
                                ' Replacing "/" with "-" puts nested paths into one folder, e.g.
                                ' "a/b/c.gsm" is saved as "a-b-c.gsm". The index row is written
                                ' only after the download returns. A failed download writes no row
                                ' and shows an error message.
                                ssh.DownloadFile("/data/monitor/" & userfield, FolderName & "\records\" & userfield.Replace("/", "-"))
                                ' The index lists the .wav form of the flattened name, e.g.
                                ' "x-y.gsm" is listed as "x-y.wav"; names without ".gsm" are
                                ' listed unchanged.
                                WriteVoiceExcelRow(FolderName & "\Kayıtlar.xlsx", calldate, src, dst, billsec, userfield.Replace("/", "-").Replace(".gsm", ".wav"))
                            Catch ex1 As Exception
                                Serilog.Log.Error(ex1, "Ses kaydı indirilirken hata oluştu")
                                MessageBox.Show("Ses kaydı indirilemedi: " & userfield, "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Finally
                                ssh.DisconnectScp()
                            End Try
                        End If
                    Next
                    ' Conversion runs once, after all downloads. The working directory is the
                    ' export folder, so relative paths used by convert.bat resolve there, next to
                    ' the copied ffmpeg.exe and the records folder.
                    frmwait.lblmsg.Text = "Ses Formatı çevriliyor... Lütfen Bekleyiniz."
                    Dim p As New Process()
                    p.StartInfo.WorkingDirectory = FolderName
                    p.StartInfo.FileName = "convert.bat"
                    p.StartInfo.CreateNoWindow = True
                    p.Start()
                    ' WaitForExit blocks the UI thread until the batch process ends, and only then
                    ' is the completion message shown.
                    p.WaitForExit()
                    Application.DoEvents()
                    frmwait.Close()
                    MessageBox.Show("Aktarım Bitti", "Bilgi")
                End If
            End If
            ' Focus returns to the tab control whether the user confirmed the export or cancelled
            ' a dialog.
            tabMenu.Focus()
        Else
            MessageBox.Show("Ses Kaydı bulunamadı.", "Ses Kaydı", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Creates a one-sheet workbook whose row 0 holds the five headers, in the same column order
    ''' that WriteVoiceExcelRow fills. Errors are ignored here; if no file is created, each later
    ''' row call fails to open it and shows its own error.
    ''' </summary>
    Private Sub WriteVoiceExcelHeader(ByVal FileName As String)
        If File.Exists(FileName) Then
            File.Delete(FileName)
        End If
        Dim iWorkBook As IWorkbook
        Try
            Using fs = New FileStream(FileName, FileMode.Create)
                iWorkBook = New XSSFWorkbook

                Dim iSheet As ISheet
                Dim iRow As IRow
                iSheet = iWorkBook.CreateSheet()
                iRow = iSheet.CreateRow(0)

                iRow.CreateCell(0).SetCellValue("Tarih")
                iRow.CreateCell(1).SetCellValue("Arayan")
                iRow.CreateCell(2).SetCellValue("Aranan")
                iRow.CreateCell(3).SetCellValue("Süre")
                iRow.CreateCell(4).SetCellValue("Ses Kaydı")
                iWorkBook.Write(fs, False)
            End Using
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Each call loads the whole workbook, appends one row at LastRowNum + 1 and rewrites the
    ''' entire file. Right after the header, LastRowNum is 0, so the first data row goes to row 1.
    ''' The work per call grows with the number of rows already written.
    ''' </summary>
    Private Sub WriteVoiceExcelRow(ByVal FileName As String, Tarih As String, Arayan As String, Aranan As String, Sure As String, Link As String)
        Try
            Using FileStream = New FileStream(FileName, FileMode.Open, FileAccess.Read)
                Dim iWorkBook As IWorkbook
                'mevcut dosya yükle
                iWorkBook = New XSSFWorkbook(FileStream)
                'first sheet
                Dim iSheet As ISheet = iWorkBook.GetSheetAt(0)
                'son satira yeni bir row al
                Dim iRow As IRow = iSheet.CreateRow(iSheet.LastRowNum + 1)
                ' FileMode.Create truncates the same path, and the workbook already loaded in
                ' memory is written back in full.
                Using fs = New FileStream(FileName, FileMode.Create, FileAccess.Write)
                    iRow.CreateCell(0).SetCellValue(Tarih)
                    iRow.CreateCell(1).SetCellValue(Arayan)
                    iRow.CreateCell(2).SetCellValue(Aranan)
                    iRow.CreateCell(3).SetCellValue(Sure)
                    iRow.CreateCell(4).SetCellValue(Link)
                    ' A File hyperlink with the relative address "records/<name>" resolves against
                    ' the workbook's location, so it works while the xlsx stays beside the records
                    ' folder.
                    Dim link_ As New XSSFHyperlink(HyperlinkType.[File])
                    link_.Address = "records/" & Link
                    iRow.Cells(4).Hyperlink = link_
                    ' A new cell style and font are created on every call, so the workbook gains
                    ' one style and one font per data row.
                    Dim cellStyle As ICellStyle = iWorkBook.CreateCellStyle()
                    Dim font As IFont = iWorkBook.CreateFont()
                    cellStyle.SetFont(font)
                    font.Color = IndexedColors.Blue.Index
                    iRow.Cells(4).CellStyle = cellStyle
                    iWorkBook.Write(fs, False)
                    fs.Close()
                End Using
                FileStream.Close()
            End Using

        Catch ex As Exception
            ' Errors are shown per row and the export loop continues with the next row.
            MsgBox(ex.ToString())
        End Try
    End Sub
#End Region

#Region "Log"
    ''' <summary>
    ''' Reads the audit log table with the same whole-day inclusive range on LogDate as the call
    ''' query. Nothing happens if either date is empty, and no wait form is shown.
    ''' </summary>
    Private Sub btnShowLogs_Click(sender As Object, e As EventArgs) Handles btnShowLogs.Click
        If txtStartDateLog.Text <> "" And txtEndDateLog.Text <> "" Then
            Try
                Dim config = AyarServis.SelvirenAyarlarınıOku()
                Dim con As New MySql.Data.MySqlClient.MySqlConnection("server=" & config.ServerIp & ";user=asistan;database=phonebook;port=" & config.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                Dim Sqlstr As String = "Select * from phonebook.Log where  LogDate >= @StartDate and LogDate <= @EndDate "
                Dim adapter As New MySql.Data.MySqlClient.MySqlDataAdapter(Sqlstr, con)
                adapter.SelectCommand.Parameters.AddWithValue("@StartDate", txtStartDateLog.DateTime.ToString("yyyy-MM-dd 00:00:00"))
                adapter.SelectCommand.Parameters.AddWithValue("@EndDate", txtEndDateLog.DateTime.ToString("yyyy-MM-dd 23:59:59"))
                Dim ds As New DataSet()
                adapter.Fill(ds)

                ' After a failed query an error is shown and the grid keeps its previous rows.
                dgLogs.DataSource = ds.Tables(0)
            Catch ex As Exception
                Serilog.Log.Error(ex, "Loglar yüklenirken hata oluştu")
                MessageBox.Show("Loglar yüklenirken hata oluştu", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If
    End Sub


#End Region

#Region "Export"
    ''' <summary>
    ''' Opens Explorer at the application's base directory; any failure to start it is ignored.
    ''' </summary>
    Private Sub btnCalisilanKlasoruAc_Click(sender As Object, e As EventArgs) Handles btnCalisilanKlasoruAc.Click
        Try
            Process.Start("explorer.exe", System.AppDomain.CurrentDomain.BaseDirectory)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnExportCustomerToExcel_Click(sender As Object, e As EventArgs) Handles btnExportCustomerToExcel.Click
        ' The late-bound chain from sender yields the name of the focused view of the control that
        ' opened the menu. Only dgvCustomers proceeds, compared case-insensitively under Option
        ' Compare Text.
        If sender.owner.sourcecontrol.focusedview.Name = "dgvCustomers" Then
            Dim dlg As New SaveFileDialog() With {
                .Title = "Kaydet",
                .DefaultExt = "xlsx",
                .FileName = "Müşteriler " & Date.Now.ToString("dd.MM.yyyy"),
                .Filter = "XLSX Dosyaları (*.xlsx)|*.xlsx"
            }
            If dlg.ShowDialog() = DialogResult.OK Then
                Application.DoEvents()
                ' The edit and delete button columns are hidden so that only data columns are
                ' exported; they are shown again after the export.
                colCustomerEdit.Visible = False
                colCustomerDelete.Visible = False
                dgvCustomers.OptionsPrint.ExpandAllDetails = True
                dgvCustomers.OptionsPrint.PrintFooter = False
                dgvCustomers.OptionsPrint.UsePrintStyles = False
                dgvCustomers.OptionsPrint.AutoWidth = False
                ' ExportSettings.DefaultExportType is a global setting, so each export here sets
                ' it first. More than 65000 rows (e.g. 70000) selects WYSIWYG; 65000 or fewer
                ' selects DataAware.
                If dgvCustomers.RowCount > 65000 Then
                    ExportSettings.DefaultExportType = ExportType.WYSIWYG
                Else
                    ExportSettings.DefaultExportType = ExportType.DataAware
                End If

                dgvCustomers.ExportToXlsx(dlg.FileName)
                colCustomerEdit.Visible = True
                colCustomerDelete.Visible = True
            End If
        End If
    End Sub


    ''' <summary>
    ''' Writes an automatic backup of the customer grid, using the export layout, to the log folder
    ''' under the startup path. The file name is Type, then the time in dd-MM-yyyy HH-mm-ss form,
    ''' then "-Backup.xlsx".
    ''' </summary>
    Sub BackupToExcel(Type As String)
        Application.DoEvents()
        Dim frmwait As New WaitForm
        frmwait.lblmsg.Text = "Yedek Alınıyor... Lütfen Bekleyiniz."
        frmwait.Show()
        ' Moves the wait form 30 pixels above where it first appeared.
        frmwait.Location = New Point(frmwait.Location.X, frmwait.Location.Y - 30)
        Application.DoEvents()
        ' The filter is saved before LoadExportLayout and the layout restore, which can replace
        ' it, and it is reapplied only after the last-view layout is loaded back.
        Dim filterTemp As String = dgvCustomers.ActiveFilterString
        LoadExportLayout()
        colCustomerEdit.Visible = False
        colCustomerDelete.Visible = False
        dgvCustomers.OptionsPrint.ExpandAllDetails = True
        dgvCustomers.OptionsPrint.PrintFooter = False
        dgvCustomers.OptionsPrint.UsePrintStyles = False
        dgvCustomers.OptionsPrint.AutoWidth = False
        If dgvCustomers.RowCount > 65000 Then
            ExportSettings.DefaultExportType = ExportType.WYSIWYG
        Else
            ExportSettings.DefaultExportType = ExportType.DataAware
        End If
        dgvCustomers.ExportToXlsx(Application.StartupPath & "\log\" & Type & "" & Now().ToString("dd-MM-yyyy HH-mm-ss") & "-Backup.xlsx")

        colCustomerEdit.Visible = True
        colCustomerDelete.Visible = True
        dgvCustomers.RestoreLayoutFromXml(Application.StartupPath & "\layout\" & publicitems._Version & "\Musteri\Son Görünüm.xml")
        dgvCustomers.ActiveFilterString = filterTemp
        frmwait.Close()
    End Sub
    ''' <summary>
    ''' Same flow as the plain export, but LoadExportLayout is applied first and grid lines are
    ''' turned off. Afterwards the last-view layout is restored and the saved filter is reapplied.
    ''' </summary>
    Private Sub btnExportCustomerToExcelOrg_Click(sender As Object, e As EventArgs) Handles btnExportCustomerToExcelOrg.Click
        Try


            LoadExportLayout()
            If sender.owner.sourcecontrol.focusedview.Name = "dgvCustomers" Then
                Dim filterTemp As String = dgvCustomers.ActiveFilterString
                Dim dlg As New SaveFileDialog() With {
                    .Title = "Kaydet",
                    .DefaultExt = "xlsx",
                    .FileName = "Müşteriler " & Date.Now.ToString("dd.MM.yyyy"),
                    .Filter = "XLSX Dosyaları (*.xlsx)|*.xlsx"
                }

                If dlg.ShowDialog() = DialogResult.OK Then
                    Application.DoEvents()
                    colCustomerEdit.Visible = False
                    colCustomerDelete.Visible = False
                    dgvCustomers.OptionsPrint.ExpandAllDetails = True
                    dgvCustomers.OptionsPrint.PrintFooter = False
                    dgvCustomers.OptionsPrint.UsePrintStyles = False
                    dgvCustomers.OptionsPrint.AutoWidth = False
                    dgvCustomers.OptionsPrint.PrintHorzLines = False
                    dgvCustomers.OptionsPrint.PrintVertLines = False
                    If dgvCustomers.RowCount > 65000 Then
                        ExportSettings.DefaultExportType = ExportType.WYSIWYG
                    Else
                        ExportSettings.DefaultExportType = ExportType.DataAware
                    End If
                    dgvCustomers.ExportToXlsx(dlg.FileName)
                    colCustomerEdit.Visible = True
                    colCustomerDelete.Visible = True
                End If
                ' The layout restore has its own Try, so a failure there is reported and the saved
                ' filter is still reapplied on the next line.
                Try
                    dgvCustomers.RestoreLayoutFromXml(Application.StartupPath & "\layout\" & publicitems._Version & "\Musteri\Son Görünüm.xml")
                Catch ex As Exception
                    Serilog.Log.Error(ex, "Son görünüm restore yapılırken hata oluştu")
                    MessageBox.Show("Son görünüm eski haline getirilirken hata oluştu", "Excele Aktar", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
                dgvCustomers.ActiveFilterString = filterTemp
            End If
        Catch ex As Exception
            Serilog.Log.Error(ex, "Orjinal Format Excele aktarılırken hata oluştu")
            MessageBox.Show("Orjinal Format Excele aktarılırken hata oluştu", "Excele Aktar", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

    Private Sub SimpleButton1_Click_1(sender As Object, e As EventArgs) Handles SimpleButton1.Click

    End Sub

    Private Sub btnShowFileStatus_Click(sender As Object, e As EventArgs) Handles btnShowFileStatus.Click
        Dim editDossier As New EditStatuss
        ' Settings are reloaded from the database only when the status editor closes with OK.
        If editDossier.ShowDialog = DialogResult.OK Then
            LoadSettingsDb()
        End If
    End Sub


    Private Sub btnEditCrmSettings_Click(sender As Object, e As EventArgs) Handles btnEditCrmSettings.Click

        Dim edit As New EditCrmSettings
        edit.ShowDialog()
    End Sub

    Private Sub lnkHelp_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkHelp.LinkClicked
        If MessageBox.Show("Online destek yardım programını başlatmak istediğinizden eminmisiniz?", "Online Destek", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            Try
                ' Starts the support tool with fixed arguments followed by the CRM company name
                ' and the agent number joined by a hyphen.
                Process.Start(Application.StartupPath & "\OnlineDestek.exe", "SUPPORT_GROUP SUPPORT_ID SUPPORT_PASSWORD " & publicitems.CrmCompanyName & "-" & publicitems.AgentNumber)
            Catch ex As Exception
                Serilog.Log.Error(ex, "Online destek programı başlatılırken hata oluştu")
                MessageBox.Show("Online destek programı başlatılamadı", "Online Destek", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub


    Private Sub SimpleButton2_Click_1(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        ' Builds an originate request through a Local channel into extension 700 of the
        ' from-internal context at priority 1, ringing for up to 30000 ms. Async asks the manager
        ' to reply without waiting for the call to be answered.
        Dim origAction = New OriginateAction()
        origAction.Exten = "700"
        origAction.Channel = "Local/05550000000"
        origAction.Context = "from-internal"
        origAction.Priority = 1
        origAction.CallerId = "Kerem<05550000000>"
        origAction.Timeout = 30000
        origAction.Async = True
        origAction.Account = "O|0"

        ' SendAction waits up to the same 30000 ms for the manager's response.
        Dim rsp As ManagerResponse = (manager.SendAction(origAction, origAction.Timeout))
        rsp.IsSuccess()
    End Sub

    ''' <summary>
    ''' Fills a tab's grid on selection only while that grid is empty, for tab indexes 0 to 6, so
    ''' revisiting a loaded tab does not query again. A tab whose load returned no rows is queried
    ''' again on each visit. Only one branch can match the selected index, so the shared wait form
    ''' is shown and closed at most once.
    ''' </summary>
    Private Sub tabMenu_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabMenu.SelectedPageChanged
        Dim frmwait As New WaitForm
        If tabMenu.SelectedTabPageIndex = 0 And dgvExtensions.RowCount = 0 Then
            frmwait.Show()
            frmwait.lblmsg.Text = "Dahililer Yükleniyor."
            Application.DoEvents()
            FillExtensions()
            frmwait.Close()
        End If

        If tabMenu.SelectedTabPageIndex = 1 And dgvGroups.RowCount = 0 Then
            frmwait.Show()
            frmwait.lblmsg.Text = "Kurumlar Yükleniyor."
            Application.DoEvents()
            FillGroups()
            frmwait.Close()
        End If

        If tabMenu.SelectedTabPageIndex = 2 And dgvCustomers.RowCount = 0 Then
            frmwait.Show()
            frmwait.lblmsg.Text = "Dosyalar Yükleniyor."
            Application.DoEvents()
            FillCustomers()
            frmwait.Close()
        End If
        If tabMenu.SelectedTabPageIndex = 3 And dgvSms.RowCount = 0 Then
            frmwait.Show()
            frmwait.lblmsg.Text = "Sms Yükleniyor."
            Application.DoEvents()
            FillSmsCustomers()
            frmwait.Close()
        End If
        If tabMenu.SelectedTabPageIndex = 4 And dgvTcknSms.RowCount = 0 Then
            frmwait.Show()
            frmwait.lblmsg.Text = "Tckn Sms Yükleniyor."
            Application.DoEvents()
            FillTcknSmsCustomers()
            frmwait.Close()
        End If

        If tabMenu.SelectedTabPageIndex = 5 And dgv118.RowCount = 0 Then
            frmwait.Show()
            frmwait.lblmsg.Text = "118 Yükleniyor."
            Application.DoEvents()
            Fill118Customers()
            frmwait.Close()
        End If

        If tabMenu.SelectedTabPageIndex = 6 And dgvGsmByTc.RowCount = 0 Then
            frmwait.Show()
            frmwait.lblmsg.Text = "Tckn'den Gsm Yükleniyor."
            Application.DoEvents()
            FillGsmByTcCustomers()
            frmwait.Close()
        End If
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Saves the current customer layout as "&lt;name&gt;.xml" in the versioned Musteri folder,
    ''' then adds the name to the layout list and selects it. Reusing a name overwrites the file but
    ''' adds a second entry with that name.
    ''' </summary>
    Private Sub btnSaveCustomerLayout_Click(sender As Object, e As EventArgs) Handles btnSaveCustomerLayout.Click
        Dim editFilter As New EditFilter
        If editFilter.ShowDialog = DialogResult.OK Then
            dgvCustomers.SaveLayoutToXml(Application.StartupPath & "\layout\" & publicitems._Version & "\Musteri\" & editFilter.txtName.Text & ".xml")
            cmbCustomerLayout.Properties.Items.Add(editFilter.txtName.Text)
            cmbCustomerLayout.SelectedItem = editFilter.txtName.Text
        End If
    End Sub
End Class
