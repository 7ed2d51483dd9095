Partial Class EditCustomer1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions3 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject13 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject14 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject15 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject16 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions4 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject17 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject18 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject19 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject20 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions5 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject21 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject22 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject23 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject24 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions6 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject25 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject26 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject27 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject28 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions7 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject29 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject30 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject31 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject32 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions8 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject33 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject34 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject35 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject36 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.RepositoryItemMemoEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.LookAndFeel = New DevExpress.XtraEditors.StyleController(Me.components)
        Me.pnlControl = New Selviren.CustomPanel()
        Me.pnlRigth = New Selviren.CustomPanel()
        Me.tabMenu = New Selviren.CustomTabControl()
        Me.TabGorusme = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chkShowNotes0 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkShowNotes3 = New DevExpress.XtraEditors.CheckEdit()
        Me.dgNotes = New DevExpress.XtraGrid.GridControl()
        Me.dgvNotes = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn19 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemMemoEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.colEditNote = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.btnEditNote = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.colDeleteNote = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.btnDeleteNote = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.NoteType = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.chkShowNotes2 = New DevExpress.XtraEditors.CheckEdit()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txtLastNumber = New DevExpress.XtraEditors.TextEdit()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtNextCallDate = New DevExpress.XtraEditors.DateEdit()
        Me.ddlFileStatus2 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtNotes = New DevExpress.XtraEditors.MemoEdit()
        Me.btnAddNote = New Selviren.CustomButton()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TabPromise = New System.Windows.Forms.TabPage()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.dgPromise = New DevExpress.XtraGrid.GridControl()
        Me.dgvPromise = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn14 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn15 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.chkIsPayed = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.GridColumn16 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEditPayment = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.btnEditPayment = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.colDeletePayment = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.btnDeletePayment = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.RepositoryItemMemoEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.txtPromiseDate = New DevExpress.XtraEditors.DateEdit()
        Me.btnAddPromise = New Selviren.CustomButton()
        Me.txtPromiseValue = New DevExpress.XtraEditors.TextEdit()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Tab118 = New System.Windows.Forms.TabPage()
        Me.lblLastQueryDate = New System.Windows.Forms.Label()
        Me.dg118 = New DevExpress.XtraGrid.GridControl()
        Me.dgv118 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn13 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn17 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn18 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn21 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn22 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn23 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn26 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn24 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEdit118 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.btnEdit118 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.colDelete118 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.btnDelete118 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ddlType = New System.Windows.Forms.ComboBox()
        Me.lblResult2 = New System.Windows.Forms.Label()
        Me.btnOkIsimden118Sorgula = New Selviren.CustomButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ddlSehir = New System.Windows.Forms.ComboBox()
        Me.lblSurname = New System.Windows.Forms.Label()
        Me.txtSurname = New System.Windows.Forms.TextBox()
        Me.lblName = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.TabGsmByTc = New System.Windows.Forms.TabPage()
        Me.dgGsmByTc = New DevExpress.XtraGrid.GridControl()
        Me.dgvGsmByTc = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn20 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn25 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn27 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn28 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn31 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn32 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.btnEditGsmByTc = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.GridColumn33 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.btnDeleteGsmByTc = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.chkAvea = New DevExpress.XtraEditors.CheckEdit()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.chkVodafone = New DevExpress.XtraEditors.CheckEdit()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.chkTurkcell = New DevExpress.XtraEditors.CheckEdit()
        Me.lblResult3 = New System.Windows.Forms.Label()
        Me.btnOkTcKndenGsmSorgula = New Selviren.CustomButton()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtGsmByTc = New System.Windows.Forms.TextBox()
        Me.TabMernis = New System.Windows.Forms.TabPage()
        Me.browserMernis = New System.Windows.Forms.WebBrowser()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.txtMernisDate = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.chkMernis = New DevExpress.XtraEditors.CheckEdit()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.TabSgk = New System.Windows.Forms.TabPage()
        Me.browserSgk = New System.Windows.Forms.WebBrowser()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.txtSgkDate = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.chkSgk = New DevExpress.XtraEditors.CheckEdit()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.TabEgm = New System.Windows.Forms.TabPage()
        Me.browserEgm = New System.Windows.Forms.WebBrowser()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.txtEgmDate = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.chkEgm = New DevExpress.XtraEditors.CheckEdit()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.TabEgmMah = New System.Windows.Forms.TabPage()
        Me.browserEgmMah = New System.Windows.Forms.WebBrowser()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.txtEgmMahDate = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.chkEgmMah = New DevExpress.XtraEditors.CheckEdit()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.TabSafahat = New System.Windows.Forms.TabPage()
        Me.browserSafahat = New System.Windows.Forms.WebBrowser()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtSafahatDate = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.chkSafahat = New DevExpress.XtraEditors.CheckEdit()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.pnlLeft = New Selviren.CustomPanel()
        Me.CustomTabControl1 = New Selviren.CustomTabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtEkAlan3 = New DevExpress.XtraEditors.TextEdit()
        Me.txtEkAlan2 = New DevExpress.XtraEditors.TextEdit()
        Me.txtEkAlan1 = New DevExpress.XtraEditors.TextEdit()
        Me.txtTebligatTarihi = New DevExpress.XtraEditors.DateEdit()
        Me.txtTebligatDurumu = New DevExpress.XtraEditors.TextEdit()
        Me.txtBarkod = New DevExpress.XtraEditors.TextEdit()
        Me.ddlGroup = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtName4 = New DevExpress.XtraEditors.TextEdit()
        Me.txtFileNo = New DevExpress.XtraEditors.TextEdit()
        Me.txtTotal = New DevExpress.XtraEditors.TextEdit()
        Me.btnCall3 = New Selviren.CustomButton()
        Me.txtBirthDate = New DevExpress.XtraEditors.DateEdit()
        Me.txtEsasNo = New DevExpress.XtraEditors.TextEdit()
        Me.btnSms0 = New Selviren.CustomButton()
        Me.txtMotherName = New DevExpress.XtraEditors.TextEdit()
        Me.btnCall4 = New Selviren.CustomButton()
        Me.btnCall2 = New Selviren.CustomButton()
        Me.txtFatherName = New DevExpress.XtraEditors.TextEdit()
        Me.txtPhone1IsTelefonu = New DevExpress.XtraEditors.TextEdit()
        Me.txtAgent = New DevExpress.XtraEditors.TextEdit()
        Me.txtIcraDairesi = New DevExpress.XtraEditors.TextEdit()
        Me.txtPhone2EvTelefonu = New DevExpress.XtraEditors.TextEdit()
        Me.txtTcNo = New DevExpress.XtraEditors.TextEdit()
        Me.txtName0 = New DevExpress.XtraEditors.TextEdit()
        Me.btnCall1 = New Selviren.CustomButton()
        Me.txtCity = New DevExpress.XtraEditors.TextEdit()
        Me.btnCall0 = New Selviren.CustomButton()
        Me.txtFileDate = New DevExpress.XtraEditors.DateEdit()
        Me.txtPhone0CepTelefonu = New DevExpress.XtraEditors.TextEdit()
        Me.txtPhone3YakiniTel1 = New DevExpress.XtraEditors.TextEdit()
        Me.txtFileStatus = New DevExpress.XtraEditors.TextEdit()
        Me.txtName5 = New DevExpress.XtraEditors.TextEdit()
        Me.txtFileType = New DevExpress.XtraEditors.TextEdit()
        Me.btnSms5 = New Selviren.CustomButton()
        Me.txtFileAccount = New DevExpress.XtraEditors.TextEdit()
        Me.txtPhone4YakiniTel2 = New DevExpress.XtraEditors.TextEdit()
        Me.btnSms4 = New Selviren.CustomButton()
        Me.txtName3 = New DevExpress.XtraEditors.TextEdit()
        Me.btnSms3 = New Selviren.CustomButton()
        Me.txtPhone5YakiniTel3 = New DevExpress.XtraEditors.TextEdit()
        Me.btnSms2 = New Selviren.CustomButton()
        Me.btnCall5 = New Selviren.CustomButton()
        Me.btnSms1 = New Selviren.CustomButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.txtNote = New DevExpress.XtraEditors.MemoEdit()
        Me.GroupControl5 = New System.Windows.Forms.GroupBox()
        Me.btnSave = New Selviren.CustomButton()
        Me.btnCancel = New Selviren.CustomButton()
        Me.LastNumber = New System.Windows.Forms.Label()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        CType(Me.RepositoryItemMemoEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LookAndFeel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlControl.SuspendLayout()
        Me.pnlRigth.SuspendLayout()
        Me.tabMenu.SuspendLayout()
        Me.TabGorusme.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.chkShowNotes0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkShowNotes3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnEditNote, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnDeleteNote, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkShowNotes2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.txtLastNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNextCallDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNextCallDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ddlFileStatus2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNotes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPromise.SuspendLayout()
        Me.Panel8.SuspendLayout()
        CType(Me.dgPromise, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvPromise, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsPayed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnEditPayment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnDeletePayment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemMemoEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        CType(Me.txtPromiseDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPromiseDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPromiseValue.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab118.SuspendLayout()
        CType(Me.dg118, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv118, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnEdit118, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnDelete118, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.TabGsmByTc.SuspendLayout()
        CType(Me.dgGsmByTc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvGsmByTc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnEditGsmByTc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnDeleteGsmByTc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.chkAvea.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkVodafone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTurkcell.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabMernis.SuspendLayout()
        Me.Panel9.SuspendLayout()
        CType(Me.chkMernis.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabSgk.SuspendLayout()
        Me.Panel10.SuspendLayout()
        CType(Me.chkSgk.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabEgm.SuspendLayout()
        Me.Panel11.SuspendLayout()
        CType(Me.chkEgm.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabEgmMah.SuspendLayout()
        Me.Panel12.SuspendLayout()
        CType(Me.chkEgmMah.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabSafahat.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.chkSafahat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLeft.SuspendLayout()
        Me.CustomTabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.txtEkAlan3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEkAlan2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEkAlan1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTebligatTarihi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTebligatTarihi.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTebligatDurumu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBarkod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ddlGroup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFileNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBirthDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBirthDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEsasNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMotherName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFatherName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhone1IsTelefonu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAgent.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIcraDairesi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhone2EvTelefonu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTcNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFileDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFileDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhone0CepTelefonu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhone3YakiniTel1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFileStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFileType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFileAccount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhone4YakiniTel2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhone5YakiniTel3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.txtNote.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        Me.SuspendLayout()
        '
        'RepositoryItemMemoEdit2
        '
        Me.RepositoryItemMemoEdit2.Name = "RepositoryItemMemoEdit2"
        Me.RepositoryItemMemoEdit2.ScrollBars = System.Windows.Forms.ScrollBars.Both
        '
        'LookAndFeel
        '
        Me.LookAndFeel.LookAndFeel.SkinName = "Caramel"
        Me.LookAndFeel.LookAndFeel.UseDefaultLookAndFeel = False
        '
        'pnlControl
        '
        Me.pnlControl.AutoSize = True
        Me.pnlControl.Controls.Add(Me.pnlRigth)
        Me.pnlControl.Controls.Add(Me.pnlLeft)
        Me.pnlControl.Controls.Add(Me.LastNumber)
        Me.pnlControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlControl.Location = New System.Drawing.Point(0, 0)
        Me.pnlControl.Name = "pnlControl"
        Me.pnlControl.Size = New System.Drawing.Size(1018, 743)
        Me.pnlControl.TabIndex = 86
        Me.pnlControl.Text = "PanelControl1"
        '
        'pnlRigth
        '
        Me.pnlRigth.Controls.Add(Me.tabMenu)
        Me.pnlRigth.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlRigth.Location = New System.Drawing.Point(290, 0)
        Me.pnlRigth.Name = "pnlRigth"
        Me.pnlRigth.Size = New System.Drawing.Size(728, 743)
        Me.pnlRigth.TabIndex = 91
        Me.pnlRigth.Text = "PanelControl3"
        '
        'tabMenu
        '
        Me.tabMenu.BackColorGradient1 = System.Drawing.SystemColors.ControlLightLight
        Me.tabMenu.BackColorGradient2 = System.Drawing.SystemColors.ControlLight
        Me.tabMenu.BorderColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.tabMenu.Controls.Add(Me.TabGorusme)
        Me.tabMenu.Controls.Add(Me.TabPromise)
        Me.tabMenu.Controls.Add(Me.Tab118)
        Me.tabMenu.Controls.Add(Me.TabGsmByTc)
        Me.tabMenu.Controls.Add(Me.TabMernis)
        Me.tabMenu.Controls.Add(Me.TabSgk)
        Me.tabMenu.Controls.Add(Me.TabEgm)
        Me.tabMenu.Controls.Add(Me.TabEgmMah)
        Me.tabMenu.Controls.Add(Me.TabSafahat)
        Me.tabMenu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabMenu.ItemSize = New System.Drawing.Size(0, 28)
        Me.tabMenu.Location = New System.Drawing.Point(0, 0)
        Me.tabMenu.Name = "tabMenu"
        Me.tabMenu.Padding = New System.Drawing.Point(9, 0)
        Me.tabMenu.SelectedIndex = 0
        Me.tabMenu.Size = New System.Drawing.Size(728, 743)
        Me.tabMenu.TabActiveBackColorGradient1 = System.Drawing.SystemColors.ControlLightLight
        Me.tabMenu.TabActiveBackColorGradient2 = System.Drawing.SystemColors.ControlLightLight
        Me.tabMenu.TabActiveBorderColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.tabMenu.TabBackColorGradient1 = System.Drawing.SystemColors.Control
        Me.tabMenu.TabBackColorGradient2 = System.Drawing.SystemColors.Control
        Me.tabMenu.TabBorderColor = System.Drawing.SystemColors.ControlDark
        Me.tabMenu.TabDisabledForeColor = System.Drawing.SystemColors.ControlLight
        Me.tabMenu.TabEnabledForeColor = System.Drawing.SystemColors.ControlText
        Me.tabMenu.TabHeightIncrementor = 15
        Me.tabMenu.TabIndex = 89
        '
        'TabGorusme
        '
        Me.TabGorusme.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabGorusme.Controls.Add(Me.Panel1)
        Me.TabGorusme.Controls.Add(Me.Panel3)
        Me.TabGorusme.Location = New System.Drawing.Point(4, 32)
        Me.TabGorusme.Name = "TabGorusme"
        Me.TabGorusme.Size = New System.Drawing.Size(720, 707)
        Me.TabGorusme.TabIndex = 0
        Me.TabGorusme.Text = "Gelişmeler  "
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.chkShowNotes0)
        Me.Panel1.Controls.Add(Me.chkShowNotes3)
        Me.Panel1.Controls.Add(Me.dgNotes)
        Me.Panel1.Controls.Add(Me.chkShowNotes2)
        Me.Panel1.Controls.Add(Me.Label32)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 162)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(720, 545)
        Me.Panel1.TabIndex = 102
        '
        'chkShowNotes0
        '
        Me.chkShowNotes0.EditValue = True
        Me.chkShowNotes0.Location = New System.Drawing.Point(3, 2)
        Me.chkShowNotes0.Name = "chkShowNotes0"
        Me.chkShowNotes0.Properties.Caption = "Gelişmeleri Göster"
        Me.chkShowNotes0.Size = New System.Drawing.Size(110, 19)
        Me.chkShowNotes0.StyleController = Me.LookAndFeel
        Me.chkShowNotes0.TabIndex = 146
        '
        'chkShowNotes3
        '
        Me.chkShowNotes3.EditValue = True
        Me.chkShowNotes3.Location = New System.Drawing.Point(119, 2)
        Me.chkShowNotes3.Name = "chkShowNotes3"
        Me.chkShowNotes3.Properties.Caption = "Sms'leri Göster"
        Me.chkShowNotes3.Size = New System.Drawing.Size(101, 19)
        Me.chkShowNotes3.StyleController = Me.LookAndFeel
        Me.chkShowNotes3.TabIndex = 100
        '
        'dgNotes
        '
        Me.dgNotes.Cursor = System.Windows.Forms.Cursors.Default
        Me.dgNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgNotes.Location = New System.Drawing.Point(0, 22)
        Me.dgNotes.LookAndFeel.SkinName = "Caramel"
        Me.dgNotes.LookAndFeel.UseDefaultLookAndFeel = False
        Me.dgNotes.MainView = Me.dgvNotes
        Me.dgNotes.Name = "dgNotes"
        Me.dgNotes.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.btnEditNote, Me.btnDeleteNote, Me.RepositoryItemMemoEdit1})
        Me.dgNotes.Size = New System.Drawing.Size(720, 523)
        Me.dgNotes.TabIndex = 99
        Me.dgNotes.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.dgvNotes})
        '
        'dgvNotes
        '
        Me.dgvNotes.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn3, Me.GridColumn4, Me.GridColumn5, Me.GridColumn19, Me.GridColumn6, Me.colEditNote, Me.colDeleteNote, Me.NoteType})
        Me.dgvNotes.GridControl = Me.dgNotes
        Me.dgvNotes.Name = "dgvNotes"
        Me.dgvNotes.OptionsBehavior.ReadOnly = True
        Me.dgvNotes.OptionsCustomization.AllowGroup = False
        Me.dgvNotes.OptionsView.RowAutoHeight = True
        Me.dgvNotes.OptionsView.ShowFooter = True
        Me.dgvNotes.OptionsView.ShowGroupPanel = False
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "RecId"
        Me.GridColumn3.FieldName = "RecId"
        Me.GridColumn3.Name = "GridColumn3"
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Kayıt Tarihi"
        Me.GridColumn4.DisplayFormat.FormatString = "dd.MM.yyy HH:mm:ss"
        Me.GridColumn4.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn4.FieldName = "CreatedDate"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.AllowEdit = False
        Me.GridColumn4.OptionsColumn.ReadOnly = True
        Me.GridColumn4.OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.Excel
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 0
        Me.GridColumn4.Width = 156
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "Agent"
        Me.GridColumn5.FieldName = "Agent"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.OptionsColumn.AllowEdit = False
        Me.GridColumn5.OptionsColumn.ReadOnly = True
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 1
        Me.GridColumn5.Width = 78
        '
        'GridColumn19
        '
        Me.GridColumn19.Caption = "Numara"
        Me.GridColumn19.FieldName = "Phone"
        Me.GridColumn19.Name = "GridColumn19"
        Me.GridColumn19.Visible = True
        Me.GridColumn19.VisibleIndex = 2
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "Not"
        Me.GridColumn6.ColumnEdit = Me.RepositoryItemMemoEdit1
        Me.GridColumn6.FieldName = "Note"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.OptionsColumn.ReadOnly = True
        Me.GridColumn6.OptionsFilter.AllowFilter = False
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 3
        Me.GridColumn6.Width = 356
        '
        'RepositoryItemMemoEdit1
        '
        Me.RepositoryItemMemoEdit1.Name = "RepositoryItemMemoEdit1"
        Me.RepositoryItemMemoEdit1.ScrollBars = System.Windows.Forms.ScrollBars.None
        '
        'colEditNote
        '
        Me.colEditNote.Caption = "Düzenle"
        Me.colEditNote.ColumnEdit = Me.btnEditNote
        Me.colEditNote.FieldName = "RecId"
        Me.colEditNote.Name = "colEditNote"
        Me.colEditNote.OptionsColumn.ReadOnly = True
        Me.colEditNote.Visible = True
        Me.colEditNote.VisibleIndex = 4
        Me.colEditNote.Width = 77
        '
        'btnEditNote
        '
        SerializableAppearanceObject1.Options.UseTextOptions = True
        SerializableAppearanceObject2.Options.UseTextOptions = True
        SerializableAppearanceObject7.Options.UseTextOptions = True
        SerializableAppearanceObject8.Options.UseTextOptions = True
        Me.btnEditNote.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Düzenle", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.btnEditNote.Name = "btnEditNote"
        Me.btnEditNote.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'colDeleteNote
        '
        Me.colDeleteNote.Caption = "Sil"
        Me.colDeleteNote.ColumnEdit = Me.btnDeleteNote
        Me.colDeleteNote.FieldName = "RecId"
        Me.colDeleteNote.Name = "colDeleteNote"
        Me.colDeleteNote.OptionsColumn.ReadOnly = True
        Me.colDeleteNote.OptionsColumn.ShowInCustomizationForm = False
        Me.colDeleteNote.Visible = True
        Me.colDeleteNote.VisibleIndex = 5
        Me.colDeleteNote.Width = 63
        '
        'btnDeleteNote
        '
        Me.btnDeleteNote.AutoHeight = False
        Me.btnDeleteNote.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Sil", -1, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, SerializableAppearanceObject4, SerializableAppearanceObject9, SerializableAppearanceObject10, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.btnDeleteNote.Name = "btnDeleteNote"
        Me.btnDeleteNote.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'NoteType
        '
        Me.NoteType.Caption = "GridColumn20"
        Me.NoteType.FieldName = "NoteType"
        Me.NoteType.Name = "NoteType"
        Me.NoteType.OptionsColumn.AllowEdit = False
        Me.NoteType.OptionsColumn.ShowInCustomizationForm = False
        Me.NoteType.OptionsColumn.ShowInExpressionEditor = False
        '
        'chkShowNotes2
        '
        Me.chkShowNotes2.Location = New System.Drawing.Point(226, 2)
        Me.chkShowNotes2.Name = "chkShowNotes2"
        Me.chkShowNotes2.Properties.Caption = "Güncellemeleri Göster"
        Me.chkShowNotes2.Size = New System.Drawing.Size(140, 19)
        Me.chkShowNotes2.StyleController = Me.LookAndFeel
        Me.chkShowNotes2.TabIndex = 96
        '
        'Label32
        '
        Me.Label32.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label32.Location = New System.Drawing.Point(0, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(720, 22)
        Me.Label32.TabIndex = 98
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.txtLastNumber)
        Me.Panel3.Controls.Add(Me.Label17)
        Me.Panel3.Controls.Add(Me.txtNextCallDate)
        Me.Panel3.Controls.Add(Me.ddlFileStatus2)
        Me.Panel3.Controls.Add(Me.txtNotes)
        Me.Panel3.Controls.Add(Me.btnAddNote)
        Me.Panel3.Controls.Add(Me.Label29)
        Me.Panel3.Controls.Add(Me.Label35)
        Me.Panel3.Controls.Add(Me.Label23)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(720, 162)
        Me.Panel3.TabIndex = 104
        '
        'txtLastNumber
        '
        Me.txtLastNumber.Location = New System.Drawing.Point(90, 36)
        Me.txtLastNumber.Name = "txtLastNumber"
        Me.txtLastNumber.Size = New System.Drawing.Size(98, 20)
        Me.txtLastNumber.StyleController = Me.LookAndFeel
        Me.txtLastNumber.TabIndex = 148
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(3, 39)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(87, 13)
        Me.Label17.TabIndex = 147
        Me.Label17.Text = "Aranan Numara :"
        '
        'txtNextCallDate
        '
        Me.txtNextCallDate.EditValue = Nothing
        Me.txtNextCallDate.Location = New System.Drawing.Point(309, 10)
        Me.txtNextCallDate.Name = "txtNextCallDate"
        Me.txtNextCallDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtNextCallDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtNextCallDate.Properties.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.txtNextCallDate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtNextCallDate.Properties.EditFormat.FormatString = "dd.MM.yyyy"
        Me.txtNextCallDate.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtNextCallDate.Properties.Mask.EditMask = "dd.MM.yyyy"
        Me.txtNextCallDate.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtNextCallDate.Size = New System.Drawing.Size(86, 20)
        Me.txtNextCallDate.StyleController = Me.LookAndFeel
        Me.txtNextCallDate.TabIndex = 136
        '
        'ddlFileStatus2
        '
        Me.ddlFileStatus2.Location = New System.Drawing.Point(90, 10)
        Me.ddlFileStatus2.Name = "ddlFileStatus2"
        Me.ddlFileStatus2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ddlFileStatus2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ddlFileStatus2.Size = New System.Drawing.Size(98, 20)
        Me.ddlFileStatus2.StyleController = Me.LookAndFeel
        Me.ddlFileStatus2.TabIndex = 123
        '
        'txtNotes
        '
        Me.txtNotes.Location = New System.Drawing.Point(90, 62)
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Size = New System.Drawing.Size(423, 93)
        Me.txtNotes.StyleController = Me.LookAndFeel
        Me.txtNotes.TabIndex = 25
        '
        'btnAddNote
        '
        Me.btnAddNote.Location = New System.Drawing.Point(401, 8)
        Me.btnAddNote.Name = "btnAddNote"
        Me.btnAddNote.RoundCorners = Selviren.Corners.All
        Me.btnAddNote.Size = New System.Drawing.Size(112, 24)
        Me.btnAddNote.TabIndex = 24
        Me.btnAddNote.Text = "Görüşme Notu Ekle"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(9, 65)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(81, 13)
        Me.Label29.TabIndex = 73
        Me.Label29.Text = "Görüşme Notu :"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(-3, 12)
        Me.Label35.Name = "Label35"
        Me.Label35.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label35.Size = New System.Drawing.Size(93, 16)
        Me.Label35.TabIndex = 101
        Me.Label35.Text = "Gelişme Sonucu :"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(186, 12)
        Me.Label23.Name = "Label23"
        Me.Label23.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label23.Size = New System.Drawing.Size(126, 16)
        Me.Label23.TabIndex = 82
        Me.Label23.Text = "Sonraki Görüşme Tarihi :"
        '
        'TabPromise
        '
        Me.TabPromise.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPromise.Controls.Add(Me.Panel8)
        Me.TabPromise.Controls.Add(Me.Panel6)
        Me.TabPromise.Location = New System.Drawing.Point(4, 32)
        Me.TabPromise.Name = "TabPromise"
        Me.TabPromise.Size = New System.Drawing.Size(720, 707)
        Me.TabPromise.TabIndex = 1
        Me.TabPromise.Text = "Ödeme Sözleri"
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.dgPromise)
        Me.Panel8.Controls.Add(Me.Label42)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(0, 53)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(720, 654)
        Me.Panel8.TabIndex = 9
        '
        'dgPromise
        '
        Me.dgPromise.Cursor = System.Windows.Forms.Cursors.Default
        Me.dgPromise.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgPromise.Location = New System.Drawing.Point(0, 22)
        Me.dgPromise.LookAndFeel.SkinName = "Caramel"
        Me.dgPromise.LookAndFeel.UseDefaultLookAndFeel = False
        Me.dgPromise.MainView = Me.dgvPromise
        Me.dgPromise.Name = "dgPromise"
        Me.dgPromise.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.btnEditPayment, Me.btnDeletePayment, Me.RepositoryItemMemoEdit3, Me.chkIsPayed})
        Me.dgPromise.Size = New System.Drawing.Size(720, 632)
        Me.dgPromise.TabIndex = 100
        Me.dgPromise.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.dgvPromise})
        '
        'dgvPromise
        '
        Me.dgvPromise.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn7, Me.GridColumn9, Me.GridColumn10, Me.GridColumn11, Me.GridColumn14, Me.GridColumn15, Me.GridColumn16, Me.colEditPayment, Me.colDeletePayment})
        Me.dgvPromise.GridControl = Me.dgPromise
        Me.dgvPromise.Name = "dgvPromise"
        Me.dgvPromise.OptionsBehavior.ReadOnly = True
        Me.dgvPromise.OptionsCustomization.AllowGroup = False
        Me.dgvPromise.OptionsView.RowAutoHeight = True
        Me.dgvPromise.OptionsView.ShowFooter = True
        Me.dgvPromise.OptionsView.ShowGroupPanel = False
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "RecId"
        Me.GridColumn7.FieldName = "RecId"
        Me.GridColumn7.Name = "GridColumn7"
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "Kayıt Tarihi"
        Me.GridColumn9.DisplayFormat.FormatString = "dd.MM.yyyy HH:mm:ss"
        Me.GridColumn9.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn9.FieldName = "CreatedDate"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.OptionsColumn.AllowEdit = False
        Me.GridColumn9.OptionsColumn.ReadOnly = True
        Me.GridColumn9.OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.Excel
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 0
        Me.GridColumn9.Width = 145
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "Agent"
        Me.GridColumn10.FieldName = "Agent"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.OptionsColumn.AllowEdit = False
        Me.GridColumn10.OptionsColumn.ReadOnly = True
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 1
        Me.GridColumn10.Width = 87
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "Ö.S. Tarihi"
        Me.GridColumn11.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.GridColumn11.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn11.FieldName = "PromiseDate"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 5
        Me.GridColumn11.Width = 84
        '
        'GridColumn14
        '
        Me.GridColumn14.Caption = "Ö.S. Tutarı"
        Me.GridColumn14.FieldName = "PromiseValue"
        Me.GridColumn14.Name = "GridColumn14"
        Me.GridColumn14.Visible = True
        Me.GridColumn14.VisibleIndex = 4
        Me.GridColumn14.Width = 84
        '
        'GridColumn15
        '
        Me.GridColumn15.Caption = "Ödendi"
        Me.GridColumn15.ColumnEdit = Me.chkIsPayed
        Me.GridColumn15.FieldName = "IsPayed"
        Me.GridColumn15.Name = "GridColumn15"
        Me.GridColumn15.OptionsColumn.AllowEdit = False
        Me.GridColumn15.OptionsColumn.ReadOnly = True
        Me.GridColumn15.Visible = True
        Me.GridColumn15.VisibleIndex = 3
        Me.GridColumn15.Width = 84
        '
        'chkIsPayed
        '
        Me.chkIsPayed.AutoHeight = False
        Me.chkIsPayed.Name = "chkIsPayed"
        Me.chkIsPayed.ValueChecked = 1
        Me.chkIsPayed.ValueUnchecked = 0
        '
        'GridColumn16
        '
        Me.GridColumn16.Caption = "Ödenen"
        Me.GridColumn16.FieldName = "PayedValue"
        Me.GridColumn16.Name = "GridColumn16"
        Me.GridColumn16.Visible = True
        Me.GridColumn16.VisibleIndex = 2
        Me.GridColumn16.Width = 84
        '
        'colEditPayment
        '
        Me.colEditPayment.Caption = "Düzenle"
        Me.colEditPayment.ColumnEdit = Me.btnEditPayment
        Me.colEditPayment.FieldName = "RecId"
        Me.colEditPayment.Name = "colEditPayment"
        Me.colEditPayment.OptionsColumn.ReadOnly = True
        Me.colEditPayment.Visible = True
        Me.colEditPayment.VisibleIndex = 6
        Me.colEditPayment.Width = 86
        '
        'btnEditPayment
        '
        SerializableAppearanceObject13.Options.UseTextOptions = True
        SerializableAppearanceObject14.Options.UseTextOptions = True
        SerializableAppearanceObject15.Options.UseTextOptions = True
        SerializableAppearanceObject16.Options.UseTextOptions = True
        Me.btnEditPayment.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Düzenle", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.btnEditPayment.Name = "btnEditPayment"
        Me.btnEditPayment.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'colDeletePayment
        '
        Me.colDeletePayment.Caption = "Sil"
        Me.colDeletePayment.ColumnEdit = Me.btnDeletePayment
        Me.colDeletePayment.FieldName = "RecId"
        Me.colDeletePayment.Name = "colDeletePayment"
        Me.colDeletePayment.OptionsColumn.ReadOnly = True
        Me.colDeletePayment.OptionsColumn.ShowInCustomizationForm = False
        Me.colDeletePayment.OptionsColumn.ShowInExpressionEditor = False
        Me.colDeletePayment.Visible = True
        Me.colDeletePayment.VisibleIndex = 7
        Me.colDeletePayment.Width = 76
        '
        'btnDeletePayment
        '
        Me.btnDeletePayment.AutoHeight = False
        Me.btnDeletePayment.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Sil", -1, True, True, False, EditorButtonImageOptions4, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject17, SerializableAppearanceObject18, SerializableAppearanceObject19, SerializableAppearanceObject20, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.btnDeletePayment.Name = "btnDeletePayment"
        Me.btnDeletePayment.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'RepositoryItemMemoEdit3
        '
        Me.RepositoryItemMemoEdit3.Name = "RepositoryItemMemoEdit3"
        Me.RepositoryItemMemoEdit3.WordWrap = False
        '
        'Label42
        '
        Me.Label42.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label42.Location = New System.Drawing.Point(0, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(720, 22)
        Me.Label42.TabIndex = 98
        Me.Label42.Text = "Ödeme Sözleri :"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.txtPromiseDate)
        Me.Panel6.Controls.Add(Me.btnAddPromise)
        Me.Panel6.Controls.Add(Me.txtPromiseValue)
        Me.Panel6.Controls.Add(Me.Label36)
        Me.Panel6.Controls.Add(Me.Label33)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(720, 53)
        Me.Panel6.TabIndex = 7
        '
        'txtPromiseDate
        '
        Me.txtPromiseDate.EditValue = Nothing
        Me.txtPromiseDate.Location = New System.Drawing.Point(99, 10)
        Me.txtPromiseDate.Name = "txtPromiseDate"
        Me.txtPromiseDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtPromiseDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtPromiseDate.Properties.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.txtPromiseDate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtPromiseDate.Properties.EditFormat.FormatString = "dd.MM.yyyy"
        Me.txtPromiseDate.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtPromiseDate.Properties.Mask.EditMask = "dd.MM.yyyy"
        Me.txtPromiseDate.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtPromiseDate.Size = New System.Drawing.Size(98, 20)
        Me.txtPromiseDate.StyleController = Me.LookAndFeel
        Me.txtPromiseDate.TabIndex = 137
        '
        'btnAddPromise
        '
        Me.btnAddPromise.Location = New System.Drawing.Point(401, 8)
        Me.btnAddPromise.Name = "btnAddPromise"
        Me.btnAddPromise.RoundCorners = Selviren.Corners.All
        Me.btnAddPromise.Size = New System.Drawing.Size(103, 24)
        Me.btnAddPromise.TabIndex = 104
        Me.btnAddPromise.Text = "Ödeme Sözü Ekle"
        '
        'txtPromiseValue
        '
        Me.txtPromiseValue.Location = New System.Drawing.Point(310, 10)
        Me.txtPromiseValue.Name = "txtPromiseValue"
        Me.txtPromiseValue.Size = New System.Drawing.Size(86, 20)
        Me.txtPromiseValue.StyleController = Me.LookAndFeel
        Me.txtPromiseValue.TabIndex = 22
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(201, 10)
        Me.Label36.Name = "Label36"
        Me.Label36.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label36.Size = New System.Drawing.Size(115, 20)
        Me.Label36.TabIndex = 103
        Me.Label36.Text = "Ödeme Sözü Tutarı :"
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(5, 10)
        Me.Label33.Name = "Label33"
        Me.Label33.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label33.Size = New System.Drawing.Size(107, 20)
        Me.Label33.TabIndex = 99
        Me.Label33.Text = "Ödeme Sözü Tar :"
        '
        'Tab118
        '
        Me.Tab118.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Tab118.Controls.Add(Me.lblLastQueryDate)
        Me.Tab118.Controls.Add(Me.dg118)
        Me.Tab118.Controls.Add(Me.Label10)
        Me.Tab118.Controls.Add(Me.Panel4)
        Me.Tab118.Location = New System.Drawing.Point(4, 32)
        Me.Tab118.Name = "Tab118"
        Me.Tab118.Size = New System.Drawing.Size(720, 707)
        Me.Tab118.TabIndex = 7
        Me.Tab118.Text = "118"
        '
        'lblLastQueryDate
        '
        Me.lblLastQueryDate.AutoSize = True
        Me.lblLastQueryDate.BackColor = System.Drawing.Color.Transparent
        Me.lblLastQueryDate.Location = New System.Drawing.Point(162, 94)
        Me.lblLastQueryDate.Name = "lblLastQueryDate"
        Me.lblLastQueryDate.Size = New System.Drawing.Size(0, 13)
        Me.lblLastQueryDate.TabIndex = 116
        Me.lblLastQueryDate.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'dg118
        '
        Me.dg118.Cursor = System.Windows.Forms.Cursors.Default
        Me.dg118.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dg118.Location = New System.Drawing.Point(0, 112)
        Me.dg118.LookAndFeel.SkinName = "Caramel"
        Me.dg118.LookAndFeel.UseDefaultLookAndFeel = False
        Me.dg118.MainView = Me.dgv118
        Me.dg118.Name = "dg118"
        Me.dg118.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.btnEdit118, Me.btnDelete118})
        Me.dg118.Size = New System.Drawing.Size(720, 595)
        Me.dg118.TabIndex = 107
        Me.dg118.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.dgv118})
        '
        'dgv118
        '
        Me.dgv118.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn12, Me.GridColumn13, Me.GridColumn17, Me.GridColumn18, Me.GridColumn21, Me.GridColumn22, Me.GridColumn23, Me.GridColumn26, Me.GridColumn24, Me.colEdit118, Me.colDelete118})
        Me.dgv118.GridControl = Me.dg118
        Me.dgv118.Name = "dgv118"
        Me.dgv118.OptionsBehavior.ReadOnly = True
        Me.dgv118.OptionsCustomization.AllowGroup = False
        Me.dgv118.OptionsView.RowAutoHeight = True
        Me.dgv118.OptionsView.ShowFooter = True
        Me.dgv118.OptionsView.ShowGroupPanel = False
        '
        'GridColumn12
        '
        Me.GridColumn12.Caption = "RecId"
        Me.GridColumn12.FieldName = "RecId"
        Me.GridColumn12.Name = "GridColumn12"
        '
        'GridColumn13
        '
        Me.GridColumn13.Caption = "Kayıt Tarihi"
        Me.GridColumn13.DisplayFormat.FormatString = "dd.MM.yyy HH:mm:ss"
        Me.GridColumn13.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn13.FieldName = "CreatedDate"
        Me.GridColumn13.Name = "GridColumn13"
        Me.GridColumn13.OptionsColumn.AllowEdit = False
        Me.GridColumn13.OptionsColumn.ReadOnly = True
        Me.GridColumn13.OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.Excel
        Me.GridColumn13.Visible = True
        Me.GridColumn13.VisibleIndex = 0
        Me.GridColumn13.Width = 96
        '
        'GridColumn17
        '
        Me.GridColumn17.Caption = "Adı Soyadı"
        Me.GridColumn17.FieldName = "Name"
        Me.GridColumn17.Name = "GridColumn17"
        Me.GridColumn17.OptionsColumn.AllowEdit = False
        Me.GridColumn17.OptionsColumn.ReadOnly = True
        Me.GridColumn17.Visible = True
        Me.GridColumn17.VisibleIndex = 1
        Me.GridColumn17.Width = 79
        '
        'GridColumn18
        '
        Me.GridColumn18.Caption = "Telefon"
        Me.GridColumn18.FieldName = "Phone"
        Me.GridColumn18.Name = "GridColumn18"
        Me.GridColumn18.Visible = True
        Me.GridColumn18.VisibleIndex = 2
        Me.GridColumn18.Width = 76
        '
        'GridColumn21
        '
        Me.GridColumn21.Caption = "Operator"
        Me.GridColumn21.FieldName = "Operator"
        Me.GridColumn21.Name = "GridColumn21"
        Me.GridColumn21.Visible = True
        Me.GridColumn21.VisibleIndex = 3
        Me.GridColumn21.Width = 76
        '
        'GridColumn22
        '
        Me.GridColumn22.Caption = "Şehir"
        Me.GridColumn22.FieldName = "City"
        Me.GridColumn22.Name = "GridColumn22"
        Me.GridColumn22.Visible = True
        Me.GridColumn22.VisibleIndex = 4
        Me.GridColumn22.Width = 76
        '
        'GridColumn23
        '
        Me.GridColumn23.Caption = "İlçe"
        Me.GridColumn23.FieldName = "State"
        Me.GridColumn23.Name = "GridColumn23"
        Me.GridColumn23.Visible = True
        Me.GridColumn23.VisibleIndex = 5
        Me.GridColumn23.Width = 76
        '
        'GridColumn26
        '
        Me.GridColumn26.Caption = "Adres"
        Me.GridColumn26.FieldName = "Address"
        Me.GridColumn26.Name = "GridColumn26"
        Me.GridColumn26.Visible = True
        Me.GridColumn26.VisibleIndex = 6
        '
        'GridColumn24
        '
        Me.GridColumn24.Caption = "Durumu"
        Me.GridColumn24.FieldName = "Status2"
        Me.GridColumn24.Name = "GridColumn24"
        Me.GridColumn24.Visible = True
        Me.GridColumn24.VisibleIndex = 7
        Me.GridColumn24.Width = 76
        '
        'colEdit118
        '
        Me.colEdit118.Caption = "Düzenle"
        Me.colEdit118.ColumnEdit = Me.btnEdit118
        Me.colEdit118.FieldName = "RecId"
        Me.colEdit118.Name = "colEdit118"
        Me.colEdit118.OptionsColumn.ReadOnly = True
        Me.colEdit118.Visible = True
        Me.colEdit118.VisibleIndex = 8
        Me.colEdit118.Width = 78
        '
        'btnEdit118
        '
        SerializableAppearanceObject21.Options.UseTextOptions = True
        SerializableAppearanceObject22.Options.UseTextOptions = True
        SerializableAppearanceObject23.Options.UseTextOptions = True
        SerializableAppearanceObject24.Options.UseTextOptions = True
        Me.btnEdit118.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Düzenle", -1, True, True, False, EditorButtonImageOptions5, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject21, SerializableAppearanceObject22, SerializableAppearanceObject23, SerializableAppearanceObject24, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.btnEdit118.Name = "btnEdit118"
        Me.btnEdit118.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'colDelete118
        '
        Me.colDelete118.Caption = "Sil"
        Me.colDelete118.ColumnEdit = Me.btnDelete118
        Me.colDelete118.FieldName = "RecId"
        Me.colDelete118.Name = "colDelete118"
        Me.colDelete118.OptionsColumn.ReadOnly = True
        Me.colDelete118.OptionsColumn.ShowInCustomizationForm = False
        Me.colDelete118.Visible = True
        Me.colDelete118.VisibleIndex = 9
        '
        'btnDelete118
        '
        Me.btnDelete118.AutoHeight = False
        Me.btnDelete118.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Sil", -1, True, True, False, EditorButtonImageOptions6, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject25, SerializableAppearanceObject26, SerializableAppearanceObject27, SerializableAppearanceObject28, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.btnDelete118.Name = "btnDelete118"
        Me.btnDelete118.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label10.Location = New System.Drawing.Point(0, 90)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(720, 22)
        Me.Label10.TabIndex = 106
        Me.Label10.Text = "Sorgulama Sonucu "
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Panel4.Controls.Add(Me.Label7)
        Me.Panel4.Controls.Add(Me.ddlType)
        Me.Panel4.Controls.Add(Me.lblResult2)
        Me.Panel4.Controls.Add(Me.btnOkIsimden118Sorgula)
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Controls.Add(Me.ddlSehir)
        Me.Panel4.Controls.Add(Me.lblSurname)
        Me.Panel4.Controls.Add(Me.txtSurname)
        Me.Panel4.Controls.Add(Me.lblName)
        Me.Panel4.Controls.Add(Me.txtName)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(720, 90)
        Me.Panel4.TabIndex = 105
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(199, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(64, 13)
        Me.Label7.TabIndex = 116
        Me.Label7.Text = "Kişi/Kurum :"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ddlType
        '
        Me.ddlType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlType.Enabled = False
        Me.ddlType.Location = New System.Drawing.Point(269, 12)
        Me.ddlType.Name = "ddlType"
        Me.ddlType.Size = New System.Drawing.Size(105, 21)
        Me.ddlType.TabIndex = 115
        '
        'lblResult2
        '
        Me.lblResult2.AutoSize = True
        Me.lblResult2.Location = New System.Drawing.Point(387, 41)
        Me.lblResult2.Name = "lblResult2"
        Me.lblResult2.Size = New System.Drawing.Size(0, 13)
        Me.lblResult2.TabIndex = 114
        '
        'btnOkIsimden118Sorgula
        '
        Me.btnOkIsimden118Sorgula.Location = New System.Drawing.Point(385, 12)
        Me.btnOkIsimden118Sorgula.Name = "btnOkIsimden118Sorgula"
        Me.btnOkIsimden118Sorgula.RoundCorners = Selviren.Corners.All
        Me.btnOkIsimden118Sorgula.Size = New System.Drawing.Size(75, 23)
        Me.btnOkIsimden118Sorgula.TabIndex = 113
        Me.btnOkIsimden118Sorgula.Text = "Sorgula"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(226, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(37, 13)
        Me.Label6.TabIndex = 110
        Me.Label6.Text = "Şehir :"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ddlSehir
        '
        Me.ddlSehir.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlSehir.Enabled = False
        Me.ddlSehir.Location = New System.Drawing.Point(269, 37)
        Me.ddlSehir.Name = "ddlSehir"
        Me.ddlSehir.Size = New System.Drawing.Size(105, 21)
        Me.ddlSehir.TabIndex = 109
        '
        'lblSurname
        '
        Me.lblSurname.AutoSize = True
        Me.lblSurname.BackColor = System.Drawing.Color.Transparent
        Me.lblSurname.Location = New System.Drawing.Point(20, 41)
        Me.lblSurname.Name = "lblSurname"
        Me.lblSurname.Size = New System.Drawing.Size(45, 13)
        Me.lblSurname.TabIndex = 107
        Me.lblSurname.Text = "Soyadı :"
        '
        'txtSurname
        '
        Me.txtSurname.Enabled = False
        Me.txtSurname.Location = New System.Drawing.Point(71, 38)
        Me.txtSurname.Name = "txtSurname"
        Me.txtSurname.Size = New System.Drawing.Size(127, 20)
        Me.txtSurname.TabIndex = 108
        '
        'lblName
        '
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Location = New System.Drawing.Point(3, 15)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(62, 13)
        Me.lblName.TabIndex = 105
        Me.lblName.Text = "Adı :"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtName
        '
        Me.txtName.Enabled = False
        Me.txtName.Location = New System.Drawing.Point(71, 12)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(127, 20)
        Me.txtName.TabIndex = 106
        '
        'TabGsmByTc
        '
        Me.TabGsmByTc.Controls.Add(Me.dgGsmByTc)
        Me.TabGsmByTc.Controls.Add(Me.Label21)
        Me.TabGsmByTc.Controls.Add(Me.Panel5)
        Me.TabGsmByTc.Location = New System.Drawing.Point(4, 32)
        Me.TabGsmByTc.Name = "TabGsmByTc"
        Me.TabGsmByTc.Size = New System.Drawing.Size(720, 707)
        Me.TabGsmByTc.TabIndex = 8
        Me.TabGsmByTc.Text = "Tckn'den Gsm"
        Me.TabGsmByTc.UseVisualStyleBackColor = True
        '
        'dgGsmByTc
        '
        Me.dgGsmByTc.Cursor = System.Windows.Forms.Cursors.Default
        Me.dgGsmByTc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgGsmByTc.Location = New System.Drawing.Point(0, 112)
        Me.dgGsmByTc.LookAndFeel.SkinName = "Caramel"
        Me.dgGsmByTc.LookAndFeel.UseDefaultLookAndFeel = False
        Me.dgGsmByTc.MainView = Me.dgvGsmByTc
        Me.dgGsmByTc.Name = "dgGsmByTc"
        Me.dgGsmByTc.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.btnEditGsmByTc, Me.btnDeleteGsmByTc})
        Me.dgGsmByTc.Size = New System.Drawing.Size(720, 595)
        Me.dgGsmByTc.TabIndex = 110
        Me.dgGsmByTc.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.dgvGsmByTc})
        '
        'dgvGsmByTc
        '
        Me.dgvGsmByTc.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn20, Me.GridColumn25, Me.GridColumn27, Me.GridColumn28, Me.GridColumn31, Me.GridColumn32, Me.GridColumn33})
        Me.dgvGsmByTc.GridControl = Me.dgGsmByTc
        Me.dgvGsmByTc.Name = "dgvGsmByTc"
        Me.dgvGsmByTc.OptionsBehavior.ReadOnly = True
        Me.dgvGsmByTc.OptionsCustomization.AllowGroup = False
        Me.dgvGsmByTc.OptionsView.RowAutoHeight = True
        Me.dgvGsmByTc.OptionsView.ShowFooter = True
        Me.dgvGsmByTc.OptionsView.ShowGroupPanel = False
        '
        'GridColumn20
        '
        Me.GridColumn20.Caption = "RecId"
        Me.GridColumn20.FieldName = "RecId"
        Me.GridColumn20.Name = "GridColumn20"
        '
        'GridColumn25
        '
        Me.GridColumn25.Caption = "Kayıt Tarihi"
        Me.GridColumn25.DisplayFormat.FormatString = "dd.MM.yyy HH:mm:ss"
        Me.GridColumn25.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn25.FieldName = "CreatedDate"
        Me.GridColumn25.Name = "GridColumn25"
        Me.GridColumn25.OptionsColumn.AllowEdit = False
        Me.GridColumn25.OptionsColumn.ReadOnly = True
        Me.GridColumn25.OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.Excel
        Me.GridColumn25.Visible = True
        Me.GridColumn25.VisibleIndex = 0
        Me.GridColumn25.Width = 96
        '
        'GridColumn27
        '
        Me.GridColumn27.Caption = "Telefon"
        Me.GridColumn27.FieldName = "Phone"
        Me.GridColumn27.Name = "GridColumn27"
        Me.GridColumn27.Visible = True
        Me.GridColumn27.VisibleIndex = 1
        Me.GridColumn27.Width = 76
        '
        'GridColumn28
        '
        Me.GridColumn28.Caption = "Operator"
        Me.GridColumn28.FieldName = "Operator"
        Me.GridColumn28.Name = "GridColumn28"
        Me.GridColumn28.Visible = True
        Me.GridColumn28.VisibleIndex = 2
        Me.GridColumn28.Width = 76
        '
        'GridColumn31
        '
        Me.GridColumn31.Caption = "Durumu"
        Me.GridColumn31.FieldName = "Status2"
        Me.GridColumn31.Name = "GridColumn31"
        Me.GridColumn31.Visible = True
        Me.GridColumn31.VisibleIndex = 3
        Me.GridColumn31.Width = 76
        '
        'GridColumn32
        '
        Me.GridColumn32.Caption = "Düzenle"
        Me.GridColumn32.ColumnEdit = Me.btnEditGsmByTc
        Me.GridColumn32.FieldName = "RecId"
        Me.GridColumn32.Name = "GridColumn32"
        Me.GridColumn32.OptionsColumn.ReadOnly = True
        Me.GridColumn32.Visible = True
        Me.GridColumn32.VisibleIndex = 4
        Me.GridColumn32.Width = 78
        '
        'btnEditGsmByTc
        '
        SerializableAppearanceObject29.Options.UseTextOptions = True
        SerializableAppearanceObject30.Options.UseTextOptions = True
        SerializableAppearanceObject31.Options.UseTextOptions = True
        SerializableAppearanceObject32.Options.UseTextOptions = True
        Me.btnEditGsmByTc.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Düzenle", -1, True, True, False, EditorButtonImageOptions7, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject29, SerializableAppearanceObject30, SerializableAppearanceObject31, SerializableAppearanceObject32, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.btnEditGsmByTc.Name = "btnEditGsmByTc"
        Me.btnEditGsmByTc.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'GridColumn33
        '
        Me.GridColumn33.Caption = "Sil"
        Me.GridColumn33.ColumnEdit = Me.btnDeleteGsmByTc
        Me.GridColumn33.FieldName = "RecId"
        Me.GridColumn33.Name = "GridColumn33"
        Me.GridColumn33.OptionsColumn.ReadOnly = True
        Me.GridColumn33.OptionsColumn.ShowInCustomizationForm = False
        Me.GridColumn33.Visible = True
        Me.GridColumn33.VisibleIndex = 5
        '
        'btnDeleteGsmByTc
        '
        Me.btnDeleteGsmByTc.AutoHeight = False
        Me.btnDeleteGsmByTc.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Sil", -1, True, True, False, EditorButtonImageOptions8, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject33, SerializableAppearanceObject34, SerializableAppearanceObject35, SerializableAppearanceObject36, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.btnDeleteGsmByTc.Name = "btnDeleteGsmByTc"
        Me.btnDeleteGsmByTc.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label21.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label21.Location = New System.Drawing.Point(0, 90)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(720, 22)
        Me.Label21.TabIndex = 109
        Me.Label21.Text = "Sorgulama Sonucu "
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Panel5.Controls.Add(Me.Label28)
        Me.Panel5.Controls.Add(Me.chkAvea)
        Me.Panel5.Controls.Add(Me.Label27)
        Me.Panel5.Controls.Add(Me.chkVodafone)
        Me.Panel5.Controls.Add(Me.Label25)
        Me.Panel5.Controls.Add(Me.chkTurkcell)
        Me.Panel5.Controls.Add(Me.lblResult3)
        Me.Panel5.Controls.Add(Me.btnOkTcKndenGsmSorgula)
        Me.Panel5.Controls.Add(Me.Label30)
        Me.Panel5.Controls.Add(Me.txtGsmByTc)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(720, 90)
        Me.Panel5.TabIndex = 108
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(27, 65)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(38, 13)
        Me.Label28.TabIndex = 120
        Me.Label28.Text = "Avea :"
        '
        'chkAvea
        '
        Me.chkAvea.EditValue = True
        Me.chkAvea.Location = New System.Drawing.Point(71, 62)
        Me.chkAvea.Name = "chkAvea"
        Me.chkAvea.Properties.Caption = ""
        Me.chkAvea.Size = New System.Drawing.Size(19, 19)
        Me.chkAvea.StyleController = Me.LookAndFeel
        Me.chkAvea.TabIndex = 119
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(108, 40)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(59, 13)
        Me.Label27.TabIndex = 118
        Me.Label27.Text = "Vodafone :"
        '
        'chkVodafone
        '
        Me.chkVodafone.EditValue = True
        Me.chkVodafone.Location = New System.Drawing.Point(173, 38)
        Me.chkVodafone.Name = "chkVodafone"
        Me.chkVodafone.Properties.Caption = ""
        Me.chkVodafone.Size = New System.Drawing.Size(19, 19)
        Me.chkVodafone.StyleController = Me.LookAndFeel
        Me.chkVodafone.TabIndex = 117
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(18, 40)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(51, 13)
        Me.Label25.TabIndex = 116
        Me.Label25.Text = "Turkcell :"
        '
        'chkTurkcell
        '
        Me.chkTurkcell.EditValue = True
        Me.chkTurkcell.Location = New System.Drawing.Point(71, 37)
        Me.chkTurkcell.Name = "chkTurkcell"
        Me.chkTurkcell.Properties.Caption = ""
        Me.chkTurkcell.Size = New System.Drawing.Size(19, 19)
        Me.chkTurkcell.StyleController = Me.LookAndFeel
        Me.chkTurkcell.TabIndex = 115
        '
        'lblResult3
        '
        Me.lblResult3.AutoSize = True
        Me.lblResult3.Location = New System.Drawing.Point(310, 41)
        Me.lblResult3.Name = "lblResult3"
        Me.lblResult3.Size = New System.Drawing.Size(0, 13)
        Me.lblResult3.TabIndex = 114
        '
        'btnOkTcKndenGsmSorgula
        '
        Me.btnOkTcKndenGsmSorgula.Location = New System.Drawing.Point(204, 9)
        Me.btnOkTcKndenGsmSorgula.Name = "btnOkTcKndenGsmSorgula"
        Me.btnOkTcKndenGsmSorgula.RoundCorners = Selviren.Corners.All
        Me.btnOkTcKndenGsmSorgula.Size = New System.Drawing.Size(75, 23)
        Me.btnOkTcKndenGsmSorgula.TabIndex = 113
        Me.btnOkTcKndenGsmSorgula.Text = "Sorgula"
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Location = New System.Drawing.Point(3, 15)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(62, 13)
        Me.Label30.TabIndex = 105
        Me.Label30.Text = "T.C. No :"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtGsmByTc
        '
        Me.txtGsmByTc.Enabled = False
        Me.txtGsmByTc.Location = New System.Drawing.Point(71, 12)
        Me.txtGsmByTc.Name = "txtGsmByTc"
        Me.txtGsmByTc.Size = New System.Drawing.Size(127, 20)
        Me.txtGsmByTc.TabIndex = 106
        '
        'TabMernis
        '
        Me.TabMernis.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabMernis.Controls.Add(Me.browserMernis)
        Me.TabMernis.Controls.Add(Me.Panel9)
        Me.TabMernis.Location = New System.Drawing.Point(4, 32)
        Me.TabMernis.Name = "TabMernis"
        Me.TabMernis.Size = New System.Drawing.Size(720, 707)
        Me.TabMernis.TabIndex = 2
        Me.TabMernis.Text = "Mernis      "
        '
        'browserMernis
        '
        Me.browserMernis.AllowNavigation = False
        Me.browserMernis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.browserMernis.Location = New System.Drawing.Point(0, 31)
        Me.browserMernis.MinimumSize = New System.Drawing.Size(20, 20)
        Me.browserMernis.Name = "browserMernis"
        Me.browserMernis.ScriptErrorsSuppressed = True
        Me.browserMernis.Size = New System.Drawing.Size(720, 676)
        Me.browserMernis.TabIndex = 1
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.txtMernisDate)
        Me.Panel9.Controls.Add(Me.Label54)
        Me.Panel9.Controls.Add(Me.chkMernis)
        Me.Panel9.Controls.Add(Me.Label50)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel9.Location = New System.Drawing.Point(0, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(720, 31)
        Me.Panel9.TabIndex = 0
        '
        'txtMernisDate
        '
        Me.txtMernisDate.AutoSize = True
        Me.txtMernisDate.Location = New System.Drawing.Point(102, 9)
        Me.txtMernisDate.Name = "txtMernisDate"
        Me.txtMernisDate.Size = New System.Drawing.Size(0, 13)
        Me.txtMernisDate.TabIndex = 98
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(223, 9)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(83, 13)
        Me.Label54.TabIndex = 97
        Me.Label54.Text = "Tekrar Sorgula :"
        '
        'chkMernis
        '
        Me.chkMernis.Location = New System.Drawing.Point(310, 6)
        Me.chkMernis.Name = "chkMernis"
        Me.chkMernis.Properties.Caption = ""
        Me.chkMernis.Size = New System.Drawing.Size(31, 19)
        Me.chkMernis.StyleController = Me.LookAndFeel
        Me.chkMernis.TabIndex = 96
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(3, 9)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(92, 13)
        Me.Label50.TabIndex = 80
        Me.Label50.Text = "Sorgulama Tarihi :"
        '
        'TabSgk
        '
        Me.TabSgk.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabSgk.Controls.Add(Me.browserSgk)
        Me.TabSgk.Controls.Add(Me.Panel10)
        Me.TabSgk.Location = New System.Drawing.Point(4, 32)
        Me.TabSgk.Name = "TabSgk"
        Me.TabSgk.Size = New System.Drawing.Size(720, 707)
        Me.TabSgk.TabIndex = 3
        Me.TabSgk.Text = "Sgk         "
        '
        'browserSgk
        '
        Me.browserSgk.AllowNavigation = False
        Me.browserSgk.Dock = System.Windows.Forms.DockStyle.Fill
        Me.browserSgk.Location = New System.Drawing.Point(0, 31)
        Me.browserSgk.MinimumSize = New System.Drawing.Size(20, 20)
        Me.browserSgk.Name = "browserSgk"
        Me.browserSgk.ScriptErrorsSuppressed = True
        Me.browserSgk.Size = New System.Drawing.Size(720, 676)
        Me.browserSgk.TabIndex = 2
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.txtSgkDate)
        Me.Panel10.Controls.Add(Me.Label55)
        Me.Panel10.Controls.Add(Me.chkSgk)
        Me.Panel10.Controls.Add(Me.Label51)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel10.Location = New System.Drawing.Point(0, 0)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(720, 31)
        Me.Panel10.TabIndex = 1
        '
        'txtSgkDate
        '
        Me.txtSgkDate.AutoSize = True
        Me.txtSgkDate.Location = New System.Drawing.Point(102, 9)
        Me.txtSgkDate.Name = "txtSgkDate"
        Me.txtSgkDate.Size = New System.Drawing.Size(0, 13)
        Me.txtSgkDate.TabIndex = 100
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(223, 9)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(83, 13)
        Me.Label55.TabIndex = 99
        Me.Label55.Text = "Tekrar Sorgula :"
        '
        'chkSgk
        '
        Me.chkSgk.Location = New System.Drawing.Point(310, 6)
        Me.chkSgk.Name = "chkSgk"
        Me.chkSgk.Properties.Caption = ""
        Me.chkSgk.Size = New System.Drawing.Size(31, 19)
        Me.chkSgk.StyleController = Me.LookAndFeel
        Me.chkSgk.TabIndex = 98
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(3, 9)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(92, 13)
        Me.Label51.TabIndex = 80
        Me.Label51.Text = "Sorgulama Tarihi :"
        '
        'TabEgm
        '
        Me.TabEgm.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabEgm.Controls.Add(Me.browserEgm)
        Me.TabEgm.Controls.Add(Me.Panel11)
        Me.TabEgm.Location = New System.Drawing.Point(4, 32)
        Me.TabEgm.Name = "TabEgm"
        Me.TabEgm.Size = New System.Drawing.Size(720, 707)
        Me.TabEgm.TabIndex = 4
        Me.TabEgm.Text = "Egm         "
        '
        'browserEgm
        '
        Me.browserEgm.AllowNavigation = False
        Me.browserEgm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.browserEgm.Location = New System.Drawing.Point(0, 31)
        Me.browserEgm.MinimumSize = New System.Drawing.Size(20, 20)
        Me.browserEgm.Name = "browserEgm"
        Me.browserEgm.ScriptErrorsSuppressed = True
        Me.browserEgm.Size = New System.Drawing.Size(720, 676)
        Me.browserEgm.TabIndex = 2
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.txtEgmDate)
        Me.Panel11.Controls.Add(Me.Label56)
        Me.Panel11.Controls.Add(Me.chkEgm)
        Me.Panel11.Controls.Add(Me.Label52)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel11.Location = New System.Drawing.Point(0, 0)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(720, 31)
        Me.Panel11.TabIndex = 1
        '
        'txtEgmDate
        '
        Me.txtEgmDate.AutoSize = True
        Me.txtEgmDate.Location = New System.Drawing.Point(102, 9)
        Me.txtEgmDate.Name = "txtEgmDate"
        Me.txtEgmDate.Size = New System.Drawing.Size(0, 13)
        Me.txtEgmDate.TabIndex = 100
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(223, 9)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(83, 13)
        Me.Label56.TabIndex = 99
        Me.Label56.Text = "Tekrar Sorgula :"
        '
        'chkEgm
        '
        Me.chkEgm.Location = New System.Drawing.Point(310, 6)
        Me.chkEgm.Name = "chkEgm"
        Me.chkEgm.Properties.Caption = ""
        Me.chkEgm.Size = New System.Drawing.Size(31, 19)
        Me.chkEgm.StyleController = Me.LookAndFeel
        Me.chkEgm.TabIndex = 98
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(3, 9)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(92, 13)
        Me.Label52.TabIndex = 80
        Me.Label52.Text = "Sorgulama Tarihi :"
        '
        'TabEgmMah
        '
        Me.TabEgmMah.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabEgmMah.Controls.Add(Me.browserEgmMah)
        Me.TabEgmMah.Controls.Add(Me.Panel12)
        Me.TabEgmMah.Location = New System.Drawing.Point(4, 32)
        Me.TabEgmMah.Name = "TabEgmMah"
        Me.TabEgmMah.Size = New System.Drawing.Size(720, 707)
        Me.TabEgmMah.TabIndex = 5
        Me.TabEgmMah.Text = "Egm Mahrumiyet "
        '
        'browserEgmMah
        '
        Me.browserEgmMah.AllowNavigation = False
        Me.browserEgmMah.Dock = System.Windows.Forms.DockStyle.Fill
        Me.browserEgmMah.Location = New System.Drawing.Point(0, 31)
        Me.browserEgmMah.MinimumSize = New System.Drawing.Size(20, 20)
        Me.browserEgmMah.Name = "browserEgmMah"
        Me.browserEgmMah.ScriptErrorsSuppressed = True
        Me.browserEgmMah.Size = New System.Drawing.Size(720, 676)
        Me.browserEgmMah.TabIndex = 2
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.txtEgmMahDate)
        Me.Panel12.Controls.Add(Me.Label57)
        Me.Panel12.Controls.Add(Me.chkEgmMah)
        Me.Panel12.Controls.Add(Me.Label53)
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel12.Location = New System.Drawing.Point(0, 0)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(720, 31)
        Me.Panel12.TabIndex = 1
        '
        'txtEgmMahDate
        '
        Me.txtEgmMahDate.AutoSize = True
        Me.txtEgmMahDate.Location = New System.Drawing.Point(102, 8)
        Me.txtEgmMahDate.Name = "txtEgmMahDate"
        Me.txtEgmMahDate.Size = New System.Drawing.Size(0, 13)
        Me.txtEgmMahDate.TabIndex = 100
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(223, 9)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(83, 13)
        Me.Label57.TabIndex = 99
        Me.Label57.Text = "Tekrar Sorgula :"
        '
        'chkEgmMah
        '
        Me.chkEgmMah.Location = New System.Drawing.Point(310, 6)
        Me.chkEgmMah.Name = "chkEgmMah"
        Me.chkEgmMah.Properties.Caption = ""
        Me.chkEgmMah.Size = New System.Drawing.Size(31, 19)
        Me.chkEgmMah.StyleController = Me.LookAndFeel
        Me.chkEgmMah.TabIndex = 98
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(3, 9)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(92, 13)
        Me.Label53.TabIndex = 80
        Me.Label53.Text = "Sorgulama Tarihi :"
        '
        'TabSafahat
        '
        Me.TabSafahat.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabSafahat.Controls.Add(Me.browserSafahat)
        Me.TabSafahat.Controls.Add(Me.Panel2)
        Me.TabSafahat.Location = New System.Drawing.Point(4, 32)
        Me.TabSafahat.Name = "TabSafahat"
        Me.TabSafahat.Size = New System.Drawing.Size(720, 707)
        Me.TabSafahat.TabIndex = 6
        Me.TabSafahat.Text = "Safahat     "
        '
        'browserSafahat
        '
        Me.browserSafahat.AllowNavigation = False
        Me.browserSafahat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.browserSafahat.Location = New System.Drawing.Point(0, 31)
        Me.browserSafahat.MinimumSize = New System.Drawing.Size(20, 20)
        Me.browserSafahat.Name = "browserSafahat"
        Me.browserSafahat.ScriptErrorsSuppressed = True
        Me.browserSafahat.Size = New System.Drawing.Size(720, 676)
        Me.browserSafahat.TabIndex = 6
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Controls.Add(Me.txtSafahatDate)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.chkSafahat)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(720, 31)
        Me.Panel2.TabIndex = 5
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(96, 9)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(0, 13)
        Me.Label22.TabIndex = 101
        '
        'txtSafahatDate
        '
        Me.txtSafahatDate.AutoSize = True
        Me.txtSafahatDate.Location = New System.Drawing.Point(102, 8)
        Me.txtSafahatDate.Name = "txtSafahatDate"
        Me.txtSafahatDate.Size = New System.Drawing.Size(0, 13)
        Me.txtSafahatDate.TabIndex = 100
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(223, 9)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(83, 13)
        Me.Label14.TabIndex = 99
        Me.Label14.Text = "Tekrar Sorgula :"
        '
        'chkSafahat
        '
        Me.chkSafahat.Location = New System.Drawing.Point(310, 6)
        Me.chkSafahat.Name = "chkSafahat"
        Me.chkSafahat.Properties.Caption = ""
        Me.chkSafahat.Size = New System.Drawing.Size(31, 19)
        Me.chkSafahat.StyleController = Me.LookAndFeel
        Me.chkSafahat.TabIndex = 98
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(3, 9)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(92, 13)
        Me.Label16.TabIndex = 80
        Me.Label16.Text = "Sorgulama Tarihi :"
        '
        'pnlLeft
        '
        Me.pnlLeft.Controls.Add(Me.CustomTabControl1)
        Me.pnlLeft.Controls.Add(Me.GroupControl5)
        Me.pnlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlLeft.Location = New System.Drawing.Point(0, 0)
        Me.pnlLeft.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlLeft.Name = "pnlLeft"
        Me.pnlLeft.Size = New System.Drawing.Size(290, 743)
        Me.pnlLeft.TabIndex = 90
        Me.pnlLeft.Text = "PanelControl2"
        '
        'CustomTabControl1
        '
        Me.CustomTabControl1.BackColorGradient1 = System.Drawing.SystemColors.ControlLightLight
        Me.CustomTabControl1.BackColorGradient2 = System.Drawing.SystemColors.ControlLight
        Me.CustomTabControl1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.CustomTabControl1.Controls.Add(Me.TabPage1)
        Me.CustomTabControl1.Controls.Add(Me.TabPage2)
        Me.CustomTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CustomTabControl1.ItemSize = New System.Drawing.Size(0, 28)
        Me.CustomTabControl1.Location = New System.Drawing.Point(0, 40)
        Me.CustomTabControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.CustomTabControl1.Name = "CustomTabControl1"
        Me.CustomTabControl1.Padding = New System.Drawing.Point(0, 0)
        Me.CustomTabControl1.SelectedIndex = 0
        Me.CustomTabControl1.Size = New System.Drawing.Size(290, 703)
        Me.CustomTabControl1.TabActiveBackColorGradient1 = System.Drawing.SystemColors.ControlLightLight
        Me.CustomTabControl1.TabActiveBackColorGradient2 = System.Drawing.SystemColors.ControlLightLight
        Me.CustomTabControl1.TabActiveBorderColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.CustomTabControl1.TabBackColorGradient1 = System.Drawing.SystemColors.Control
        Me.CustomTabControl1.TabBackColorGradient2 = System.Drawing.SystemColors.Control
        Me.CustomTabControl1.TabBorderColor = System.Drawing.SystemColors.ControlDark
        Me.CustomTabControl1.TabDisabledForeColor = System.Drawing.SystemColors.ControlLight
        Me.CustomTabControl1.TabEnabledForeColor = System.Drawing.SystemColors.ControlText
        Me.CustomTabControl1.TabHeightIncrementor = 15
        Me.CustomTabControl1.TabIndex = 84
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 32)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(282, 667)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = " Föy Bilgileri    "
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtEkAlan3)
        Me.GroupBox1.Controls.Add(Me.txtEkAlan2)
        Me.GroupBox1.Controls.Add(Me.txtEkAlan1)
        Me.GroupBox1.Controls.Add(Me.txtTebligatTarihi)
        Me.GroupBox1.Controls.Add(Me.txtTebligatDurumu)
        Me.GroupBox1.Controls.Add(Me.txtBarkod)
        Me.GroupBox1.Controls.Add(Me.ddlGroup)
        Me.GroupBox1.Controls.Add(Me.txtName4)
        Me.GroupBox1.Controls.Add(Me.txtFileNo)
        Me.GroupBox1.Controls.Add(Me.txtTotal)
        Me.GroupBox1.Controls.Add(Me.btnCall3)
        Me.GroupBox1.Controls.Add(Me.txtBirthDate)
        Me.GroupBox1.Controls.Add(Me.txtEsasNo)
        Me.GroupBox1.Controls.Add(Me.btnSms0)
        Me.GroupBox1.Controls.Add(Me.txtMotherName)
        Me.GroupBox1.Controls.Add(Me.btnCall4)
        Me.GroupBox1.Controls.Add(Me.btnCall2)
        Me.GroupBox1.Controls.Add(Me.txtFatherName)
        Me.GroupBox1.Controls.Add(Me.txtPhone1IsTelefonu)
        Me.GroupBox1.Controls.Add(Me.txtAgent)
        Me.GroupBox1.Controls.Add(Me.txtIcraDairesi)
        Me.GroupBox1.Controls.Add(Me.txtPhone2EvTelefonu)
        Me.GroupBox1.Controls.Add(Me.txtTcNo)
        Me.GroupBox1.Controls.Add(Me.txtName0)
        Me.GroupBox1.Controls.Add(Me.btnCall1)
        Me.GroupBox1.Controls.Add(Me.txtCity)
        Me.GroupBox1.Controls.Add(Me.btnCall0)
        Me.GroupBox1.Controls.Add(Me.txtFileDate)
        Me.GroupBox1.Controls.Add(Me.txtPhone0CepTelefonu)
        Me.GroupBox1.Controls.Add(Me.txtPhone3YakiniTel1)
        Me.GroupBox1.Controls.Add(Me.txtFileStatus)
        Me.GroupBox1.Controls.Add(Me.txtName5)
        Me.GroupBox1.Controls.Add(Me.txtFileType)
        Me.GroupBox1.Controls.Add(Me.btnSms5)
        Me.GroupBox1.Controls.Add(Me.txtFileAccount)
        Me.GroupBox1.Controls.Add(Me.txtPhone4YakiniTel2)
        Me.GroupBox1.Controls.Add(Me.btnSms4)
        Me.GroupBox1.Controls.Add(Me.txtName3)
        Me.GroupBox1.Controls.Add(Me.btnSms3)
        Me.GroupBox1.Controls.Add(Me.txtPhone5YakiniTel3)
        Me.GroupBox1.Controls.Add(Me.btnSms2)
        Me.GroupBox1.Controls.Add(Me.btnCall5)
        Me.GroupBox1.Controls.Add(Me.btnSms1)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label47)
        Me.GroupBox1.Controls.Add(Me.Label41)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label37)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label48)
        Me.GroupBox1.Controls.Add(Me.Label39)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.Label40)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox1.Size = New System.Drawing.Size(282, 667)
        Me.GroupBox1.TabIndex = 162
        Me.GroupBox1.TabStop = False
        '
        'txtEkAlan3
        '
        Me.txtEkAlan3.Location = New System.Drawing.Point(99, 529)
        Me.txtEkAlan3.Name = "txtEkAlan3"
        Me.txtEkAlan3.Size = New System.Drawing.Size(92, 20)
        Me.txtEkAlan3.StyleController = Me.LookAndFeel
        Me.txtEkAlan3.TabIndex = 169
        '
        'txtEkAlan2
        '
        Me.txtEkAlan2.Location = New System.Drawing.Point(197, 503)
        Me.txtEkAlan2.Name = "txtEkAlan2"
        Me.txtEkAlan2.Size = New System.Drawing.Size(80, 20)
        Me.txtEkAlan2.StyleController = Me.LookAndFeel
        Me.txtEkAlan2.TabIndex = 168
        '
        'txtEkAlan1
        '
        Me.txtEkAlan1.Location = New System.Drawing.Point(99, 503)
        Me.txtEkAlan1.Name = "txtEkAlan1"
        Me.txtEkAlan1.Size = New System.Drawing.Size(92, 20)
        Me.txtEkAlan1.StyleController = Me.LookAndFeel
        Me.txtEkAlan1.TabIndex = 166
        '
        'txtTebligatTarihi
        '
        Me.txtTebligatTarihi.EditValue = Nothing
        Me.txtTebligatTarihi.Location = New System.Drawing.Point(197, 477)
        Me.txtTebligatTarihi.Name = "txtTebligatTarihi"
        Me.txtTebligatTarihi.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtTebligatTarihi.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtTebligatTarihi.Properties.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.txtTebligatTarihi.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtTebligatTarihi.Properties.EditFormat.FormatString = "dd.MM.yyyy"
        Me.txtTebligatTarihi.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtTebligatTarihi.Properties.Mask.EditMask = "dd.MM.yyyy"
        Me.txtTebligatTarihi.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtTebligatTarihi.Size = New System.Drawing.Size(80, 20)
        Me.txtTebligatTarihi.StyleController = Me.LookAndFeel
        Me.txtTebligatTarihi.TabIndex = 165
        '
        'txtTebligatDurumu
        '
        Me.txtTebligatDurumu.Location = New System.Drawing.Point(99, 477)
        Me.txtTebligatDurumu.Name = "txtTebligatDurumu"
        Me.txtTebligatDurumu.Size = New System.Drawing.Size(92, 20)
        Me.txtTebligatDurumu.StyleController = Me.LookAndFeel
        Me.txtTebligatDurumu.TabIndex = 162
        '
        'txtBarkod
        '
        Me.txtBarkod.Location = New System.Drawing.Point(197, 452)
        Me.txtBarkod.Name = "txtBarkod"
        Me.txtBarkod.Size = New System.Drawing.Size(80, 20)
        Me.txtBarkod.StyleController = Me.LookAndFeel
        Me.txtBarkod.TabIndex = 164
        '
        'ddlGroup
        '
        Me.ddlGroup.Location = New System.Drawing.Point(99, 9)
        Me.ddlGroup.Name = "ddlGroup"
        Me.ddlGroup.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ddlGroup.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ddlGroup.Size = New System.Drawing.Size(92, 20)
        Me.ddlGroup.StyleController = Me.LookAndFeel
        Me.ddlGroup.TabIndex = 95
        '
        'txtName4
        '
        Me.txtName4.Location = New System.Drawing.Point(99, 347)
        Me.txtName4.Name = "txtName4"
        Me.txtName4.Size = New System.Drawing.Size(178, 20)
        Me.txtName4.StyleController = Me.LookAndFeel
        Me.txtName4.TabIndex = 15
        '
        'txtFileNo
        '
        Me.txtFileNo.Location = New System.Drawing.Point(99, 35)
        Me.txtFileNo.Name = "txtFileNo"
        Me.txtFileNo.Size = New System.Drawing.Size(92, 20)
        Me.txtFileNo.StyleController = Me.LookAndFeel
        Me.txtFileNo.TabIndex = 2
        '
        'txtTotal
        '
        Me.txtTotal.Location = New System.Drawing.Point(99, 451)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(92, 20)
        Me.txtTotal.StyleController = Me.LookAndFeel
        Me.txtTotal.TabIndex = 10
        '
        'btnCall3
        '
        Me.btnCall3.Location = New System.Drawing.Point(197, 321)
        Me.btnCall3.Name = "btnCall3"
        Me.btnCall3.Size = New System.Drawing.Size(35, 20)
        Me.btnCall3.TabIndex = 14
        Me.btnCall3.Text = "Ara"
        '
        'txtBirthDate
        '
        Me.txtBirthDate.EditValue = Nothing
        Me.txtBirthDate.Location = New System.Drawing.Point(197, 165)
        Me.txtBirthDate.Name = "txtBirthDate"
        Me.txtBirthDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtBirthDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtBirthDate.Properties.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.txtBirthDate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtBirthDate.Properties.EditFormat.FormatString = "dd.MM.yyyy"
        Me.txtBirthDate.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtBirthDate.Properties.Mask.EditMask = "dd.MM.yyyy"
        Me.txtBirthDate.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtBirthDate.Size = New System.Drawing.Size(80, 20)
        Me.txtBirthDate.StyleController = Me.LookAndFeel
        Me.txtBirthDate.TabIndex = 158
        '
        'txtEsasNo
        '
        Me.txtEsasNo.Location = New System.Drawing.Point(99, 61)
        Me.txtEsasNo.Name = "txtEsasNo"
        Me.txtEsasNo.Size = New System.Drawing.Size(92, 20)
        Me.txtEsasNo.StyleController = Me.LookAndFeel
        Me.txtEsasNo.TabIndex = 91
        '
        'btnSms0
        '
        Me.btnSms0.Location = New System.Drawing.Point(238, 217)
        Me.btnSms0.Name = "btnSms0"
        Me.btnSms0.Size = New System.Drawing.Size(35, 20)
        Me.btnSms0.TabIndex = 10
        Me.btnSms0.Tag = "0"
        Me.btnSms0.Text = "Sms"
        '
        'txtMotherName
        '
        Me.txtMotherName.Location = New System.Drawing.Point(99, 191)
        Me.txtMotherName.Name = "txtMotherName"
        Me.txtMotherName.Size = New System.Drawing.Size(92, 20)
        Me.txtMotherName.StyleController = Me.LookAndFeel
        Me.txtMotherName.TabIndex = 160
        '
        'btnCall4
        '
        Me.btnCall4.Location = New System.Drawing.Point(197, 373)
        Me.btnCall4.Name = "btnCall4"
        Me.btnCall4.Size = New System.Drawing.Size(35, 20)
        Me.btnCall4.TabIndex = 16
        Me.btnCall4.Text = "Ara"
        '
        'btnCall2
        '
        Me.btnCall2.Location = New System.Drawing.Point(197, 269)
        Me.btnCall2.Name = "btnCall2"
        Me.btnCall2.Size = New System.Drawing.Size(35, 20)
        Me.btnCall2.TabIndex = 12
        Me.btnCall2.Text = "Ara"
        '
        'txtFatherName
        '
        Me.txtFatherName.Location = New System.Drawing.Point(197, 191)
        Me.txtFatherName.Name = "txtFatherName"
        Me.txtFatherName.Size = New System.Drawing.Size(80, 20)
        Me.txtFatherName.StyleController = Me.LookAndFeel
        Me.txtFatherName.TabIndex = 159
        '
        'txtPhone1IsTelefonu
        '
        Me.txtPhone1IsTelefonu.Location = New System.Drawing.Point(99, 243)
        Me.txtPhone1IsTelefonu.Name = "txtPhone1IsTelefonu"
        Me.txtPhone1IsTelefonu.Size = New System.Drawing.Size(92, 20)
        Me.txtPhone1IsTelefonu.StyleController = Me.LookAndFeel
        Me.txtPhone1IsTelefonu.TabIndex = 11
        '
        'txtAgent
        '
        Me.txtAgent.Location = New System.Drawing.Point(197, 113)
        Me.txtAgent.Name = "txtAgent"
        Me.txtAgent.Size = New System.Drawing.Size(80, 20)
        Me.txtAgent.StyleController = Me.LookAndFeel
        Me.txtAgent.TabIndex = 7
        '
        'txtIcraDairesi
        '
        Me.txtIcraDairesi.Location = New System.Drawing.Point(197, 61)
        Me.txtIcraDairesi.Name = "txtIcraDairesi"
        Me.txtIcraDairesi.Size = New System.Drawing.Size(80, 20)
        Me.txtIcraDairesi.StyleController = Me.LookAndFeel
        Me.txtIcraDairesi.TabIndex = 93
        '
        'txtPhone2EvTelefonu
        '
        Me.txtPhone2EvTelefonu.Location = New System.Drawing.Point(99, 269)
        Me.txtPhone2EvTelefonu.Name = "txtPhone2EvTelefonu"
        Me.txtPhone2EvTelefonu.Size = New System.Drawing.Size(92, 20)
        Me.txtPhone2EvTelefonu.StyleController = Me.LookAndFeel
        Me.txtPhone2EvTelefonu.TabIndex = 12
        '
        'txtTcNo
        '
        Me.txtTcNo.Location = New System.Drawing.Point(99, 165)
        Me.txtTcNo.Name = "txtTcNo"
        Me.txtTcNo.Size = New System.Drawing.Size(92, 20)
        Me.txtTcNo.StyleController = Me.LookAndFeel
        Me.txtTcNo.TabIndex = 157
        '
        'txtName0
        '
        Me.txtName0.Location = New System.Drawing.Point(99, 139)
        Me.txtName0.Name = "txtName0"
        Me.txtName0.Size = New System.Drawing.Size(178, 20)
        Me.txtName0.StyleController = Me.LookAndFeel
        Me.txtName0.TabIndex = 8
        '
        'btnCall1
        '
        Me.btnCall1.Location = New System.Drawing.Point(197, 243)
        Me.btnCall1.Name = "btnCall1"
        Me.btnCall1.Size = New System.Drawing.Size(35, 20)
        Me.btnCall1.TabIndex = 11
        Me.btnCall1.Text = "Ara"
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(99, 113)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(92, 20)
        Me.txtCity.StyleController = Me.LookAndFeel
        Me.txtCity.TabIndex = 96
        '
        'btnCall0
        '
        Me.btnCall0.Location = New System.Drawing.Point(197, 217)
        Me.btnCall0.Name = "btnCall0"
        Me.btnCall0.Size = New System.Drawing.Size(35, 20)
        Me.btnCall0.TabIndex = 10
        Me.btnCall0.Text = "Ara"
        '
        'txtFileDate
        '
        Me.txtFileDate.EditValue = Nothing
        Me.txtFileDate.Location = New System.Drawing.Point(99, 87)
        Me.txtFileDate.Name = "txtFileDate"
        Me.txtFileDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtFileDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtFileDate.Properties.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.txtFileDate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtFileDate.Properties.EditFormat.FormatString = "dd.MM.yyyy"
        Me.txtFileDate.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtFileDate.Properties.Mask.EditMask = "dd.MM.yyyy"
        Me.txtFileDate.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtFileDate.Size = New System.Drawing.Size(92, 20)
        Me.txtFileDate.StyleController = Me.LookAndFeel
        Me.txtFileDate.TabIndex = 137
        '
        'txtPhone0CepTelefonu
        '
        Me.txtPhone0CepTelefonu.Location = New System.Drawing.Point(99, 217)
        Me.txtPhone0CepTelefonu.Name = "txtPhone0CepTelefonu"
        Me.txtPhone0CepTelefonu.Size = New System.Drawing.Size(92, 20)
        Me.txtPhone0CepTelefonu.StyleController = Me.LookAndFeel
        Me.txtPhone0CepTelefonu.TabIndex = 10
        '
        'txtPhone3YakiniTel1
        '
        Me.txtPhone3YakiniTel1.Location = New System.Drawing.Point(99, 321)
        Me.txtPhone3YakiniTel1.Name = "txtPhone3YakiniTel1"
        Me.txtPhone3YakiniTel1.Size = New System.Drawing.Size(92, 20)
        Me.txtPhone3YakiniTel1.StyleController = Me.LookAndFeel
        Me.txtPhone3YakiniTel1.TabIndex = 14
        '
        'txtFileStatus
        '
        Me.txtFileStatus.Location = New System.Drawing.Point(197, 9)
        Me.txtFileStatus.Name = "txtFileStatus"
        Me.txtFileStatus.Size = New System.Drawing.Size(80, 20)
        Me.txtFileStatus.StyleController = Me.LookAndFeel
        Me.txtFileStatus.TabIndex = 112
        '
        'txtName5
        '
        Me.txtName5.Location = New System.Drawing.Point(99, 399)
        Me.txtName5.Name = "txtName5"
        Me.txtName5.Size = New System.Drawing.Size(178, 20)
        Me.txtName5.StyleController = Me.LookAndFeel
        Me.txtName5.TabIndex = 17
        '
        'txtFileType
        '
        Me.txtFileType.Location = New System.Drawing.Point(197, 87)
        Me.txtFileType.Name = "txtFileType"
        Me.txtFileType.Size = New System.Drawing.Size(80, 20)
        Me.txtFileType.StyleController = Me.LookAndFeel
        Me.txtFileType.TabIndex = 4
        '
        'btnSms5
        '
        Me.btnSms5.Location = New System.Drawing.Point(238, 425)
        Me.btnSms5.Name = "btnSms5"
        Me.btnSms5.Size = New System.Drawing.Size(35, 20)
        Me.btnSms5.TabIndex = 102
        Me.btnSms5.Tag = "5"
        Me.btnSms5.Text = "Sms"
        '
        'txtFileAccount
        '
        Me.txtFileAccount.Location = New System.Drawing.Point(197, 35)
        Me.txtFileAccount.Name = "txtFileAccount"
        Me.txtFileAccount.Size = New System.Drawing.Size(80, 20)
        Me.txtFileAccount.StyleController = Me.LookAndFeel
        Me.txtFileAccount.TabIndex = 9
        '
        'txtPhone4YakiniTel2
        '
        Me.txtPhone4YakiniTel2.Location = New System.Drawing.Point(99, 373)
        Me.txtPhone4YakiniTel2.Name = "txtPhone4YakiniTel2"
        Me.txtPhone4YakiniTel2.Size = New System.Drawing.Size(92, 20)
        Me.txtPhone4YakiniTel2.StyleController = Me.LookAndFeel
        Me.txtPhone4YakiniTel2.TabIndex = 16
        '
        'btnSms4
        '
        Me.btnSms4.Location = New System.Drawing.Point(238, 373)
        Me.btnSms4.Name = "btnSms4"
        Me.btnSms4.Size = New System.Drawing.Size(35, 20)
        Me.btnSms4.TabIndex = 101
        Me.btnSms4.Tag = "4"
        Me.btnSms4.Text = "Sms"
        '
        'txtName3
        '
        Me.txtName3.Location = New System.Drawing.Point(99, 295)
        Me.txtName3.Name = "txtName3"
        Me.txtName3.Size = New System.Drawing.Size(178, 20)
        Me.txtName3.StyleController = Me.LookAndFeel
        Me.txtName3.TabIndex = 13
        '
        'btnSms3
        '
        Me.btnSms3.Location = New System.Drawing.Point(238, 321)
        Me.btnSms3.Name = "btnSms3"
        Me.btnSms3.Size = New System.Drawing.Size(35, 20)
        Me.btnSms3.TabIndex = 100
        Me.btnSms3.Tag = "3"
        Me.btnSms3.Text = "Sms"
        '
        'txtPhone5YakiniTel3
        '
        Me.txtPhone5YakiniTel3.Location = New System.Drawing.Point(99, 425)
        Me.txtPhone5YakiniTel3.Name = "txtPhone5YakiniTel3"
        Me.txtPhone5YakiniTel3.Size = New System.Drawing.Size(92, 20)
        Me.txtPhone5YakiniTel3.StyleController = Me.LookAndFeel
        Me.txtPhone5YakiniTel3.TabIndex = 18
        '
        'btnSms2
        '
        Me.btnSms2.Location = New System.Drawing.Point(238, 269)
        Me.btnSms2.Name = "btnSms2"
        Me.btnSms2.Size = New System.Drawing.Size(35, 20)
        Me.btnSms2.TabIndex = 99
        Me.btnSms2.Tag = "2"
        Me.btnSms2.Text = "Sms"
        '
        'btnCall5
        '
        Me.btnCall5.Location = New System.Drawing.Point(197, 425)
        Me.btnCall5.Name = "btnCall5"
        Me.btnCall5.Size = New System.Drawing.Size(35, 20)
        Me.btnCall5.TabIndex = 18
        Me.btnCall5.Text = "Ara"
        '
        'btnSms1
        '
        Me.btnSms1.Location = New System.Drawing.Point(238, 243)
        Me.btnSms1.Name = "btnSms1"
        Me.btnSms1.Size = New System.Drawing.Size(35, 20)
        Me.btnSms1.TabIndex = 98
        Me.btnSms1.Tag = "1"
        Me.btnSms1.Text = "Sms"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(-2, 481)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(103, 13)
        Me.Label5.TabIndex = 163
        Me.Label5.Text = "Tebliğ D./Tebliğ T. :"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(31, 117)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(70, 13)
        Me.Label47.TabIndex = 97
        Me.Label47.Text = "Şehir/Agent :"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(47, 403)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(54, 13)
        Me.Label41.TabIndex = 76
        Me.Label41.Text = "3. Yakını :"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(8, 429)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(93, 13)
        Me.Label15.TabIndex = 70
        Me.Label15.Text = "3. Yakını Telefon :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 195)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 13)
        Me.Label1.TabIndex = 161
        Me.Label1.Text = "Anne/Baba Adı :"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(35, 247)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(66, 13)
        Me.Label8.TabIndex = 89
        Me.Label8.Text = "İş Telefonu :"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(32, 325)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(69, 13)
        Me.Label9.TabIndex = 70
        Me.Label9.Text = "1.Yakını Tel :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 169)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 13)
        Me.Label2.TabIndex = 156
        Me.Label2.Text = "T.C. No/D. Tarihi :"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(-3, 455)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(104, 13)
        Me.Label37.TabIndex = 93
        Me.Label37.Text = "Borç Tutarı/Barkod :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(24, 221)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 13)
        Me.Label3.TabIndex = 70
        Me.Label3.Text = "Cep Telefonu :"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(11, 65)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(90, 13)
        Me.Label48.TabIndex = 92
        Me.Label48.Text = "Esas No/İcra D. :"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(47, 299)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(54, 13)
        Me.Label39.TabIndex = 74
        Me.Label39.Text = "1. Yakını :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(36, 143)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 13)
        Me.Label4.TabIndex = 73
        Me.Label4.Text = "Müşteri Adı :"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(15, 39)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(86, 13)
        Me.Label18.TabIndex = 52
        Me.Label18.Text = "Föy/Müşteri No :"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(30, 273)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(71, 13)
        Me.Label12.TabIndex = 91
        Me.Label12.Text = "Ev Telefonu :"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(2, 91)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(99, 13)
        Me.Label24.TabIndex = 84
        Me.Label24.Text = "Dosya Tarihi/Türü :"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(47, 351)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(54, 13)
        Me.Label40.TabIndex = 75
        Me.Label40.Text = "2. Yakını :"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(5, 377)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(96, 13)
        Me.Label11.TabIndex = 70
        Me.Label11.Text = "2. Yakını  Telefon :"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(2, 13)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(99, 13)
        Me.Label19.TabIndex = 54
        Me.Label19.Text = "Kurum/H. Durumu :"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(31, 506)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(70, 13)
        Me.Label13.TabIndex = 167
        Me.Label13.Text = "Ek Alan 1/2 :"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(42, 532)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(59, 13)
        Me.Label20.TabIndex = 170
        Me.Label20.Text = "Ek Alan 3 :"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.txtNote)
        Me.TabPage2.Location = New System.Drawing.Point(4, 32)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(282, 667)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Not"
        '
        'txtNote
        '
        Me.txtNote.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNote.Location = New System.Drawing.Point(0, 0)
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Size = New System.Drawing.Size(282, 667)
        Me.txtNote.StyleController = Me.LookAndFeel
        Me.txtNote.TabIndex = 0
        '
        'GroupControl5
        '
        Me.GroupControl5.Controls.Add(Me.btnSave)
        Me.GroupControl5.Controls.Add(Me.btnCancel)
        Me.GroupControl5.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupControl5.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(290, 40)
        Me.GroupControl5.TabIndex = 83
        Me.GroupControl5.TabStop = False
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(12, 9)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.RoundCorners = Selviren.Corners.All
        Me.btnSave.Size = New System.Drawing.Size(118, 25)
        Me.btnSave.TabIndex = 89
        Me.btnSave.Text = "Kaydet"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(137, 9)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RoundCorners = Selviren.Corners.All
        Me.btnCancel.Size = New System.Drawing.Size(118, 25)
        Me.btnCancel.TabIndex = 27
        Me.btnCancel.Text = "Kapat"
        '
        'LastNumber
        '
        Me.LastNumber.AutoSize = True
        Me.LastNumber.Location = New System.Drawing.Point(0, 0)
        Me.LastNumber.Name = "LastNumber"
        Me.LastNumber.Size = New System.Drawing.Size(0, 13)
        Me.LastNumber.TabIndex = 113
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Kayıt Tarihi"
        Me.GridColumn1.DisplayFormat.FormatString = "dd.MM.yyyy HH:mm"
        Me.GridColumn1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn1.FieldName = "CreatedDate"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.AllowEdit = False
        Me.GridColumn1.OptionsColumn.ReadOnly = True
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        Me.GridColumn1.Width = 125
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Agent"
        Me.GridColumn2.FieldName = "Agent"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.AllowEdit = False
        Me.GridColumn2.OptionsColumn.ReadOnly = True
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        Me.GridColumn2.Width = 71
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "Not"
        Me.GridColumn8.ColumnEdit = Me.RepositoryItemMemoEdit2
        Me.GridColumn8.FieldName = "Note"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.OptionsColumn.ReadOnly = True
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 2
        Me.GridColumn8.Width = 357
        '
        'EditCustomer1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1018, 743)
        Me.Controls.Add(Me.pnlControl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EditCustomer1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Müşteri Düzenle"
        CType(Me.RepositoryItemMemoEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LookAndFeel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlControl.ResumeLayout(False)
        Me.pnlControl.PerformLayout()
        Me.pnlRigth.ResumeLayout(False)
        Me.tabMenu.ResumeLayout(False)
        Me.TabGorusme.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.chkShowNotes0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkShowNotes3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnEditNote, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnDeleteNote, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkShowNotes2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.txtLastNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNextCallDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNextCallDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ddlFileStatus2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNotes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPromise.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        CType(Me.dgPromise, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvPromise, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsPayed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnEditPayment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnDeletePayment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemMemoEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        CType(Me.txtPromiseDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPromiseDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPromiseValue.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab118.ResumeLayout(False)
        Me.Tab118.PerformLayout()
        CType(Me.dg118, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv118, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnEdit118, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnDelete118, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.TabGsmByTc.ResumeLayout(False)
        CType(Me.dgGsmByTc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvGsmByTc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnEditGsmByTc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnDeleteGsmByTc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.chkAvea.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkVodafone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTurkcell.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabMernis.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        CType(Me.chkMernis.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabSgk.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        CType(Me.chkSgk.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabEgm.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        CType(Me.chkEgm.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabEgmMah.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        CType(Me.chkEgmMah.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabSafahat.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.chkSafahat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLeft.ResumeLayout(False)
        Me.CustomTabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.txtEkAlan3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEkAlan2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEkAlan1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTebligatTarihi.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTebligatTarihi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTebligatDurumu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBarkod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ddlGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFileNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBirthDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBirthDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEsasNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMotherName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFatherName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhone1IsTelefonu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAgent.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIcraDairesi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhone2EvTelefonu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTcNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFileDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFileDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhone0CepTelefonu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhone3YakiniTel1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFileStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFileType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFileAccount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhone4YakiniTel2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhone5YakiniTel3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.txtNote.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
