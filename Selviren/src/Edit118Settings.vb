Imports Model.Servis
Imports MySql.Data.MySqlClient

Public Class Edit118Settings
    Private Sub Edit118Settings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        bind()
    End Sub

    ''' <summary>
    ''' Loads the 118 user name and password from CrmSettings row RecId 1; without that row the
    ''' boxes keep their current text.
    ''' </summary>
    Private Sub bind()
        Dim ayar = AyarServis.SelvirenAyarlarınıOku
        Dim sqlcon As New MySqlConnection("server=" & ayar.ServerIp & ";user=asistan;database=phonebook;port=" & ayar.SqlServerPort & ";Connection Timeout=60;" & "password=YOUR_DB_PASSWORD;Character Set=latin5")
        Dim sql As String = "Select * from CrmSettings Where RecId=1"
        Dim SqlCom1 As New MySqlCommand(sql, sqlcon)
        sqlcon.Open()
        Dim reader As MySqlDataReader = SqlCom1.ExecuteReader()
        ' Only the first row is read; a null column shows as an empty box.
        If reader.Read Then
            txtPassword.Text = ChkNullString(reader("118Password"), "")
            txtUserName.Text = ChkNullString(reader("118UserName"), "")
        End If
        sqlcon.Close()
    End Sub

    ''' <summary>
    ''' Saves both boxes to row RecId 1; a missing row means nothing is saved, yet the dialog still
    ''' closes with OK.
    ''' </summary>
    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        Dim ayar = AyarServis.SelvirenAyarlarınıOku

        Dim sqlcon As New MySqlConnection("server=" & ayar.ServerIp & ";user=asistan;database=phonebook;port=" & ayar.SqlServerPort & ";Connection Timeout=60;" & "password=YOUR_DB_PASSWORD;Character Set=latin5")
        ' Column names starting with a digit need backticks here.
        Dim sql As String = "Update CrmSettings set `118Password`=@Password118,`118UserName`=@UserName118 Where RecId=1 "
        Dim SqlCom As New MySqlCommand(sql, sqlcon)
        SqlCom.Parameters.AddWithValue("@Password118", txtPassword.Text)
        SqlCom.Parameters.AddWithValue("@UserName118", txtUserName.Text)
        sqlcon.Open()
        SqlCom.ExecuteNonQuery()
        sqlcon.Close()
        ' Reached only when the update does not throw; an exception leaves the form open.
        LoadSettings()
        DialogResult = DialogResult.OK
        Close()
    End Sub
End Class
