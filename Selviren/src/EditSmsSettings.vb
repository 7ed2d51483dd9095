' A dialog for the SMS settings held in a single CrmSettings row (RecId=1) of a MySQL database. On
' load it fills the encoding list, then reads that row into the editors. On OK it writes the
' editor values back to the same row, calls LoadSettings and closes with an OK result. Option
' Compare Text makes the string match of the stored encoding code ignore case.
Option Compare Text

Imports DevExpress.XtraEditors
Imports MySql.Data.MySqlClient

Public Class EditSmsSettings
    Sub New()
        InitializeComponent()
    End Sub

    Private Sub EditCustomer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The encoding items must exist before bind runs so the stored code can be matched against
        ' them; index 0 ("TR") is the fallback selection.
        Me.ddlEncoding.Properties.Items.Add(New CmbItem2("Türkçe", "TR"))
        Me.ddlEncoding.Properties.Items.Add(New CmbItem2("İngilizce", "EN"))
        Me.ddlEncoding.SelectedIndex = 0
        bind()
    End Sub

    Private Sub bind()

        Dim UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
        ' Each handler builds and opens its own connection from the server IP and port returned by
        ' the settings service.
        Dim dbConnection As New MySqlConnection("server=" & UygulamaConfig.ServerIp & ";user=asistan;database=phonebook;port=" & UygulamaConfig.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
        Dim strSQL As String = "Select * from CrmSettings Where RecId=1"
        Dim komut As New MySqlCommand(strSQL, dbConnection)
        dbConnection.Open()
        Try

        Dim dr3 As MySqlDataReader = komut.ExecuteReader()
        ' When no RecId=1 row exists, the editors keep their defaults and the encoding stays at
        ' "TR".
        If dr3.Read Then
            txtSmsHeader.Text = ChkNullString(dr3("SmsHeader"), "")
            txtSmsHeader2.Text = ChkNullString(dr3("SmsHeader2"), "")
            txtSmsHeader3.Text = ChkNullString(dr3("SmsHeader3"), "")
            txtSmsPassword.Text = ChkNullString(dr3("SmsPassword"), "")
            txtSmsUserName.Text = ChkNullString(dr3("SmsUserName"), "")
            ' The item whose Value equals the stored SmsEncoding is selected; a null value is
            ' compared as "TR", and no match leaves the earlier selection.
            For Each item As CmbItem2 In ddlEncoding.Properties.Items
                If item.Value = ChkNullString(dr3("SmsEncoding"), "TR") Then
                    ddlEncoding.SelectedItem = item
                    Exit For
                End If
            Next
        End If
        Finally
            dbConnection.Close()
        End Try
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        Dim UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
        Dim dbConnection As New MySqlConnection("server=" & UygulamaConfig.ServerIp & ";user=asistan;database=phonebook;port=" & UygulamaConfig.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
        Dim strSQL As String = "Update CrmSettings set SmsHeader=@SmsHeader,SmsHeader2=@SmsHeader2,SmsHeader3=@SmsHeader3,SmsPassword=@SmsPassword,SmsUserName=@SmsUserName,SmsEncoding=@SmsEncoding Where RecId=1 "
        Dim komut As New MySqlCommand(strSQL, dbConnection)
        komut.Parameters.AddWithValue("@SmsHeader", txtSmsHeader.Text)
        komut.Parameters.AddWithValue("@SmsHeader2", txtSmsHeader2.Text)
        komut.Parameters.AddWithValue("@SmsHeader3", txtSmsHeader3.Text)
        komut.Parameters.AddWithValue("@SmsPassword", txtSmsPassword.Text)
        komut.Parameters.AddWithValue("@SmsUserName", txtSmsUserName.Text)
        ' The stored code is the selected item's Value, for example "EN" when İngilizce is chosen.
        komut.Parameters.AddWithValue("@SmsEncoding", ddlEncoding.SelectedItem.Value)

        dbConnection.Open()
        Try
            komut.ExecuteNonQuery()
        Finally
            dbConnection.Close()
        End Try

        ' Reached only if the update did not throw, because an exception leaves the handler before
        ' this line.
        LoadSettings()
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

End Class
