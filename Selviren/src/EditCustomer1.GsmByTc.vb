' Manages phone numbers linked to a customer in the CustomersGsmByTc table of the phonebook
' database, shown on one tab of the customer edit form. BindGsmByTc loads the customer's rows into
' dgGsmByTc, ImportGsmByTc inserts new numbers without duplicates, and the delete handler removes
' a row and then reloads the grid. Each method opens its own connection, built from the server
' address and port read from the settings on every call. The tab handler loads each tab's data
' only on its first visit, using the Loaded flags.
Imports MySql.Data.MySqlClient
Partial Public Class EditCustomer1
    Inherits System.Windows.Forms.Form


#Region "Tckn'den Gsm"
    Private Sub BindGsmByTc()
        Try
            ' The settings are read again on every call, so a changed server address takes effect
            ' on the next load.
            Dim config = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
            Dim con As New MySqlConnection($"server={config.ServerIp};user=asistan;database=phonebook;port={config.SqlServerPort};Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
            ' The CASE turns Status codes 0 to 4 into display text in Status2; any other code
            ' yields NULL there. Rows are listed newest first.
            Dim Sql As String = "Select *,Case When Status=0 Then 'Görüşülmedi'  When Status=1 Then 'Kendisi'  When Status=2 Then 'İsim Benzerliği' When Status=3 Then 'Aranmayacak' When Status=4 Then 'Yakını' End as Status2 from CustomersGsmByTc Where CustomerId=@RecId Order by CreatedDate Desc"
            Dim sda As New MySqlDataAdapter(Sql, con)
            sda.SelectCommand.Parameters.AddWithValue("@RecId", Id)

            Dim ds As New DataSet
            ' Fill opens and closes the connection itself, so there is no explicit Open or Close
            ' here.
            sda.Fill(ds)
            dgGsmByTc.DataSource = ds.Tables(0)
        Catch ex As Exception

            ' Connection failures are detected by their message text and show the configured
            ' server address; any other error shows the full exception text.
            If (ex.Message.Contains("Unable to connect")) Then
                Dim config = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                MessageBox.Show($"Sunucuya ile bağlantı kurulamadı. Sunucu Ip Adresi : {config.ServerIp}", "Bağlantı Başarısız")

            Else
                MessageBox.Show(ex.ToString, "Hata")
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Returns how many numbers were actually inserted. For example, "5551, ,5552,5551" with 5551
    ''' already stored gives 1: the blank entry is skipped, 5552 is inserted, and both 5551 entries
    ''' match an existing row.
    ''' </summary>
    Private Function ImportGsmByTc(customerId As Integer, GsmOperator As String, Phones As String) As Integer
        Dim Count = 0
        Dim Phones1() As String = Phones.Split(",").ToArray

        If Phones1.Length > 0 Then
            For Each item In Phones1
                If item.Trim() = "" Then Continue For
                Dim config = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                Dim con As New MySqlConnection("server=" & config.ServerIp & ";user=asistan;database=phonebook;port=" & config.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                ' NOT EXISTS on CustomerId and Phone keeps a number from being stored twice for
                ' the same customer, so a repeated number adds no row and is not counted. New rows
                ' start with Status 0.
                Dim Sql As String = "INSERT INTO CustomersGsmByTc(CustomerId,Phone,Operator,Agent,AgentNumber,Status) Select @CustomerId,@Phone,@Operator,@Agent,@AgentNumber,0 From DUAL Where NOT EXISTS(SELECT CustomerId FROM CustomersGsmByTc WHERE CustomerId=@CustomerId and Phone=@Phone) Limit 1"
                Dim Cmd As New MySqlCommand(Sql, Con)
                Cmd.Parameters.AddWithValue("@CustomerId", customerId)
                Cmd.Parameters.AddWithValue("@Phone", item.Trim)
                Cmd.Parameters.AddWithValue("@Operator", GsmOperator)
                Cmd.Parameters.AddWithValue("@Agent", AgentName)
                Cmd.Parameters.AddWithValue("@AgentNumber", AgentNumber)
                ' The Finally only closes the connection, so a database error ends the loop and
                ' reaches the caller; numbers inserted before it stay stored.
                Try
                    Con.Open()
                    If Cmd.ExecuteNonQuery > 0 Then
                        Count += 1
                    End If
                Finally
                    Con.Close()
                End Try
            Next

        End If
        Return Count
    End Function
    Private Sub btnEditGsmByTc_Click(sender As Object, e As EventArgs) Handles btnEditGsmByTc.Click


    End Sub
    Private Sub btnDeleteGsmByTc_Click(sender As Object, e As EventArgs) Handles btnDeleteGsmByTc.Click

        ' The record id comes late-bound from the sender's EditValue.
        Dim RecId As Integer = sender.EditValue
        ' The row handle is taken before the dialog so the log can read this row's Phone value
        ' after the delete.
        Dim HandleId As Integer = dgvGsmByTc.FocusedRowHandle
        Try
            If MessageBox.Show("Bu kaydı silmek istediğinizden eminmisiniz.?", "Silme Onayı", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                Dim config = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                Dim Con As New MySqlConnection("server=" & config.ServerIp & ";user=asistan;database=phonebook;port=" & config.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                Dim Sql As String = "Delete from CustomersGsmByTc Where RecId=@RecId"
                Dim Cmd As New MySqlCommand(Sql, Con)
                Cmd.Parameters.AddWithValue("@RecId", RecId)
                Try
                    Con.Open()
                    Cmd.ExecuteNonQuery()
                Finally
                    Con.Close()
                End Try
                ' Logging comes before BindGsmByTc because reloading the grid can make the saved
                ' handle point to a different row.
                LogDb("Kayıt Silme", "Tckn'den Gsm Kaydı Silindi Föy No : " & txtFileNo.Text & " Telefon :" & dgvGsmByTc.GetRowCellValue(HandleId, "Phone"))
                BindGsmByTc()
            End If
        Catch ex As Exception
            If (ex.Message.Contains("Unable to connect")) Then
                Dim config = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                MessageBox.Show("Sunucuya ile bağlantı kurulamadı. Sunucu Ip Adresi : " & config.ServerIp, "Bağlantı Başarısız")
            Else
                MessageBox.Show(ex.ToString, "Hata")
            End If

        End Try

    End Sub

#End Region


    Private Sub tabMenu_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tabMenu.SelectedIndexChanged

        Dim wait As New WaitForm

        ' Each tab loads on its first selection only; its flag stops later selections from
        ' querying again.
        If tabMenu.SelectedIndex = 1 And PromiseLoaded = False Then
            wait.Show()
            wait.lblmsg.Text = "Ödeme Sözleri Yükleniyor."
            ' DoEvents lets the wait form paint before the blocking load runs on the UI thread.
            Application.DoEvents()
            bindPromises()
            wait.Close()
            PromiseLoaded = True
        End If
        If tabMenu.SelectedIndex = 2 And A118Loaded = False Then
            wait.Show()
            wait.lblmsg.Text = "118 Yükleniyor."
            Application.DoEvents()
            Bind118()
            wait.Close()
            A118Loaded = True
        End If
        If tabMenu.SelectedIndex = 3 And GsmByTcLoaded = False Then
            wait.Show()
            wait.lblmsg.Text = "Tckn'den Gsm Yükleniyor."
            Application.DoEvents()
            BindGsmByTc()
            wait.Close()
            GsmByTcLoaded = True
        End If
        Application.DoEvents()
    End Sub


End Class
