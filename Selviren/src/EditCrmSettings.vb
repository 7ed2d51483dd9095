' Shows and edits one row of CRM settings (RecId=1) kept in a MySQL table, then writes the row
' back when OK is pressed. Load fills the file-scope combo first and then calls bind, which copies
' the columns into the text boxes, check boxes and combo. btnOk_Click writes every control back
' with one parameterised UPDATE, reloads the shared settings through publicitems.LoadSettings and
' closes with DialogResult.OK. Flags are stored as the strings "True" and "False". Option Compare
' Text makes those checks case-insensitive, as well as the "Anonim" check.
Option Compare Text

Imports DevExpress.XtraEditors
Imports MySql.Data.MySqlClient
Imports Model.Servis
Imports Model.Dto.Config

Public Class EditCrmSettings

    ''' <summary>
    ''' The three combo items must be added before bind runs, because bind selects by index. Their
    ''' order is what gets stored: for example, "Kendi Föyleri" at index 2 is saved as ShowFiles=2.
    ''' Reordering these items changes the meaning of rows already saved.
    ''' </summary>
    Private Sub EditCustomer_Load(sender As Object, e As EventArgs) Handles Me.Load
        ddlFiles.Properties.Items.Add(New CmbItem("Tüm Föyler", 0))
        ddlFiles.Properties.Items.Add(New CmbItem("Grup Föyleri", 1))
        ddlFiles.Properties.Items.Add(New CmbItem("Kendi Föyleri", 2))
        ddlFiles.SelectedIndex = 0
        bind()
    End Sub

    ''' <summary>
    ''' Reads both server address and port from the application config on every call, so a config
    ''' change takes effect the next time the form opens.
    ''' </summary>
    Private Sub bind()
        Dim ayarlar As UygulamaConfig = AyarServis.SelvirenAyarlarınıOku()
        Dim cnn As New MySqlConnection("server=" & ayarlar.ServerIp & ";user=asistan;database=phonebook;port=" & ayarlar.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
        Dim str As String = "Select * from CrmSettings Where RecId=1"
        Dim cmd As New MySqlCommand(str, cnn)
        cnn.Open()
        ' The Finally block closes the connection even when reading or converting a column throws.
        Try
        Dim dr As MySqlDataReader = cmd.ExecuteReader()
        ' With no RecId=1 row, the controls keep their designer defaults and index 0 from Load.
        If dr.Read() Then
            txtCompanyName.Text = publicitems.ChkNullString(dr("CompanyName"), "")
            ' Locks the company name once it holds a real value. An empty name or "Anonim" (in any
            ' letter case) stays editable. The locked text is still written back on OK.
            If Not txtCompanyName.Text = "" And Not txtCompanyName.Text = "Anonim" Then
                txtCompanyName.Enabled = False
            End If
            txtFormVersion.Text = publicitems.ChkNullString(dr("FormVersion"), "")
            txtCrmApplicationPath.Text = publicitems.ChkNullString(dr("CrmApplicationPath"), "")
            ' The flag checks only ever tick a box. Any stored value other than "True", including
            ' NULL (turned into ""), leaves the box in its designer state.
            If publicitems.ChkNullString(dr("ForceNotes"), "") = "True" Then
                chkForceNotes.Checked = True
            End If
            If publicitems.ChkNullString(dr("PromiseAgent"), "") = "True" Then
                chkPromiseAgent.Checked = True
            End If
            ' A NULL ShowFiles becomes "0" and so selects "Tüm Föyler". A non-numeric value makes
            ' CInt throw. A number outside 0–2 is not a valid index for the three items.
            ddlFiles.SelectedIndex = CInt(publicitems.ChkNullString(dr("ShowFiles"), CStr(0)))
            If publicitems.ChkNullString(dr("CrmIncomingBusyEvent"), "") = "True" Then
                chkCrmIncomingBusyEvent.Checked = True
            End If
            If publicitems.ChkNullString(dr("CrmIncomingCanceledEvent"), "") = "True" Then
                chkCrmIncomingCanceledEvent.Checked = True
            End If
            If publicitems.ChkNullString(dr("CrmIncomingEndEvent"), "") = "True" Then
                chkCrmIncomingEndEvent.Checked = True
            End If
            If publicitems.ChkNullString(dr("CrmIncomingErrorEvent"), "") = "True" Then
                chkCrmIncomingErrorEvent.Checked = True
            End If
            If publicitems.ChkNullString(dr("CrmIncomingRingingEvent"), "") = "True" Then
                chkCrmIncomingRingingEvent.Checked = True
            End If
            If publicitems.ChkNullString(dr("CrmIncomingStartEvent"), "") = "True" Then
                chkCrmIncomingStartEvent.Checked = True
            End If
            If publicitems.ChkNullString(dr("CrmOutgoingBusyEvent"), "") = "True" Then
                chkCrmOutgoingBusyEvent.Checked = True
            End If
            If publicitems.ChkNullString(dr("CrmOutgoingCanceledEvent"), "") = "True" Then
                chkCrmOutgoingCanceledEvent.Checked = True
            End If
            If publicitems.ChkNullString(dr("CrmOutgoingEndEvent"), "") = "True" Then
                chkCrmOutgoingEndEvent.Checked = True
            End If
            If publicitems.ChkNullString(dr("CrmOutgoingErrorEvent"), "") = "True" Then
                chkCrmOutgoingErrorEvent.Checked = True
            End If
            If publicitems.ChkNullString(dr("CrmOutgoingRingingEvent"), "") = "True" Then
                chkCrmOutgoingRingingEvent.Checked = True
            End If
            If publicitems.ChkNullString(dr("CrmOutgoingStartEvent"), "") = "True" Then
                chkCrmOutgoingStartEvent.Checked = True
            End If
            If publicitems.ChkNullString(dr("CrmOutgoingCanceledEvent"), "") = "True" Then
                chkCrmOutgoingCanceledEvent.Checked = True
            End If
        End If
        Finally
            cnn.Close()
        End Try
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        Dim ayarlar As UygulamaConfig = AyarServis.SelvirenAyarlarınıOku()
        Dim cnn As New MySqlConnection("server=" & ayarlar.ServerIp & ";user=asistan;database=phonebook;port=" & ayarlar.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
        ' Every column is written on each save, so every control has to hold the intended value.
        ' This is why bind must have run before OK can be pressed.
        Dim str As String = "Update CrmSettings set CompanyName=@CompanyName,FormVersion=@FormVersion,CrmApplicationPath=@CrmApplicationPath,ForceNotes=@ForceNotes,PromiseAgent=@PromiseAgent,CrmIncomingBusyEvent=@CrmIncomingBusyEvent,CrmIncomingCanceledEvent=@CrmIncomingCanceledEvent,CrmIncomingEndEvent=@CrmIncomingEndEvent,CrmIncomingErrorEvent=@CrmIncomingErrorEvent,CrmIncomingRingingEvent=@CrmIncomingRingingEvent,CrmIncomingStartEvent=@CrmIncomingStartEvent,CrmOutgoingBusyEvent=@CrmOutgoingBusyEvent,CrmOutgoingCanceledEvent=@CrmOutgoingCanceledEvent,CrmOutgoingEndEvent=@CrmOutgoingEndEvent,CrmOutgoingErrorEvent=@CrmOutgoingErrorEvent,CrmOutgoingRingingEvent=@CrmOutgoingRingingEvent,CrmOutgoingStartEvent=@CrmOutgoingStartEvent,ShowFiles=@ShowFiles Where RecId=1 "
        Dim cmd As New MySqlCommand(str, cnn)
        cmd.Parameters.AddWithValue("@CompanyName", txtCompanyName.Text)
        cmd.Parameters.AddWithValue("@FormVersion", txtFormVersion.Text)
        cmd.Parameters.AddWithValue("@CrmApplicationPath", txtCrmApplicationPath.Text)
        ' Writes the same "True"/"False" strings that bind compares against, so a saved box reads
        ' back ticked.
        cmd.Parameters.AddWithValue("@ForceNotes", IIf(chkForceNotes.Checked, "True", "False"))
        cmd.Parameters.AddWithValue("@PromiseAgent", IIf(chkPromiseAgent.Checked, "True", "False"))
        cmd.Parameters.AddWithValue("@CrmIncomingBusyEvent", IIf(chkCrmIncomingBusyEvent.Checked, "True", "False"))
        cmd.Parameters.AddWithValue("@CrmIncomingCanceledEvent", IIf(chkCrmIncomingCanceledEvent.Checked, "True", "False"))
        cmd.Parameters.AddWithValue("@CrmIncomingEndEvent", IIf(chkCrmIncomingEndEvent.Checked, "True", "False"))
        cmd.Parameters.AddWithValue("@CrmIncomingErrorEvent", IIf(chkCrmIncomingErrorEvent.Checked, "True", "False"))
        cmd.Parameters.AddWithValue("@CrmIncomingRingingEvent", IIf(chkCrmIncomingRingingEvent.Checked, "True", "False"))
        cmd.Parameters.AddWithValue("@CrmIncomingStartEvent", IIf(chkCrmIncomingStartEvent.Checked, "True", "False"))
        cmd.Parameters.AddWithValue("@CrmOutgoingBusyEvent", IIf(chkCrmOutgoingBusyEvent.Checked, "True", "False"))
        cmd.Parameters.AddWithValue("@CrmOutgoingCanceledEvent", IIf(chkCrmOutgoingCanceledEvent.Checked, "True", "False"))
        cmd.Parameters.AddWithValue("@CrmOutgoingEndEvent", IIf(chkCrmOutgoingEndEvent.Checked, "True", "False"))
        cmd.Parameters.AddWithValue("@CrmOutgoingErrorEvent", IIf(chkCrmOutgoingErrorEvent.Checked, "True", "False"))
        cmd.Parameters.AddWithValue("@CrmOutgoingRingingEvent", IIf(chkCrmOutgoingRingingEvent.Checked, "True", "False"))
        cmd.Parameters.AddWithValue("@CrmOutgoingStartEvent", IIf(chkCrmOutgoingStartEvent.Checked, "True", "False"))
        ' Saves the combo's position rather than the CmbItem value, matching the index-based read
        ' in bind.
        cmd.Parameters.AddWithValue("@ShowFiles", ddlFiles.SelectedIndex)
        cnn.Open()
        ' If the UPDATE throws, the steps below do not run: the exception leaves the handler, the
        ' settings are not reloaded and the form stays open.
        cmd.ExecuteNonQuery()
        cnn.Close()
        ' Reloads the settings only after the database write, so the shared copy reflects the row
        ' just saved.
        publicitems.LoadSettings()
        ' Lets a caller using ShowDialog tell that a save took place. Closing without OK leaves
        ' the row unchanged.
        DialogResult = DialogResult.OK
        Close()
    End Sub
End Class
