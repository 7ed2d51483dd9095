' Lists the records of the StatusMessages table in a grid and lets the user add, edit or delete
' them. FillStatus reads the server address and port from the settings service, fills a DataSet
' and binds its first table to the grid. It runs on load and again after each successful add, edit
' or delete. Adding and editing open an EditStatus dialog and reload only when that dialog returns
' OK. Deleting asks for confirmation, runs a parameterized delete, logs the removed name and then
' reloads.
Imports System.Data
Imports System.Threading
Imports DevExpress.XtraEditors.Controls
Imports MySql.Data.MySqlClient
Imports Serilog


Public Class EditStatuss


    Private Sub EditStatus_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FillStatus()
    End Sub
    ''' <summary>
    ''' Errors are shown in a message box instead of being thrown, so on failure the grid keeps
    ''' whatever it was bound to before.
    ''' </summary>
    Private Sub FillStatus()
        Try

            Dim uygulamaconfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku
            Dim baglan = New MySqlConnection("server=" & uygulamaconfig.ServerIp & ";user=asistan;database=phonebook;port=" & uygulamaconfig.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
            Dim sorgu As String = "Select RecId, StatusName FROM StatusMessages order by StatusName"
            Dim da As New MySqlDataAdapter(sorgu, baglan)
            Dim ds As New DataSet
            ' Fill opens and closes the connection itself, so no explicit Open is needed here.
            da.Fill(ds)
            dgMessages.DataSource = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        ' Setting OK lets the caller tell that the form was closed through this button.
        DialogResult = DialogResult.OK
        Close()
    End Sub
    Private Sub btnEditMessage_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles btnEditMessage.ButtonClick
        Dim frm As New EditStatus
        ' The button editor's EditValue carries the RecId of the row being edited; sender is
        ' late-bound here.
        frm.Id = sender.EditValue
        If frm.ShowDialog = DialogResult.OK Then
            ' The wait form stays visible only while the grid is reloaded.
            Dim wh As New WaitForm
            wh.Show()
            wh.lblmsg.Text = "Durumlar Yükleniyor."
            FillStatus()
            wh.Close()
        End If
    End Sub

    Private Sub btnAddnewMessage_Click(sender As Object, e As EventArgs) Handles btnAddnewMessage.Click
        Dim frm As New EditStatus
        If frm.ShowDialog = DialogResult.OK Then
            Dim wh As New WaitForm
            wh.Show()
            wh.lblmsg.Text = "Durumlar Yükleniyor."
            FillStatus()
            wh.Close()
        End If
    End Sub
    Private Sub btnDelete_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles btnDelete.ButtonClick
        ' EditValue is taken as the RecId of the row whose delete button was pressed.
        Dim Id As Integer = sender.EditValue
        Try
            Dim question = MessageBox.Show("Bu kaydı silmek istediğinizden eminmisiniz.?", "Silme Onayı", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If question = DialogResult.Yes Then
                Dim uygulamaconfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku
                Using baglan = New MySqlConnection("server=" & uygulamaconfig.ServerIp & ";user=asistan;database=phonebook;port=" & uygulamaconfig.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                Dim sorgu As String = "Delete from StatusMessages Where RecId=@RecId"
                Dim cmd = New MySqlCommand(sorgu, baglan)
                cmd.Parameters.AddWithValue("@RecId", Id)
                baglan.Open()
                cmd.ExecuteNonQuery()
                baglan.Close()
                End Using
                ' The logged name is read from the focused grid row before FillStatus rebinds the
                ' grid.
                publicitems.LogDb("Kayıt Silme", "Gelişme Sonucu Silindi : " & dgvMessages.GetRowCellValue(dgvMessages.FocusedRowHandle, "StatusName"))
                FillStatus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

    End Sub
End Class
