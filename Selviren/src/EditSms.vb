' Edits or creates one SmsMessages row in a MySQL database through a dialog. On load it fills the
' yes/no "fixed" list, then the header list from CrmSettings, then the stored row when Id is
' positive. The order matters because bind can only select items that already exist. OK either
' updates the row whose RecId equals Id or inserts a new one, then closes with DialogResult.OK;
' Cancel closes with Cancel. Each database step opens its own connection from the application
' settings and closes it in a Finally block.
Option Compare Text
Imports DevExpress.XtraEditors
Imports MySql.Data.MySqlClient
Public Class EditSms
    ''' <summary>
    ''' Zero means a new message and any positive value is the RecId of the row to edit. The caller
    ''' must set it before the form loads, because bind and btnOk_Click both branch on it.
    ''' </summary>
    Public Id As Integer = 0

    Private Sub EditCustomer_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The Value strings "true" and "false" are what gets written to the fixed column, and bind
        ' matches against them.
        ddlfixed.Properties.Items.Add(New CmbItem2("Evet", "true"))
        ddlfixed.Properties.Items.Add(New CmbItem2("Hayır", "false"))
        ddlfixed.SelectedIndex = 0

        ' Headers are loaded before bind so that a stored header can be selected. Calclen runs
        ' last so the labels match the loaded message text.
        bindheaders()
        bind()
        Calclen()
    End Sub

    Private Sub bindheaders()

        Dim config As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
        Dim strConnection As String = "server=" & config.ServerIp & ";user=asistan;database=phonebook;port=" & config.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5"
        Dim myConn As New MySqlConnection(strConnection)
        ' Only the settings row with RecId 1 is read. Each of its three header columns is added
        ' only when non-empty, so the list ends up with zero to three entries.
        Dim StrSql As String = "Select * from CrmSettings Where RecId=1"

        Dim myCmd As New MySqlCommand(StrSql, myConn)
        Try
        myConn.Open()

        Dim myReader As MySqlDataReader = myCmd.ExecuteReader()
        If myReader.Read Then

            If publicitems.ChkNullString(myReader.Item("SmsHeader"), "") <> "" Then
                ddlHeaders.Properties.Items.Add(publicitems.ChkNullString(myReader.Item("SmsHeader"), ""))
            End If

            If publicitems.ChkNullString(myReader.Item("SmsHeader2"), "") <> "" Then
                ddlHeaders.Properties.Items.Add(publicitems.ChkNullString(myReader.Item("SmsHeader2"), ""))
            End If

            If publicitems.ChkNullString(myReader.Item("SmsHeader3"), "") <> "" Then
                ddlHeaders.Properties.Items.Add(publicitems.ChkNullString(myReader.Item("SmsHeader3"), ""))
            End If


        End If
        Finally
        myConn.Close()
        End Try
    End Sub

    Private Sub bind()
        If Id > 0 Then
            Dim config As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
            Dim strConnection As String = "server=" & config.ServerIp & ";user=asistan;database=phonebook;port=" & config.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5"
            Dim myConn As New MySqlConnection(strConnection)
            Dim StrSql As String = "Select * from SmsMessages Where RecId=@RecId"
            Dim myCmd As New MySqlCommand(StrSql, myConn)
            myCmd.Parameters.AddWithValue("@RecId", Id)
            Try
            myConn.Open()

            Dim myReader As MySqlDataReader = myCmd.ExecuteReader()

            If myReader.Read Then

                txtName.Text = publicitems.ChkNullString(myReader.Item("name"), "")
                txtMessage.Text = publicitems.ChkNullString(myReader.Item("message"), "")

                For Each item As CmbItem2 In ddlfixed.Properties.Items
                    ' Option Compare Text makes this comparison case-insensitive, so a stored
                    ' "TRUE" still selects the "Evet" item. When the column is null, "true" is
                    ' passed as the fallback.
                    If item.Value() = publicitems.ChkNullString(myReader.Item("fixed"), "true") Then
                        ddlfixed.SelectedItem = item
                        Exit For
                    End If
                Next

                ' The stored header is assigned as a string. When the column is null, the first
                ' header in the list is used instead, or "" if the list is empty.
                ddlHeaders.SelectedItem = publicitems.ChkNullString(myReader.Item("header"), If(ddlHeaders.Properties.Items.Count > 0, ddlHeaders.Properties.Items(0), ""))

            End If
            Finally
            myConn.Close()
            End Try
        Else
            ' A new message starts with the first configured header selected.
            ddlHeaders.SelectedIndex = 0
        End If

    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        If Id > 0 Then
            Dim config As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
            Dim strConnection As String = "server=" & config.ServerIp & ";user=asistan;database=phonebook;port=" & config.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5"
            Dim myConn As New MySqlConnection(strConnection)
            Dim StrSql As String = "Update SmsMessages set name=@name,fixed=@fixed,message=@message,header=@header Where RecId=@RecId "
            Dim myCmd As New MySqlCommand(StrSql, myConn)
            ' SelectedItem is typed as Object, so Value() is resolved at run time on the CmbItem2
            ' instance.
            myCmd.Parameters.AddWithValue("@fixed", ddlfixed.SelectedItem.Value())
            myCmd.Parameters.AddWithValue("@name", txtName.Text)
            myCmd.Parameters.AddWithValue("@message", txtMessage.Text)
            ' The selected item itself, one of the header strings, is passed as the parameter
            ' value.
            myCmd.Parameters.AddWithValue("@header", ddlHeaders.SelectedItem)
            myCmd.Parameters.AddWithValue("@RecId", Id)
            Try
            myConn.Open()

            myCmd.ExecuteNonQuery()

            Finally
            myConn.Close()
            End Try
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()

        Else
            Dim config As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
            Dim strConnection As String = "server=" & config.ServerIp & ";user=asistan;database=phonebook;port=" & config.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5"
            Dim myConn As New MySqlConnection(strConnection)
            ' No RecId is supplied, so the database assigns one to the new row.
            Dim StrSql As String = "INSERT INTO SmsMessages(fixed,name,message,header) Values(@fixed,@name,@message,@header)"
            Dim myCmd As New MySqlCommand(StrSql, myConn)
            myCmd.Parameters.AddWithValue("@fixed", ddlfixed.SelectedItem.Value())
            myCmd.Parameters.AddWithValue("@name", txtName.Text)
            myCmd.Parameters.AddWithValue("@message", txtMessage.Text)
            myCmd.Parameters.AddWithValue("@header", ddlHeaders.SelectedItem)
            Try
            myConn.Open()
            myCmd.ExecuteNonQuery()
            Finally
            myConn.Close()
            End Try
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
        lblKreditInfo.Text = "Mesaj Kredisi : " & publicitems.CountMessageCredit(txtMessage.Text)
        ' The " + 5" is appended as literal label text and is not added to the computed length.
        lblLenInfo.Text = "Mesaj Uzunluğu : " & publicitems.CountMessageLen(txtMessage.Text) & " + 5"
    End Sub
End Class
