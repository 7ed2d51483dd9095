' A form that loads customers with their Customers118 records and group names from a MySQL
' database into a grid, and exports that grid to an xlsx file. On load, four columns get
' checked-list filter popups and the data is fetched once. Errors are shown in a message box
' rather than raised.
Option Compare Text

Public Class Report118
    Public Filter As String = ""

    Private Sub EditIvr_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' A CheckedList popup lets the user tick several distinct column values at once.
        Me.dgv118.Columns("GroupName").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        Me.dgv118.Columns("City118").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        Me.dgv118.Columns("Operator118").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        Me.dgv118.Columns("LastQueryDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList

        Fill118()
    End Sub
    Private Sub Fill118()
        Try
            Dim cnfg = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
            Dim conn As New MySql.Data.MySqlClient.MySqlConnection("server=" & cnfg.ServerIp & ";user=asistan;database=phonebook;port=" & cnfg.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")

            ' The inner join drops customers that have no Customers118 row. The left join keeps
            ' customers with no group, whose GroupName is then null. The where clause drops
            ' customers whose City is null or empty. The aliases match the grid column names used
            ' on load.
            Dim sql As String = "SELECT Customers.RecId,Customers.GroupId,Customers.FileNo,Groups.GroupName,Customers.LastQueryDate,Customers118.Name Name118,Customers118.Operator Operator118,Customers118.Phone Phone118,Customers118.City City118,Customers118.State State118,Customers118.Address Address " &
                   "   FROM Customers inner join Customers118 on Customers.RecId=Customers118.CustomerId " &
                   " Left Join Groups on Customers.GroupId=Groups.GroupId " &
                   " where IFNULL(Customers.City,'')<>'' "

            Dim dad As New MySql.Data.MySqlClient.MySqlDataAdapter(sql, conn)
            Dim dts As New DataSet

            ' The adapter opens and closes the connection itself when it is closed.
            dad.Fill(dts)
            dg118.DataSource = dts.Tables(0)

        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cntMenu_Click(sender As Object, e As EventArgs) Handles cntMenu.Click
        ' The sender is late-bound, and Option Compare Text makes this name match
        ' case-insensitive.
        If sender.sourcecontrol.focusedview.Name = "dgv118" Then
            Dim savefile As New SaveFileDialog() With {.Title = "Kaydet", .DefaultExt = "xlsx", .FileName = "Rapor 118 " & Date.Now.ToString("dd.MM.yyyy") & ".xlsx", .Filter = "XLSX Dosyaları (*.xlsx)|*.xlsx"}
            If savefile.ShowDialog() = DialogResult.OK Then
                dgv118.OptionsPrint.ExpandAllDetails = True
                dgv118.OptionsPrint.AutoWidth = True
                ' DefaultExportType is a shared setting, so the choice made here also applies to
                ' later exports elsewhere in the process.
                If dgv118.RowCount > 65000 Then
                    DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware
                Else
                    DevExpress.Export.ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG
                End If
                dgv118.ExportToXlsx(savefile.FileName)
            End If
        End If
    End Sub

End Class
