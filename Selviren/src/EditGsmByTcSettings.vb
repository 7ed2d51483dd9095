' Shows and edits the GsmByTc user name and password kept in the CrmSettings row with RecId 1 of
' the phonebook MySQL database. Loading fills the two text boxes from that row. OK writes the
' boxes back to the same row, calls LoadSettings and closes the dialog with OK.
Imports Model.Servis
Imports MySql.Data.MySqlClient

Public Class EditGsmByTcSettings
    Private Sub EditCustomer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        bind()
    End Sub

    Private Sub bind()
        Dim ayar = AyarServis.SelvirenAyarlarınıOku
        ' Server address and port come from the settings just read, so the form works against
        ' whichever server those settings name.
        Dim sqlcon As New MySqlConnection("server=" & ayar.ServerIp & ";user=asistan;database=phonebook;port=" & ayar.SqlServerPort & ";Connection Timeout=60;" & "password=YOUR_DB_PASSWORD;Character Set=latin5")
        Dim sql As String = "Select * from CrmSettings Where RecId=1"
        Dim SqlCom1 As New MySqlCommand(sql, sqlcon)
        sqlcon.Open()
        Dim reader As MySqlDataReader = SqlCom1.ExecuteReader()
        ' If no row has RecId 1, both text boxes keep their current contents.
        If reader.Read Then
            txtPassword.Text = ChkNullString(reader("GsmByTcPassword"), "")
            txtUserName.Text = ChkNullString(reader("GsmByTcUserName"), "")
        End If
        sqlcon.Close()
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        Dim ayar = AyarServis.SelvirenAyarlarınıOku

        Dim sqlcon As New MySqlConnection("server=" & ayar.ServerIp & ";user=asistan;database=phonebook;port=" & ayar.SqlServerPort & ";Connection Timeout=60;" & "password=YOUR_DB_PASSWORD;Character Set=latin5")
        ' A missing RecId 1 row means the update changes nothing and raises no error, yet the
        ' dialog still returns OK.
        Dim sql As String = "Update CrmSettings set  GsmByTcPassword=@GsmByTcPassword,GsmByTcUserName=@GsmByTcUserName Where RecId=1 "
        Dim SqlCom As New MySqlCommand(sql, sqlcon)
        SqlCom.Parameters.AddWithValue("@GsmByTcPassword", txtPassword.Text)
        SqlCom.Parameters.AddWithValue("@GsmByTcUserName", txtUserName.Text)
        sqlcon.Open()
        SqlCom.ExecuteNonQuery()
        sqlcon.Close()
        ' Runs only after the update has completed and the connection is closed.
        LoadSettings()
        DialogResult = DialogResult.OK
        Close()
    End Sub
End Class
