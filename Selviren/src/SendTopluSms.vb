Imports MySql.Data.MySqlClient

Public Class SendTopluSms

    ''' <summary>
    ''' Each loader catches and shows its own errors, so a failed header query still lets the
    ''' template list load and select.
    ''' </summary>
    Private Sub SendTopluSms_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The headers come first, so a template can select its own header among them.
        bindheaders()
        ReadData()
    End Sub

    ''' <summary>
    ''' Reads the single CrmSettings row with RecId 1 and adds its three header columns to txtHeader
    ''' in column order, skipping any that ChkNullString turns into an empty string. With values A,
    ''' NULL, B the list becomes A, B. Equal values in two columns are added twice. When the row is
    ''' missing, the list stays empty and nothing is selected.
    ''' </summary>
    Private Sub bindheaders()
        Try
            Dim config As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
            Dim myConn As New MySqlConnection("server=" & config.ServerIp & ";user=asistan;database=phonebook;port=" & config.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
            Dim myCmd As New MySqlCommand("Select SmsHeader, SmsHeader2, SmsHeader3 from CrmSettings Where RecId=1", myConn)
            myConn.Open()
            Dim myReader As MySqlDataReader = myCmd.ExecuteReader()
            If myReader.Read Then
                For Each column As String In {"SmsHeader", "SmsHeader2", "SmsHeader3"}
                    If ChkNullString(myReader.Item(column), "") <> "" Then
                        txtHeader.Properties.Items.Add(ChkNullString(myReader.Item(column), ""))
                    End If
                Next
            End If
            myConn.Close()
            ' This default can be replaced right afterwards by the header of the first template
            ' that ReadData selects.
            If txtHeader.Properties.Items.Count > 0 Then
                txtHeader.SelectedIndex = 0
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Fills ddlSms with one CmbSmsItem per SmsMessages row, ordered by name. A NULL or non-numeric
    ''' RecId makes the cast throw; rows read before that one stay in the list, and the error is
    ''' shown.
    ''' </summary>
    Private Sub ReadData()
        Try
            Dim config As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
            Dim myConn As New MySqlConnection("server=" & config.ServerIp & ";user=asistan;database=phonebook;port=" & config.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
            Dim myCmd As New MySqlCommand("Select * FROM SmsMessages Order By name", myConn)
            myConn.Open()
            Dim rd As MySqlDataReader = myCmd.ExecuteReader()
            While rd.Read()
                ' When fixed is missing, it falls back to "true", so that template opens with the
                ' message box locked.
                ddlSms.Properties.Items.Add(New CmbSmsItem(CType(rd.Item("RecId"), Integer), ChkNullString(rd.Item("name"), ""), ChkNullString(rd.Item("fixed"), "true"), ChkNullString(rd.Item("header"), ""), ChkNullString(rd.Item("message"), "")))
            End While
            myConn.Close()
            ' Setting index 0 raises SelectedIndexChanged, which copies the first template into
            ' the header and message editors.
            If ddlSms.Properties.Items.Count > 0 Then
                ddlSms.SelectedIndex = 0
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Only the exact string "false" unlocks the message editor; "False", an empty value or any
    ''' other text keeps it read-only.
    ''' </summary>
    Private Sub ddlSms_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddlSms.SelectedIndexChanged
        Dim sms As CmbSmsItem = TryCast(ddlSms.SelectedItem, CmbSmsItem)
        If sms Is Nothing Then Exit Sub
        ' The placeholders stay in the text; the caller fills them in for each customer.
        txtMessage.Text = sms._message
        If sms._header <> "" Then
            ' A template header that is not among the CrmSettings headers is appended, so
            ' txtHeader can hold more than three entries. The Contains check stops a header from
            ' being added again when the same template is picked twice.
            If Not txtHeader.Properties.Items.Contains(sms._header) Then
                txtHeader.Properties.Items.Add(sms._header)
            End If
            txtHeader.SelectedItem = sms._header
        End If
        ' A fixed template ("true") is sent as written.
        txtMessage.Enabled = (sms._fixed = "false")
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        ' Text made only of spaces counts as empty. Because Or does not short-circuit, both fields
        ' are trimmed and tested.
        If txtHeader.Text.Trim = "" Or txtMessage.Text.Trim = "" Then
            MessageBox.Show("Lütfen tüm alanları doldurunuz.")
            Exit Sub
        End If
        ' OK is only set once both fields pass the check; Cancel closes without any check.
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

    Private Sub txtMessage_EditValueChanged(sender As Object, e As EventArgs) Handles txtMessage.EditValueChanged
        lblKreditInfo.Text = "Mesaj Kredisi : " & publicitems.CountMessageCredit(txtMessage.Text)
        ' Runs on every edit, including the text that a template selection puts in. The length
        ' label shows the counted length followed by the literal text " + 5".
        lblLenInfo.Text = "Mesaj Uzunluğu : " & publicitems.CountMessageLen(txtMessage.Text) & " + 5"
    End Sub
End Class
