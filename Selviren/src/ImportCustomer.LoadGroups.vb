' Fills the form's group dropdowns when the form loads, using the groups stored in the phonebook
' database on the server named in the saved settings. The load handler calls LoadGroups.
' LoadGroups opens one MySQL connection and runs a single ordered query. It adds each returned row
' to all sixteen dropdowns as a CmbItem2 that pairs the group name with its id. Errors are shown
' in a message box instead of being thrown, so the form still opens.
Imports MySql.Data.MySqlClient
Imports OfficeOpenXml
Imports Servis
Imports System.ComponentModel
Imports System.Threading
Imports System.Xml.Serialization
Imports NPOI.SS.Formula.Functions
Imports NPOI.SS.UserModel
Imports NPOI.XSSF.UserModel
Partial Public Class ImportCustomer

    Inherits DevExpress.XtraEditors.XtraForm
    Private Imported As Boolean = False



    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub ImportCustomer_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        LoadGroups()
    End Sub
    Private Sub LoadGroups()
        Try
            ddlGroupYts.Properties.Items.Clear()
            ' The settings supply the server IP and port used below; they are read again in the
            ' Catch block for the error message.
            Dim config = Model.Servis.AyarServis.SelvirenAyarlarınıOku()

            ' Character Set=latin5 selects the Turkish Latin encoding for this connection.
            Dim baglanti As New MySql.Data.MySqlClient.MySqlConnection("server=" & config.ServerIp & ";user=asistan;database=phonebook;port=" & config.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
            Dim query As String
            Dim komut As MySqlCommand

            ' Ordering by GroupName makes every dropdown list the groups alphabetically, so index
            ' 0 is the alphabetically first group.
            query = "Select GroupId, GroupName FROM Groups Order By GroupName"
            komut = New MySqlCommand(query, baglanti)
            baglanti.Open()
            Dim oku As MySqlDataReader = komut.ExecuteReader()

            While oku.Read()
                ' CStr turns the id into the item's string value; a NULL GroupName or GroupId
                ' would throw here and be reported by the Catch block.
                ddlGroupHts.Properties.Items.Add(New CmbItem2(CStr(oku("GroupName")), CStr(oku("GroupId"))))
                ' Setting SelectedIndex to 0 after each add keeps the first item selected; if the
                ' query returns no rows, no selection is made.
                ddlGroupHts.SelectedIndex = 0

                ddlGroupHsbc.Properties.Items.Add(New CmbItem2(CStr(oku("GroupName")), CStr(oku("GroupId"))))
                ddlGroupHsbc.SelectedIndex = 0

                ddlGroupYts.Properties.Items.Add(New CmbItem2(CStr(oku("GroupName")), CStr(oku("GroupId"))))
                ddlGroupYts.SelectedIndex = 0

                ddlGroupYts2.Properties.Items.Add(New CmbItem2(CStr(oku("GroupName")), CStr(oku("GroupId"))))
                ddlGroupYts2.SelectedIndex = 0

                ddlGroupYts3.Properties.Items.Add(New CmbItem2(CStr(oku("GroupName")), CStr(oku("GroupId"))))
                ddlGroupYts3.SelectedIndex = 0

                ddlGroupYts4.Properties.Items.Add(New CmbItem2(CStr(oku("GroupName")), CStr(oku("GroupId"))))
                ddlGroupYts4.SelectedIndex = 0

                ddlGroupYts5.Properties.Items.Add(New CmbItem2(CStr(oku("GroupName")), CStr(oku("GroupId"))))
                ddlGroupYts5.SelectedIndex = 0

                ddlGroupYts6.Properties.Items.Add(New CmbItem2(CStr(oku("GroupName")), CStr(oku("GroupId"))))
                ddlGroupYts6.SelectedIndex = 0

                ddlGroupYts7.Properties.Items.Add(New CmbItem2(CStr(oku("GroupName")), CStr(oku("GroupId"))))
                ddlGroupYts7.SelectedIndex = 0

                ddlGroupYts8.Properties.Items.Add(New CmbItem2(CStr(oku("GroupName")), CStr(oku("GroupId"))))
                ddlGroupYts8.SelectedIndex = 0

                ddlGroupTurkaset.Properties.Items.Add(New CmbItem2(CStr(oku("GroupName")), CStr(oku("GroupId"))))
                ddlGroupTurkaset.SelectedIndex = 0

                ddlGroupOdeaBank.Properties.Items.Add(New CmbItem2(CStr(oku("GroupName")), CStr(oku("GroupId"))))
                ddlGroupOdeaBank.SelectedIndex = 0

                ddlGroupIhope.Properties.Items.Add(New CmbItem2(CStr(oku("GroupName")), CStr(oku("GroupId"))))
                ddlGroupIhope.SelectedIndex = 0

                ddlGroupTeb.Properties.Items.Add(New CmbItem2(CStr(oku("GroupName")), CStr(oku("GroupId"))))
                ddlGroupTeb.SelectedIndex = 0

                ddlGroupTurkcell.Properties.Items.Add(New CmbItem2(CStr(oku("GroupName")), CStr(oku("GroupId"))))
                ddlGroupTurkcell.SelectedIndex = 0

                ddlGroupDalnoLor.Properties.Items.Add(New CmbItem2(CStr(oku("GroupName")), CStr(oku("GroupId"))))
                ddlGroupDalnoLor.SelectedIndex = 0
            End While

            ' This line is reached only when every row was read without error.
            baglanti.Close()
        Catch ex As Exception
            ' A connection failure is recognised only by this text in the message; any other error
            ' shows the full exception text.
            If ex.Message.Contains("Unable to connect") Then
                ' The settings are read again here because the config variable from the Try block
                ' is not in scope in the Catch block.
                Dim ayarlar = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                MessageBox.Show("Sunucuya ile bağlantı kurulamadı. Sunucu Ip Adresi : " & ayarlar.ServerIp, "Bağlantı Başarısız")
            Else
                MessageBox.Show(ex.ToString(), "Hata")
            End If


        End Try
    End Sub

End Class
