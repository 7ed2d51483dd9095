' Edits or creates one row of the TcknSmsMessages table in a dialog. An Id above zero loads the
' row with that RecId and later updates it, while zero inserts a new row. Load fills the yes/no
' list, then bind reads the row and Calclen shows the length and credit figures, which refresh on
' every message edit. OK writes the name, the message and the chosen "true"/"false" value, then
' closes with DialogResult.OK. Option Compare Text makes string equality here ignore case.
Option Compare Text
Imports MySql.Data.MySqlClient
Imports Model.Dto.Config
Imports Model.Servis
Public Class EditTcknSms
    ''' <summary>
    ''' Must be set by the caller before the form loads, since bind reads it during Load; the
    ''' default 0 means a new record.
    ''' </summary>
    Public Id As Integer = 0
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub EditCustomer_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Display text and stored value differ: "Evet" stores "true" and "Hayır" stores "false".
        ddlfixed.Properties.Items.Add(New CmbItem2("Evet", "true"))
        ddlfixed.Properties.Items.Add(New CmbItem2("Hayır", "false"))
        ddlfixed.SelectedIndex = 0

        bind()
        Calclen()

    End Sub
    Private Sub bind()
        If Id > 0 Then
            Dim cfg = AyarServis.SelvirenAyarlarınıOku()
            Dim mySqlConnection As New MySqlConnection("server=" & cfg.ServerIp & ";user=asistan;database=phonebook;port=" & cfg.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
            Dim sqlKomut As String = "Select * from TcknSmsMessages Where RecId=@RecId"
            Dim sqlCmd As New MySqlCommand(sqlKomut, mySqlConnection)

            sqlCmd.Parameters.AddWithValue("@RecId", Id)
            mySqlConnection.Open()

            Dim dr As MySqlDataReader = sqlCmd.ExecuteReader()
            If dr.Read() Then
                txtName.Text = ChkNullString(dr("name"), "")
                txtMessage.Text = ChkNullString(dr("message"), "")
                For Each item As CmbItem2 In ddlfixed.Properties.Items
                    ' Under Option Compare Text a stored "True" still selects "Evet"; if nothing
                    ' matches, the index 0 set in Load stays selected.
                    If item.Value = ChkNullString(dr("fixed"), "true") Then
                        ddlfixed.SelectedItem = item
                        Exit For
                    End If
                Next
            End If
            mySqlConnection.Close()
        Else
            ddlfixed.SelectedIndex = 0
        End If

    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        If Id > 0 Then
            Dim cfg = AyarServis.SelvirenAyarlarınıOku()
            Dim mySqlConnection As New MySqlConnection("server=" & cfg.ServerIp & ";user=asistan;database=phonebook;port=" & cfg.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
            ' Only the row whose RecId equals Id changes.
            Dim sqlKomut As String = "Update TcknSmsMessages set name=@name,fixed=@fixed,message=@message Where RecId=@RecId "
            Dim sqlCmd As New MySqlCommand(sqlKomut, mySqlConnection)


            ' SelectedItem is not Nothing here, because Load selects index 0 and bind only
            ' switches it to another list item.
            sqlCmd.Parameters.AddWithValue("@fixed", ddlfixed.SelectedItem.Value)
            sqlCmd.Parameters.AddWithValue("@name", txtName.Text)
            sqlCmd.Parameters.AddWithValue("@message", txtMessage.Text)
            sqlCmd.Parameters.AddWithValue("@RecId", Id)
            mySqlConnection.Open()
            sqlCmd.ExecuteNonQuery()
            mySqlConnection.Close()
            ' The caller can treat OK as a signal that a row was written and refresh its view.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            Dim cfg = AyarServis.SelvirenAyarlarınıOku()
            Dim mySqlConnection As New MySqlConnection("server=" & cfg.ServerIp & ";user=asistan;database=phonebook;port=" & cfg.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
            Dim sqlKomut As String = "INSERT INTO TcknSmsMessages(fixed,name,message) Values(@fixed,@name,@message)"
            Dim sqlCmd As New MySqlCommand(sqlKomut, mySqlConnection)
            sqlCmd.Parameters.AddWithValue("@fixed", ddlfixed.SelectedItem.Value)
            sqlCmd.Parameters.AddWithValue("@name", txtName.Text)
            sqlCmd.Parameters.AddWithValue("@message", txtMessage.Text)
            mySqlConnection.Open()
            sqlCmd.ExecuteNonQuery()
            mySqlConnection.Close()
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub txtMessage_EditValueChanged(sender As Object, e As EventArgs) Handles txtMessage.EditValueChanged
        Calclen()
    End Sub
    Private Sub Calclen()
        ' Credit is counted for the message plus the 5-character " B270" suffix, so the figure
        ' matches the text with that suffix appended.
        lblKreditInfo.Text = "Mesaj Kredisi : " & CountMessageCredit(txtMessage.Text & " B270")
        ' The +5 is the same suffix, so a 155-character message shows 160.
        lblLenInfo.Text = "Mesaj Uzunluğu : " & (txtMessage.Text.Length + 5)
    End Sub
End Class
