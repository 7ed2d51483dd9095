' Holds the designer-generated half of a DevExpress editing form: the control fields the other
' half of the class works with, and a Dispose override that releases the designer's component
' container before the base form cleans up. The controls are mostly check boxes and text edits,
' each paired with a label.
Imports DevExpress.XtraGrid.Views.Grid

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class EditExtension
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components container can be Nothing when the designer added no non-visual
        ' components, so it is checked first. It is touched only when disposing is True, because a
        ' finalizer call must not reach other managed objects.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths so the form still releases its handle and child
        ' controls.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets the other half of the class attach event handlers with Handles clauses, and
    ''' Friend exposes each control to code in the same assembly.
    ''' </summary>
    Friend WithEvents chkForceNotes As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label30 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents txtFormVersion As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkIsEditor As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label32 As Label
    Friend WithEvents XtraTabPage3 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl9 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents chkIsAdmin As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label33 As Label
    Friend WithEvents GroupControl10 As DevExpress.XtraEditors.GroupControl
    ''' <summary>
    ''' The numbered tab check boxes are declared out of order and the numbering jumps from 11 to
    ''' 77. Each one is followed by the Label shown beside it.
    ''' </summary>
    Friend WithEvents chkTab0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label34 As Label
    Friend WithEvents chkTab1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label35 As Label
    Friend WithEvents chkTab8 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label42 As Label
    Friend WithEvents chkTab7 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label41 As Label
    Friend WithEvents chkTab6 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label40 As Label
    Friend WithEvents chkTab5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label39 As Label
    Friend WithEvents chkTab4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label38 As Label
    Friend WithEvents chkTab3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label37 As Label
    Friend WithEvents chkTab2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label36 As Label
    Friend WithEvents chkCanSpy As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lblCanSpy As Label
    Friend WithEvents chkIsPhoneActive As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label44 As Label
    Friend WithEvents lblTcknSmsCount As Label
    ''' <summary>
    ''' A TextEdit holds text, so any limit typed here must be parsed by the code that reads it.
    ''' </summary>
    Friend WithEvents txtTcknSmsLimit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label46 As Label
    Friend WithEvents chkTab9 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label43 As Label
    Friend WithEvents chkAutoFilter As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label45 As Label
    Friend WithEvents chkTab10 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label47 As Label
    Friend WithEvents lblGsmByTcCount As Label
    Friend WithEvents txtGsmByTcLimit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label49 As Label
    Friend WithEvents chkTab11 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label48 As Label
    Friend WithEvents chkTab77 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label50 As Label
    Friend WithEvents chkShowOnlist As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label51 As Label
    ''' <summary>
    ''' No items are set on this combo box in these declarations.
    ''' </summary>
    Friend WithEvents ddlFiles As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label52 As Label
    Friend WithEvents btnChangePass As DevExpress.XtraEditors.SimpleButton

End Class
