' Shows the items of one call campaign, selected by Id, in a grid, and supports Excel export, item
' deletion, bulk SMS and reopening the items in a campaign editor. On load it restores the grid
' layout, reads the campaign name for the tab caption and report name, then fills the grid; on
' close it saves the layout. Each database step opens its own MySQL connection from the settings
' read at that moment. The grid view dgvOto is the shared state: export, SMS and both recreate
' paths all work on its current rows.
Option Compare Text
Imports System.Data
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Base
Imports System.Linq
Imports Serilog

Public Class ReportOtoCampain

    ''' <summary>
    ''' Holds "Oto" or "Ivr", depending on which recreate button closed the form; no code in this
    ''' class reads it back.
    ''' </summary>
    Public Recreate As String = "Oto"
    ''' <summary>
    ''' Campaign key used by every query here; Load reads it, so it must be set before the form is
    ''' shown, and the default 0 selects whatever campaign has that key.
    ''' </summary>
    Public Id As Integer = 0
    ''' <summary>
    ''' Overwritten by GetReportName on load, then used as the tab caption and as the default export
    ''' file name.
    ''' </summary>
    Public ReportName As String = "Rapor"

    Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Saves to the same registry key that LoadLayout reads, so column and filter changes carry
    ''' over to the next opening.
    ''' </summary>
    Private Sub ReportOtoCampain_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        SaveLayout()
    End Sub

    ''' <summary>
    ''' The layout is restored before data is bound, and GetReportName must run before the caption
    ''' line because it is what fills ReportName.
    ''' </summary>
    Private Sub EditIvr_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadLayout()
        GetReportName()
        XtraTabPage1.Text = ReportName
        FillReport()
    End Sub

    Private Sub SaveLayout()
        ' The key contains the application version, so each version keeps a separate saved layout.
        dgvOto.SaveLayoutToRegistry("HKEY_CURRENT_USER\Software\selvirenv" & publicitems._Version & "\Layout\OtoReport")
    End Sub

    Private Sub LoadLayout()
        dgvOto.RestoreLayoutFromRegistry("HKEY_CURRENT_USER\Software\selvirenv" & publicitems._Version & "\Layout\OtoReport")
    End Sub

    ''' <summary>
    ''' The adapter opens and closes the connection itself during Fill; the first result table is
    ''' bound to the grid control. It is also called after a delete to reload the whole list.
    ''' </summary>
    Private Sub FillReport()
        Try
            Dim config = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
            Dim pbconnection As New MySqlConnection("server=" & config.ServerIp & ";user=asistan;database=phonebook;port=" & config.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
            Dim sql As String = "SELECT OCampainItemId,OCampainId,CustomerId,GroupName,FileNo,Name0,Phone0,Phone1,Phone2,Agent,Duration,Result,CallCount0,CallCount1,CallCount2,CallDate,Name3,Phone3,CallCount3,Name4,Phone4,CallCount4,Name5,Phone5,CallCount5,Total FROM OCampainItems where OCampainId=@OCampainId"
            Dim da As New MySqlDataAdapter(sql, pbconnection)
            ' Limits the rows to the items of the campaign in Id.
            da.SelectCommand.Parameters.AddWithValue("@OCampainId", Id)
            Dim ds As New DataSet
            da.Fill(ds)
            dgOto.DataSource = ds.Tables(0)
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    ''' <summary>
    ''' If the lookup throws, campaignName stays empty; if it finds no row the result is Nothing.
    ''' Either way ReportName becomes just " Raporu".
    ''' </summary>
    Private Sub GetReportName()
        Dim campaignName As String = ""
        Try
            Dim config = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
            Dim pbconnection As New MySqlConnection("server=" & config.ServerIp & ";user=asistan;database=phonebook;port=" & config.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
            Dim sqlGet As String = "SELECT CampainName From OCampains Where OCampainId=@OCampainId"
            Dim cmdGet As New MySqlCommand(sqlGet, pbconnection)
            cmdGet.Parameters.AddWithValue("@OCampainId", Id)
            pbconnection.Open()
            campaignName = cmdGet.ExecuteScalar
            pbconnection.Close()
        Catch ex As Exception

        End Try
        ' Example: a campaign named "Yaz" gives "Yaz Raporu".
        ReportName = campaignName & " Raporu"
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cntMenu_Click(sender As Object, e As EventArgs) Handles cntMenu.Click
        ' The late-bound sender must expose SourceControl, as a context menu strip does. Option
        ' Compare Text makes this name comparison case-insensitive.
        If sender.sourcecontrol.focusedview.Name = "dgvOto" Then
            Dim dlg As New SaveFileDialog With {
                    .Title = "Kaydet",
                    .DefaultExt = "xlsx",
                    .FileName = ReportName,
                    .Filter = "XLSX Dosyaları (*.xlsx)|*.xlsx"
                }
            If dlg.ShowDialog() = DialogResult.OK Then
                dgvOto.OptionsPrint.ExpandAllDetails = True
                dgvOto.OptionsPrint.AutoWidth = True
                ' The export type is a process-wide DevExpress setting, so it also applies to
                ' later exports elsewhere. For example, 70000 visible rows selects DataAware,
                ' while 500 rows selects WYSIWYG.
                If dgvOto.RowCount > 65000 Then
                    DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware
                Else
                    DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG
                End If
                dgvOto.ExportToXlsx(dlg.FileName)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The auto-campaign editor receives this form's grid view and has its customer picker
    ''' disabled, so the grid rows are its source. If the editor returns OK, this form reports OK to
    ''' its own caller.
    ''' </summary>
    Private Sub bntRecreate_Click(sender As Object, e As EventArgs) Handles bntRecreate.Click
        Recreate = "Oto"
        Me.Close()
        Dim EditOto As New EditOtoCampain
        EditOto.btnSelectCustomers.Enabled = False
        EditOto.dgv = dgvOto
        EditOto.RecreateCampaing()
        Application.DoEvents()

        If EditOto.ShowDialog = DialogResult.OK Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the auto recreate, but it opens the IVR campaign editor and stores "Ivr" in
    ''' Recreate.
    ''' </summary>
    Private Sub bntRecreate1_Click(sender As Object, e As EventArgs) Handles bntRecreate1.Click
        Recreate = "Ivr"
        Me.Close()
        Dim EditIvr As New EditIvrCampain
        EditIvr.btnSelectCustomers.Enabled = False
        EditIvr.dgv = dgvOto
        EditIvr.RecreateCampaing()
        Application.DoEvents()

        If EditIvr.ShowDialog = DialogResult.OK Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub btnDeleteOtoCampaing_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles btnDeleteOtoCampaing.ButtonClick
        ' EditValue is the item key held by the row's button editor, converted late-bound to
        ' Integer outside the Try. A non-numeric value would therefore raise before the
        ' confirmation appears.
        Dim itemId As Integer = sender.EditValue
        Try
            ' The delete runs only after a Yes. Any database error is shown to the user in full,
            ' and the grid is reloaded only on success.
            If MessageBox.Show("Bu kaydı silmek istediğinizden eminmisiniz.?" & vbLf & "Değişikliğin aktif olması için, Kampanyayı durdurup yeniden başlatmanız gerekir.", "Silme Onayı", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Dim config = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                Dim pbconnection As New MySqlConnection("server=" & config.ServerIp & ";user=asistan;database=phonebook;port=" & config.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                Dim sql As String = "Delete from OCampainItems Where OCampainItemId=@OCampainItemId"
                Dim cmd As New MySqlCommand(sql, pbconnection)
                cmd.Parameters.AddWithValue("@OCampainItemId", itemId)
                pbconnection.Open()
                cmd.ExecuteNonQuery()
                pbconnection.Close()
                FillReport()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub

    Private Sub btnSendSms_Click(sender As Object, e As EventArgs) Handles btnSendSms.Click
        ' RowCount counts only the rows visible after the active filter, so the SMS targets, the
        ' logged count and the later updates all follow the current filter.
        If dgvOto.RowCount > 0 Then
            Dim sms As New SendTopluSms
            sms.lblMsg.Text = "Toplam : " & dgvOto.RowCount & " SMS gönderilecek."
            If sms.ShowDialog = DialogResult.OK Then
                ' The audit entry records the filter expression, which identifies which rows were
                ' messaged.
                publicitems.LogDb("Toplu Sms Gönderme-Oto", "Toplu Sms Gönderildi - Gönderilen Toplam Sms: " & dgvOto.RowCount & " Sms Gönderilen Kayıtlar :" & dgvOto.ActiveFilter.Expression)
                Dim NumberList As New SmsService.ArrayOfString
                Dim MsgList As New SmsService.ArrayOfString
                ' Builds two parallel lists, so entry i of NumberList is paired with entry i of
                ' MsgList. Null cells become "". Example: the text "Sayın [Name], dosya [FileNo]"
                ' for a row with Name0 "Ali" and FileNo "42" becomes "Sayın Ali, dosya 42".
                For i As Integer = 0 To dgvOto.RowCount - 1
                    Dim Fileno As String = publicitems.ChkNullString(dgvOto.GetRowCellValue(i, "FileNo"), "")
                    Dim phone As String = publicitems.ChkNullString(dgvOto.GetRowCellValue(i, "Phone0"), "")
                    Dim name As String = publicitems.ChkNullString(dgvOto.GetRowCellValue(i, "Name0"), "")
                    Dim newmsg = Replace(Replace(sms.txtMessage.Text, "[FileNo]", Fileno), "[Name]", name)
                    NumberList.Add(phone)
                    MsgList.Add(newmsg)
                Next
                Dim smsClient As New SmsService.SmsService2SoapClient("SmsService2Soap", "https://api.dranetra.com.tr/SmsService2.asmx")
                ' When the configured binding is a BasicHttpBinding, transport security is forced
                ' so the call goes over HTTPS.
                Dim smsBinding = TryCast(smsClient.Endpoint.Binding, System.ServiceModel.BasicHttpBinding)
                If smsBinding IsNot Nothing Then
                    smsBinding.Security.Mode = System.ServiceModel.BasicHttpSecurityMode.Transport
                End If
                Dim response = smsClient.SendSmsOneToOne(publicitems.SmsUserName, publicitems.SmsPassword, publicitems.SmsHeader, NumberList, MsgList, "Yönetim")
                ' Success is judged only by whether "OK" appears anywhere in the reply text; any
                ' other reply is shown to the user unchanged.
                If response.Contains("OK") Then
                    Try
                        ' For each visible row it sets the customer's SentSms flag, then adds a
                        ' note with IsPhoneCall 1, NoteType 3 and an empty FileAccount. The
                        ' message is rebuilt the same way it was sent, so the note matches the
                        ' SMS.
                        For i As Integer = 0 To dgvOto.RowCount - 1
                            ' CustomerId is converted late-bound to String; a null cell here would
                            ' throw and end the loop.
                            Dim _CustomerId As String = dgvOto.GetRowCellValue(i, "CustomerId")
                            Dim config = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                            Dim pbconnection As New MySqlConnection("server=" & config.ServerIp & ";user=asistan;database=phonebook;port=" & config.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                            Dim sql As String = "Update Customers set SentSms=1 Where RecId=@CustomerId"
                            Dim cmd As New MySqlCommand(sql, pbconnection)
                            cmd.Parameters.AddWithValue("@CustomerId", _CustomerId)
                            pbconnection.Open()
                            cmd.ExecuteNonQuery()
                            pbconnection.Close()

                            Dim fileAccount As String = ""
                            Dim _FileNo As String = publicitems.ChkNullString(dgvOto.GetRowCellValue(i, "FileNo"), "")
                            Dim _Name As String = publicitems.ChkNullString(dgvOto.GetRowCellValue(i, "Name0"), "")
                            Dim _Phone As String = publicitems.ChkNullString(dgvOto.GetRowCellValue(i, "Phone0"), "")
                            Dim newmsg = Replace(Replace(sms.txtMessage.Text, "[FileNo]", _FileNo), "[Name]", _Name)

                            Dim sqlNoteConnection As New MySqlConnection("server=" & config.ServerIp & ";user=asistan;database=phonebook;port=" & config.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                            Dim SqlNote As String = "INSERT INTO CustomerNotes(CustomerId,FileAccount,Agent,AgentNumber,Note,Phone,IsPhoneCall,NoteType) Values(@CustomerId,@FileAccount,@Agent,@AgentNumber,@Note,@Phone,1,3)"
                            Dim cmdNote As New MySqlCommand(SqlNote, sqlNoteConnection)
                            cmdNote.Parameters.AddWithValue("@CustomerId", _CustomerId)
                            cmdNote.Parameters.AddWithValue("@FileAccount", fileAccount)
                            cmdNote.Parameters.AddWithValue("@Agent", publicitems.AgentName)
                            cmdNote.Parameters.AddWithValue("@AgentNumber", publicitems.AgentNumber)
                            cmdNote.Parameters.AddWithValue("@Note", "SMS Gönderildi - " & _Phone & " " & vbNewLine & newmsg)
                            cmdNote.Parameters.AddWithValue("@Phone", _Phone)
                            ' The note is logged both before and after the insert, so a log entry
                            ' with no matching follow-up shows where the insert failed.
                            Log.Information("btnSendSms_Click yapılırken not ekleniyor 219 CustomerId : {CustomerId} FileAccount : {FileAccount} Agent : {Agent} AgentNumber : {AgentNumber} Note : {Note} Phone : {Phone}", _CustomerId, fileAccount, publicitems.AgentName, publicitems.AgentNumber, "SMS Gönderildi - " & _Phone & " " & vbNewLine & newmsg, _Phone)
                            sqlNoteConnection.Open()
                            cmdNote.ExecuteNonQuery()
                            sqlNoteConnection.Close()
                            Log.Information("btnSendSms_Click yapılırken not eklendi 219 CustomerId : {CustomerId} FileAccount : {FileAccount} Agent : {Agent} AgentNumber : {AgentNumber} Note : {Note} Phone : {Phone}", _CustomerId, fileAccount, publicitems.AgentName, publicitems.AgentNumber, "SMS Gönderildi - " & _Phone & " " & vbNewLine & newmsg, _Phone)
                        Next
                    Catch ex As Exception
                        ' One Try covers the whole loop, so the first failure skips all remaining
                        ' rows but is only logged. The "Gönderildi" box below still appears.
                        Log.Error("btnSendSms_Click yapılırken hata oluştu 219 {ex}", ex.ToString)
                    End Try
                    MessageBox.Show("Gönderildi", "Sms", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show(response, "Sms", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        Else
            ' This path is reached when the filter leaves no visible rows; nothing is sent or
            ' logged.
            MessageBox.Show("Mesaj gönderilecek kayıt bulunamadı.", "Sms Gönder", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

End Class
