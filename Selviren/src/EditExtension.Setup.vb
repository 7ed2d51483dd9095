' Form load fills the record-status and file-scope dropdowns with labelled numeric items, selects
' the first entry in each, then calls bind.
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class EditExtension
    Inherits DevExpress.XtraEditors.XtraForm

    Public extension As String = 0
    Friend dgv As New GridView

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub EditExtension_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ddlRecord.Properties.Items.Add(New CmbItem("Aktif", 1))
        ddlRecord.Properties.Items.Add(New CmbItem("Pasif", 0))
        ddlRecord.SelectedIndex = 0

        ddlFiles.Properties.Items.Add(New CmbItem("Tüm Föyler", 0))
        ddlFiles.Properties.Items.Add(New CmbItem("Grup Föyleri", 1))
        ddlFiles.Properties.Items.Add(New CmbItem("Kendi Föyleri", 2))
        ddlFiles.SelectedIndex = 0

        ' Called last so both dropdowns already have a selection when bind runs.
        bind()
    End Sub

End Class
