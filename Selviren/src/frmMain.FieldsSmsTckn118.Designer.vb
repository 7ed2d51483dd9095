Partial Class frmMain
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents GridColumn99 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnRefreshCustomers As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents colDeleteExtension As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents btnDeleteExtension As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents colCustomerDelete As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents btnRefreshSms As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPromiseReport2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Tab3 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PanelControl9 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnRefresh118 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnGet118Balance As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDo118 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lbl118Status As Label
    Friend WithEvents btnRefreshExtensions As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnFileRotation As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnShowFileStatus As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSmsSettings As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnEditCrmSettings As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GridColumn124 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn125 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDeleteIvr As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents btnDeleteIvr As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents colDeleteOto As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents btnDeleteOto As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents lnkHelp As LinkLabel
    Friend WithEvents GridColumn48 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn83 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn94 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn122 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn101 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Tab9 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PanelControl10 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnTcknSmsSettings As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnRefreshTcknSms As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnEditTcknSms As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSendTcknSms As DevExpress.XtraEditors.SimpleButton
    Private WithEvents dgSms As DevExpress.XtraGrid.GridControl
    Private WithEvents dgvSms As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn13 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn14 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn15 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn16 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn17 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn18 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn19 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn20 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn21 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn22 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn23 As DevExpress.XtraGrid.Columns.GridColumn

End Class
