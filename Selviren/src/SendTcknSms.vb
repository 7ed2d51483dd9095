Imports MySql.Data.MySqlClient

Public Class SendTcknSms

    ''' <summary>
    ''' The template list is filled once, when the form loads. ReadData only appends, so calling it
    ''' a second time would list each template twice.
    ''' </summary>
    Private Sub SendTcknSms_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ReadData()
    End Sub

    ''' <summary>
    ''' Adds one CmbTcSmsItem per TcknSmsMessages row, ordered by name. A null name or message
    ''' becomes empty, and a null fixed flag becomes "true", so a template without a flag is locked.
    ''' Any exception is shown in full, and the items added before it stay in the list.
    ''' </summary>
    Private Sub ReadData()
        Try
            Dim config As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
            Dim myConn As New MySqlConnection("server=" & config.ServerIp & ";user=asistan;database=phonebook;port=" & config.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
            Dim myCmd As New MySqlCommand("Select * FROM TcknSmsMessages Order By name", myConn)
            myConn.Open()
            Dim rd As MySqlDataReader = myCmd.ExecuteReader()
            While rd.Read()
                ddlSms.Properties.Items.Add(New CmbTcSmsItem(CType(rd.Item("RecId"), Integer), ChkNullString(rd.Item("name"), ""), ChkNullString(rd.Item("fixed"), "true"), ChkNullString(rd.Item("message"), "")))
            End While
            myConn.Close()
            ' Selecting index 0 raises SelectedIndexChanged, which copies the first template into
            ' txtMessage. An empty table leaves the list unselected and the message box unchanged.
            If ddlSms.Properties.Items.Count > 0 Then
                ddlSms.SelectedIndex = 0
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub ddlSms_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddlSms.SelectedIndexChanged
        ' TryCast gives Nothing for a cleared selection or for an entry that is not a
        ' CmbTcSmsItem, and the handler then leaves the text as it is.
        Dim sms As CmbTcSmsItem = TryCast(ddlSms.SelectedItem, CmbTcSmsItem)
        If sms Is Nothing Then Exit Sub
        ' The placeholders stay in the text; the caller fills them in for each customer.
        txtMessage.Text = sms._message
        ' A fixed template ("true") is sent as written.
        txtMessage.Enabled = (sms._fixed = "false")
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        ' Trim makes a message made only of spaces count as empty, so it is refused.
        If txtMessage.Text.Trim = "" Then
            MessageBox.Show("Lütfen tüm alanları doldurunuz.")
            Exit Sub
        End If
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

    Private Sub txtMessage_EditValueChanged(sender As Object, e As EventArgs) Handles txtMessage.EditValueChanged
        ' Counted with the " B270" suffix the provider adds, as EditTcknSms does.
        lblKreditInfo.Text = "Mesaj Kredisi : " & publicitems.CountMessageCredit(txtMessage.Text & " B270")
        ' The +5 covers the same five-character suffix " B270" that the credit count includes, so
        ' an empty message shows a length of 5.
        lblLenInfo.Text = "Mesaj Uzunluğu : " & (txtMessage.Text.Length + 5)
    End Sub
End Class
