<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImportCustomer
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes these controls reachable from anywhere in the assembly. WithEvents lets
    ''' handlers in this class's other partial files subscribe to them through Handles clauses
    ''' instead of AddHandler calls.
    ''' </summary>
    Friend WithEvents tabPageHsbc As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents txtFilePathHsbcAdres As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents ddlGroupHsbc As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtFilePathHsbcRiskRaporu As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents btnOkHsbc As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lnkTurkcellErrors As DevExpress.XtraEditors.HyperLinkEdit
    Friend WithEvents Label83 As Label
    Friend WithEvents txtFilePathTurkcell1 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents btnOkTurkcell As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label84 As Label
    Friend WithEvents Label85 As Label
    Friend WithEvents Label86 As Label
    Friend WithEvents txtFilePath1Yts6 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtFilePath2Yts6 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents ButtonEdit2 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents ButtonEdit1 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents txtFilePathTurkcell4 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents Label88 As Label
    Friend WithEvents txtFilePathTurkcell3 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents Label87 As Label
    Friend WithEvents XtraTabPage_DalnoLor As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl18 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents btnImportDalnoLor As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label24 As Label
    Friend WithEvents txtFilePathIletisimDalnoLor As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents lblRecordsInfoDalnoLor As Label
    Friend WithEvents ddlGroupDalnoLor As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label47 As Label
    Friend WithEvents lblRecordsDalnoLor As Label
    Friend WithEvents lnkErrorsDalnoLor As DevExpress.XtraEditors.HyperLinkEdit
    Friend WithEvents txtFilePathRiskDalnoLor As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents Label90 As Label
    Friend WithEvents Label91 As Label
    Friend WithEvents ButtonEditAdresRaporDosyaYol As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents Label92 As Label

    ''' <summary>
    ''' Created with the form. Because it is WithEvents, assigning a new
    ''' instance moves every Handles-bound handler from the old object to the new one, and setting
    ''' it to Nothing detaches them.
    ''' </summary>
    Dim WithEvents ExcelAktar As New Servis.ExcelAktarServis()

End Class
