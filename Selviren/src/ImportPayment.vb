<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ImportPayment
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents makes each control reachable across the assembly and lets any Sub with a
    ''' Handles clause bind to it. Assigning a new instance to the field moves those handlers to
    ''' that instance.
    ''' </summary>
    Friend WithEvents lblRecordsTurkasetInfo As System.Windows.Forms.Label
    Friend WithEvents ddlGroupTurkaset As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents lblRecordsTurkaset As System.Windows.Forms.Label
    ''' <summary>
    ''' A HyperLinkEdit raises OpenLink when clicked, the event that lnkErrorsyts_OpenLinkyts
    ''' handles for the Yts error link to open the error workbook.
    ''' </summary>
    Friend WithEvents lnkErrorsTurkaset As DevExpress.XtraEditors.HyperLinkEdit
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents txtFilePath1Turkaset As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents btnOkTurkaset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    ''' <summary>
    ''' Tab page 11 carries a group whose path, group, progress, error-link and button controls end
    ''' in Yts7. They are named after the txtFilePathYts, ddlGroupYts, lblRecordsYts, lnkErrorsyts
    ''' and btnOkYts controls that btnOkYts_Click reads and updates.
    ''' </summary>
    Friend WithEvents XtraTabPage11 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl12 As DevExpress.XtraEditors.GroupControl
    ''' <summary>
    ''' Two path editors, numbered 1 and 2, are declared for this tab, where the Yts import reads a
    ''' single txtFilePathYts.
    ''' </summary>
    Friend WithEvents txtFilePath2Yts7 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents lblRecordsYtsInfo7 As System.Windows.Forms.Label
    Friend WithEvents ddlGroupYts7 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents lblRecordsYts7 As System.Windows.Forms.Label
    Friend WithEvents lnkErrorsyts7 As DevExpress.XtraEditors.HyperLinkEdit
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents txtFilePath1Yts7 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents btnOkYts7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    ''' <summary>
    ''' Tab page 12 repeats the same control set with the suffix Yts8, again with two path editors,
    ''' a group list, progress and info labels, an error link and a button.
    ''' </summary>
    Friend WithEvents XtraTabPage12 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl13 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtFilePath2Yts8 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents lblRecordsYtsInfo8 As System.Windows.Forms.Label
    Friend WithEvents ddlGroupYts8 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents lblRecordsYts8 As System.Windows.Forms.Label
    Friend WithEvents lnkErrorsyts8 As DevExpress.XtraEditors.HyperLinkEdit
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents txtFilePath1Yts8 As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents btnOkYts8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label

    ''' <summary>
    ''' Declared with Dim at class level, so it is private to this form. It is not a designer
    ''' control. Every new instance of the form starts with it as False.
    ''' </summary>
    Dim Imported As Boolean
End Class
