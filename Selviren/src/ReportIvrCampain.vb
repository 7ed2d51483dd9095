' Shows the items of one IVR campaign in a grid and lets the user export, delete, recreate or text
' them. The caller sets Id before the form loads. Load restores the saved grid layout, reads the
' campaign name into ReportName, titles the tab with it and fills the grid. Closing the form saves
' the layout again. Every database step reads the settings again and opens its own MySQL
' connection. Option Compare Text makes the = string comparisons in this file case-insensitive.
Option Compare Text
Public Class ReportIvrCampain

    ''' <summary>
    ''' Each recreate button sets this to "Ivr" or "Oto" to record which one was used.
    ''' </summary>
    Public Recreate As String = "Ivr"
    ''' <summary>
    ''' Campaign key that the name query and the item query both filter on, so it must be set before
    ''' Load runs.
    ''' </summary>
    Public Id As Integer = 0
    ''' <summary>
    ''' Load replaces this with the campaign title, which then serves as the tab caption and the
    ''' default export file name.
    ''' </summary>
    Public ReportName As String = "Rapor"

    Private Sub ReportIvrCampain_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        SaveLayout()
    End Sub

    Private Sub EditIvr_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' GetReportName must run before the tab caption is set, because it is what fills
        ' ReportName.
        LoadLayout()
        GetReportName()
        XtraTabPage1.Text = ReportName
        FillReport()
    End Sub

    Private Sub SaveLayout()
        ' The registry path includes _Version, so each version keeps its own grid layout, and
        ' LoadLayout reads the same key.
        dgvIvr.SaveLayoutToRegistry("HKEY_CURRENT_USER\Software\selvirenv" & _Version & "\Layout\IvrReport")
    End Sub
    Private Sub LoadLayout()
        dgvIvr.RestoreLayoutFromRegistry("HKEY_CURRENT_USER\Software\selvirenv" & _Version & "\Layout\IvrReport")
    End Sub

    Private Sub FillReport()
        Try
            ' The adapter opens and closes the connection itself during Fill. If any step throws,
            ' the grid keeps its previous data source.
            Dim _conf = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
            Dim cnnstr As String = "server=" + _conf.ServerIp + ";user=asistan;database=phonebook;port=" & _conf.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5"
            Dim connection = New MySql.Data.MySqlClient.MySqlConnection(cnnstr)

            Dim selectSql = "SELECT MCampainItemId,MCampainId,CustomerId,GroupName," +
                            "FileNo,Name0,Phone0,Phone1,Phone2,Agent,Duration,Result,CallCount0,CallCount1,CallCount2,CallDate,Total FROM MCampainItems where MCampainId=@MCampainId"
            Dim dataAdapter As New MySql.Data.MySqlClient.MySqlDataAdapter(selectSql, connection)

            ' A parameter is used instead of string concatenation, so Id is sent as a value rather
            ' than as SQL text.
            dataAdapter.SelectCommand.Parameters.AddWithValue("@MCampainId", Id)

            Dim ds As New DataSet
            ' Fill puts the result into ds.Tables(0), the first and only table, which is then
            ' bound to the grid.
            dataAdapter.Fill(ds)

            dgIvr.DataSource = ds.Tables(0)
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Private Sub GetReportName()
        Dim campaignName As String = ""
        Try
            Dim _conf = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
            Dim cnnstr As String = "server=" + _conf.ServerIp + ";user=asistan;database=phonebook;port=" & _conf.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5"
            Dim connection = New MySql.Data.MySqlClient.MySqlConnection(cnnstr)

            Dim selectSql = "SELECT CampainName From MCampains Where MCampainId=@MCampainId"
            Dim cmd = New MySql.Data.MySqlClient.MySqlCommand(selectSql, connection)

            cmd.Parameters.AddWithValue("@MCampainId", Id)
            ' Unlike the adapter in FillReport, a command does not open its connection, so it is
            ' opened explicitly around ExecuteScalar.
            connection.Open()
            campaignName = CStr(cmd.ExecuteScalar)
            connection.Close()

        Catch ex As Exception

        End Try
        ' A missing campaign or a failed query leaves campaignName empty, giving " Raporu". A campaign named
        ' "Ocak" gives "Ocak Raporu".
        ReportName = campaignName & " Raporu"
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cntMenu_Click(sender As Object, e As EventArgs) Handles cntMenu.Click
        ' The sender is inspected late-bound. Export runs only when the focused view's name
        ' matches "dgvIvr", ignoring case under Option Compare Text.
        If sender.sourcecontrol.focusedview.Name = "dgvIvr" Then
            Dim s As New SaveFileDialog With {.Title = "Kaydet", .DefaultExt = "xlsx", .FileName = ReportName, .Filter = "XLSX Dosyaları (*.xlsx)|*.xlsx"}
            Dim dgr As DialogResult = s.ShowDialog
            If dgr = DialogResult.OK Then
                dgvIvr.OptionsPrint.ExpandAllDetails = True
                dgvIvr.OptionsPrint.AutoWidth = True
                ' Grids above 65000 rows use the data-aware exporter, so 70000 rows export
                ' DataAware and 500 rows export WYSIWYG. DefaultExportType is a global setting and
                ' stays in effect for later exports.
                If dgvIvr.RowCount > 65000 Then
                    DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware
                Else
                    DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG
                End If
                dgvIvr.ExportToXlsx(s.FileName)
            End If

        End If
    End Sub

    Private Sub bntRecreate_Click(sender As Object, e As EventArgs) Handles bntRecreate.Click
        ' Before Close and before the edit form opens, Recreate records that the IVR editor was
        ' chosen.
        Recreate = "Ivr"
        Me.Close()
        Dim fm As New EditIvrCampain
        ' The new campaign is built from this report's rows through the passed grid view, so
        ' picking customers is turned off.
        fm.btnSelectCustomers.Enabled = False
        fm.dgv = dgvIvr
        fm.RecreateCampaing()
        ' DoEvents handles pending window messages before the modal dialog starts.
        Application.DoEvents()
        Dim dresultx As DialogResult = fm.ShowDialog
        If dresultx = DialogResult.OK Then
            ' An OK from the editor is passed back as this form's DialogResult, so the caller can
            ' react to the new campaign.
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If

    End Sub

    Private Sub btnRecreate1_Click(sender As Object, e As EventArgs) Handles btnRecreate1.Click
        ' Same flow as bntRecreate_Click, but it opens EditOtoCampain and records "Oto".
        Recreate = "Oto"
        Me.Close()
        Dim fm As New EditOtoCampain
        fm.btnSelectCustomers.Enabled = False
        fm.dgv = dgvIvr
        fm.RecreateCampaing()
        Application.DoEvents()
        Dim dresultx As DialogResult = fm.ShowDialog
        If dresultx = DialogResult.OK Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub btnDeleteIvrCampaingitem_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles btnDeleteIvrCampaingitem.ButtonClick
        ' The grid row's button editor carries the item key as its EditValue, which is converted
        ' implicitly to Integer.
        Dim itemId As Integer = sender.EditValue
        Try
            ' The prompt warns that the running campaign only sees the deletion after it is
            ' stopped and started again.
            Dim dgr As DialogResult = MessageBox.Show("Bu kaydı silmek istediğinizden eminmisiniz.?" + vbLf + "Değişikliğin aktif olması için, Kampanyayı durdurup yeniden başlatmanız gerekir.", "Silme Onayı", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If dgr = DialogResult.Yes Then

                Dim _conf2 = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                Dim cnnstr2 As String = "server=" + _conf2.ServerIp + ";user=asistan;database=phonebook;port=" & _conf2.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5"
                Dim connection2 = New MySql.Data.MySqlClient.MySqlConnection(cnnstr2)

                Dim deleteSql = "Delete from MCampainItems Where MCampainItemId=@MCampainItemId"
                Dim cmd2 = New MySql.Data.MySqlClient.MySqlCommand(deleteSql, connection2)

                cmd2.Parameters.AddWithValue("@MCampainItemId", itemId)
                connection2.Open()
                cmd2.ExecuteNonQuery()
                connection2.Close()

                ' The grid is reloaded from the database, so the deleted row disappears.
                FillReport()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub

    Private Sub btnSendSms_Click(sender As Object, e As EventArgs) Handles btnSendSms.Click
        ' RowCount counts only the rows that pass the active filter, so only the visible rows are
        ' texted. The log line records the filter expression.
        If dgvIvr.RowCount > 0 Then
            Dim fm As New SendTopluSms
            fm.lblMsg.Text = "Toplam : " & dgvIvr.RowCount & " SMS gönderilecek."
            Dim dresult As DialogResult = fm.ShowDialog
            If dresult = DialogResult.OK Then
                LogDb("Toplu Sms Gönderme-Ivr", "Toplu Sms Gönderildi - Gönderilen Toplam Sms: " & dgvIvr.RowCount & " Sms Gönderilen Kayıtlar :" & dgvIvr.ActiveFilter.Expression)
                Dim phones As New SmsService.ArrayOfString
                Dim messages As New SmsService.ArrayOfString


                For i = 0 To dgvIvr.RowCount - 1
                    Dim dosyano As String
                    Dim tel As String
                    Dim name As String
                    Dim msg As String


                    dosyano = ChkNullString(dgvIvr.GetRowCellValue(i, "FileNo"), "")
                    tel = ChkNullString(dgvIvr.GetRowCellValue(i, "Phone0"), "")
                    name = ChkNullString(dgvIvr.GetRowCellValue(i, "Name0"), "")
                    ' Both placeholders are replaced case-insensitively in every occurrence. With
                    ' FileNo "12" and Name0 "ABC", the template "[name] dosya [FileNo]" becomes
                    ' "ABC dosya 12".
                    msg = Replace(Replace(fm.txtMessage.Text, "[FileNo]", dosyano, 1, -1, CompareMethod.Text), "[Name]", name, 1, -1, CompareMethod.Text)

                    ' phones and messages are parallel lists: phone i goes with message i, so both must
                    ' get exactly one entry per row.
                    phones.Add(tel)
                    messages.Add(msg)

                Next

                ' The first argument names the endpoint configuration, and the second sets the
                ' service address.
                Dim smsServisSoapClient As New SmsService.SmsService2SoapClient("SmsService2Soap", "https://sms.example/SmsService2.asmx")
                Dim result As String = smsServisSoapClient.SendSmsOneToOne(SmsUserName, SmsPassword, SmsHeader, phones, messages, "Yönetim")
                ' Success is judged by "OK" appearing in the reply, and String.Contains is
                ' case-sensitive. Any other reply is shown as an error and ends the handler with
                ' no database updates.
                If result.Contains("OK") Then
                    MessageBox.Show("Gönderildi", "Sms", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    Try
                        ' One Try wraps the whole loop. If a row throws, the loop stops without a
                        ' message: earlier rows keep their updates and later rows get none.
                        For i = 0 To dgvIvr.RowCount - 1

                            Dim customerId As String

                            customerId = CStr(dgvIvr.GetRowCellValue(i, "CustomerId"))

                            Dim _conf = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                            Dim cnnstr As String = "server=" + _conf.ServerIp + ";user=asistan;database=phonebook;port=" & _conf.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5"
                            Dim connection = New MySql.Data.MySqlClient.MySqlConnection(cnnstr)

                            ' Marks the customer as having received an SMS, keyed by the grid's
                            ' CustomerId.
                            Dim updateSql = "Update Customers set SentSms=1 Where RecId=@CustomerId"
                            Dim cmd = New MySql.Data.MySqlClient.MySqlCommand(updateSql, connection)

                            cmd.Parameters.AddWithValue("@CustomerId", customerId)

                            connection.Open()
                            cmd.ExecuteNonQuery()
                            connection.Close()

                            Dim fileAccount As String = ""
                            Dim dosyano As String
                            Dim name As String
                            Dim tel As String
                            Dim msg As String

                            dosyano = ChkNullString(dgvIvr.GetRowCellValue(i, "FileNo"), "")
                            name = ChkNullString(dgvIvr.GetRowCellValue(i, "Name0"), "")
                            tel = ChkNullString(dgvIvr.GetRowCellValue(i, "Phone0"), "")
                            ' The message is rebuilt with the same formula as in the send loop, so
                            ' the note stores the exact text that was sent.
                            msg = Replace(Replace(fm.txtMessage.Text, "[FileNo]", dosyano, 1, -1, CompareMethod.Text), "[Name]", name, 1, -1, CompareMethod.Text)

                            Dim cnnstr6 As String = "server=" + _conf.ServerIp + ";user=asistan;database=phonebook;port=" & _conf.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5"
                            Dim connection6 = New MySql.Data.MySqlClient.MySqlConnection(cnnstr6)
                            ' Each sent message is stored as a customer note with IsPhoneCall 1
                            ' and NoteType 3, and FileAccount is left empty.
                            Dim insertSQL6 = "INSERT INTO CustomerNotes(CustomerId,FileAccount,Agent,AgentNumber,Note,Phone,IsPhoneCall,NoteType) " &
                                                             "Values(@CustomerId,@FileAccount,@Agent,@AgentNumber,@Note,@Phone,1,3)"
                            Dim addcmd5 As New MySql.Data.MySqlClient.MySqlCommand(insertSQL6, connection6)

                            addcmd5.Parameters.AddWithValue("@CustomerId", customerId)
                            addcmd5.Parameters.AddWithValue("@FileAccount", fileAccount)
                            addcmd5.Parameters.AddWithValue("@Agent", AgentName)
                            addcmd5.Parameters.AddWithValue("@AgentNumber", AgentNumber)
                            addcmd5.Parameters.AddWithValue("@Note", "SMS Gönderildi - " & tel & " " & vbCrLf & msg)
                            addcmd5.Parameters.AddWithValue("@Phone", tel)

                            ' The insert is logged before and after it runs, so a "not ekleniyor"
                            ' entry with no matching "not eklendi" entry marks a failed insert.
                            Serilog.Log.Information("btnSendSms_Click yapılırken not ekleniyor CustomerId : {CustomerId} FileAccount : {FileAccount} Agent : {Agent} AgentNumber : {AgentNumber} Note : {Note} Phone : {Phone}", customerId, fileAccount, AgentName, AgentNumber, "SMS Gönderildi - " & tel & " " & vbCrLf & msg, tel)

                            connection6.Open()
                            addcmd5.ExecuteNonQuery()
                            connection6.Close()

                            Serilog.Log.Information("btnSendSms_Click yapılırken not eklendi CustomerId : {CustomerId} FileAccount : {FileAccount} Agent : {Agent} AgentNumber : {AgentNumber} Note : {Note} Phone : {Phone}", customerId, fileAccount, AgentName, AgentNumber, "SMS Gönderildi - " & tel & " " & vbCrLf & msg, tel)


                        Next

                    Catch ex As Exception

                    End Try

                Else
                    MessageBox.Show(result, "Sms", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

            End If
        Else
            ' The user is told when the filtered grid has no rows to send to.
            MessageBox.Show("Mesaj gönderilecek kayıt bulunamadı.", "Sms Gönder", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub


End Class
