Imports System.Data
Imports DevExpress.XtraEditors.Controls
Imports MySql.Data.MySqlClient

''' <summary>
''' Lists the templates in TcknSmsMessages, read without a header column. Adding and editing go
''' through EditTcknSms, and deleting happens here at once after a confirmation.
''' </summary>
Public Class EditTcknSmsTemplate

    Private Sub EditTcknSmsTemplate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FillMessages()
    End Sub

    ''' <summary>
    ''' Each call reads the whole table again in name order and binds a new table to the grid. On
    ''' failure the error is shown and the grid keeps its earlier data.
    ''' </summary>
    Private Sub FillMessages()
        Try
            Dim uygulamaconfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku
            Dim baglan = New MySqlConnection("server=" & uygulamaconfig.ServerIp & ";user=asistan;database=phonebook;port=" & uygulamaconfig.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
            Dim sorgu As String = "Select RecId, name, message FROM TcknSmsMessages order by name"
            Dim da As New MySqlDataAdapter(sorgu, baglan)
            Dim ds As New DataSet
            da.Fill(ds)
            dgMessages.DataSource = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        ' Nothing is saved here, because every add, edit and delete is written when it happens.
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub btnEditMessage_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles btnEditMessage.ButtonClick
        Dim frm As New EditTcknSms
        ' The edit column is bound to RecId, so EditValue is the template id.
        frm.Id = sender.EditValue
        ' Only a save in EditTcknSms reloads the list; a cancel leaves it as it is.
        If frm.ShowDialog = DialogResult.OK Then
            FillMessages()
        End If
    End Sub

    Private Sub btnAddnewMessage_Click(sender As Object, e As EventArgs) Handles btnAddnewMessage.Click
        Dim frm As New EditTcknSms
        If frm.ShowDialog = DialogResult.OK Then
            FillMessages()
        End If
    End Sub

    Private Sub btnDelete_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles btnDelete.ButtonClick
        ' The pressed button's EditValue is used as the RecId of the row to delete.
        Dim Id As Integer = sender.EditValue
        Try
            ' Nothing is deleted unless Yes is chosen; No leaves the table and grid as they are.
            Dim question = MessageBox.Show("Bu kaydı silmek istediğinizden eminmisiniz.?", "Silme Onayı", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If question = DialogResult.Yes Then
                Dim uygulamaconfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku
                Dim baglan = New MySqlConnection("server=" & uygulamaconfig.ServerIp & ";user=asistan;database=phonebook;port=" & uygulamaconfig.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                Dim cmd = New MySqlCommand("Delete from TcknSmsMessages Where RecId=@RecId", baglan)
                cmd.Parameters.AddWithValue("@RecId", Id)
                baglan.Open()
                cmd.ExecuteNonQuery()
                baglan.Close()
                ' The log text takes the name from the grid's focused row, read before
                ' FillMessages rebinds the grid.
                publicitems.LogDb("Kayıt Silme", "Tckn Sms Şablonu Silindi : " & dgvMessages.GetRowCellValue(dgvMessages.FocusedRowHandle, "name"))
                FillMessages()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
End Class
