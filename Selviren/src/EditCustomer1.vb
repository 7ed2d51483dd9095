' Declares the controls of a Windows Forms edit form (DevExpress grids, editors and check boxes,
' plus standard tab pages, labels and panels), along with public fields through which other code
' can pass a record's values into the form and private per-instance flags. Partial lets the class
' span several declarations, which the compiler merges into one type.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class EditCustomer1
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes these fields visible across the assembly, and WithEvents lets Handles clauses
    ''' attach to their events; assigning a new instance moves the handlers from the old control to
    ''' the new one.
    ''' </summary>
    Friend WithEvents GridColumn23 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn24 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents txtLastNumber As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label17 As Label
    Friend WithEvents LastNumber As Label
    Friend WithEvents GridColumn19 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ddlType As ComboBox
    Friend WithEvents chkShowNotes3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkShowNotes0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents NoteType As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents CustomTabControl1 As CustomTabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents txtTebligatDurumu As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtBarkod As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label5 As Label
    Friend WithEvents txtTebligatTarihi As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtEkAlan3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtEkAlan2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtEkAlan1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label13 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents TabGsmByTc As TabPage
    ''' <summary>
    ''' A GridControl shows its rows through a view, such as the GridView declared on the next line.
    ''' </summary>
    Friend WithEvents dgGsmByTc As DevExpress.XtraGrid.GridControl
    Friend WithEvents dgvGsmByTc As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn20 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn25 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn27 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn28 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn31 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn32 As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' A RepositoryItemButtonEdit is an in-cell editor that a grid column can use to show clickable
    ''' buttons; with WithEvents, its ButtonClick event can be handled directly.
    ''' </summary>
    Friend WithEvents btnEditGsmByTc As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents GridColumn33 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents btnDeleteGsmByTc As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents Label21 As Label
    Friend WithEvents Panel5 As Panel
    Friend WithEvents lblResult3 As Label
    Friend WithEvents btnOkTcKndenGsmSorgula As CustomButton
    Friend WithEvents Label30 As Label
    Friend WithEvents txtGsmByTc As TextBox
    Friend WithEvents Label28 As Label
    Friend WithEvents chkAvea As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label27 As Label
    Friend WithEvents chkVodafone As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label25 As Label
    Friend WithEvents chkTurkcell As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GridColumn26 As DevExpress.XtraGrid.Columns.GridColumn

    ''' <summary>
    ''' Every field here except GroupId is a String, including the dates and Total, so callers must
    ''' supply text that is already formatted, and treating a value as a date or number needs
    ''' explicit parsing.
    ''' </summary>
    Public GroupId As Integer
    Public FileNo As String
    Public FileType As String
    Public FileAccount As String
    Public FileDate As String
    Public FileStatus As String
    ''' <summary>
    ''' Phone fields run from 0 to 5, but name fields exist only for 0, 3, 4 and 5, so Phone1 and
    ''' Phone2 have no matching name.
    ''' </summary>
    Public Phone0 As String
    Public Phone1 As String
    Public Phone2 As String
    Public Name0 As String
    Public Phone3 As String
    Public Name3 As String
    Public Phone4 As String
    Public Name4 As String
    Public Phone5 As String
    Public Name5 As String
    Public Note As String
    Public Agent As String
    Public Total As String
    Public FileStatus2 As String
    Public NextCallDate As String
    Public City As String
    Public EsasNo As String
    Public IcraDairesi As String
    Public TcNo As String
    Public BirthDate As String
    Public FatherName As String
    Public MotherName As String
    Public TebligatDurumu As String
    Public TebligatTarihi As String
    Public Barkod As String
    Public EkAlan1 As String
    Public EkAlan2 As String
    Public EkAlan3 As String
    ''' <summary>
    ''' These flags are False in each new form instance by the Boolean default.
    ''' </summary>
    Private PromiseLoaded As Boolean
    Private A118Loaded As Boolean
    Private GsmByTcLoaded As Boolean

End Class
