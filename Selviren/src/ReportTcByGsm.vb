' Shows customers who have a non-empty TcNo, together with their GSM numbers, in a grid and lets
' the user save that grid as an Excel file. On load, the form sets checklist filter popups on
' three columns and then fills the grid from MySQL, using the server address and port from the
' configuration. A context menu item exports the focused view, choosing the export type from the
' row count.
Option Compare Text

Imports System.Data.SqlClient
Imports DevExpress.Export
Imports DevExpress.XtraPrinting
Imports Model
Imports Model.Dto
Imports Model.Dto.Config
Imports Model.Enums
Imports Model.Servis
Imports MySql.Data.MySqlClient

Public Class ReportTcByGsm
    Public Filter As String = ""
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub EditIvr_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' These column names must exist in the view and match the aliases the query returns.
        dgvTc.Columns("GroupName").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvTc.Columns("Operator").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvTc.Columns("LastGsmByTcQueryDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        FillTckn()
    End Sub

    Private Sub FillTckn()
        Try

            Dim c As UygulamaConfig = AyarServis.SelvirenAyarlarınıOku()
            Dim myConn As MySqlConnection = New MySqlConnection($"server={c.ServerIp};user=asistan;database=phonebook;port={c.SqlServerPort};Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
            ' The inner join drops customers with no CustomersGsmByTc row and repeats a customer
            ' once per phone. The left join keeps customers without a group, leaving GroupName
            ' null. IFNULL makes a null TcNo count as empty, so those rows are excluded too.
            Dim strSql As String = "SELECT Customers.RecId,Customers.GroupId,Customers.FileNo,Customers.Name0,Customers.TcNo, Groups.GroupName,Customers.LastGsmByTcQueryDate LastGsmByTcQueryDate,CustomersGsmByTc.Phone Phone,CustomersGsmByTc.Operator Operator  " &
                                   "  FROM Customers inner join CustomersGsmByTc on Customers.RecId=CustomersGsmByTc.CustomerId  Left Join Groups on Customers.GroupId=Groups.GroupId  where IFNULL(Customers.TcNo,'')<>'' "
            Dim da As New MySqlDataAdapter(strSql, myConn)
            Dim ds As New DataSet
            da.Fill(ds)
            dgTc.DataSource = ds.Tables(0)
        Catch ex As Exception
            ' Any failure, whether in reading the config, connecting or querying, is only shown as
            ' a message, and the grid stays unbound.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Sub cntMenu_Click(sender As Object, e As EventArgs) Handles cntMenu.Click
        ' Late-bound access: nothing happens unless the menu's source control has dgvTc as its
        ' focused view.
        If sender.sourcecontrol.focusedview.Name = "dgvTc" Then
            Dim fileDialog As New SaveFileDialog
            fileDialog.Title = "Kaydet"
            fileDialog.DefaultExt = "xlsx"
            fileDialog.FileName = "Rapor TcGsm " & DateTime.Now.ToString("dd.MM.yyyy") & ".xlsx"
            fileDialog.Filter = "XLSX Dosyaları (*.xlsx)|*.xlsx"
            If fileDialog.ShowDialog() = DialogResult.OK Then
                dgvTc.OptionsPrint.ExpandAllDetails = True
                dgvTc.OptionsPrint.AutoWidth = True
                ' With 70000 rows the export is DataAware, while 65000 stays WYSIWYG. This default
                ' is process-wide, so it carries over to later exports.
                If dgvTc.RowCount > 65000 Then
                    ExportSettings.DefaultExportType = ExportType.DataAware
                Else
                    ExportSettings.DefaultExportType = ExportType.WYSIWYG
                End If
                dgvTc.ExportToXlsx(fileDialog.FileName)
            End If
        End If
    End Sub
End Class
