Partial Class ImportCustomer
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ImportCustomer))
        Me.btnOk = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleLabel8 = New System.Windows.Forms.Label()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CheckEdit1 = New DevExpress.XtraEditors.CheckEdit()
        Me.SpinEdit1 = New DevExpress.XtraEditors.SpinEdit()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.lblRecordsInfo = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblRecords = New System.Windows.Forms.Label()
        Me.lnkErrors = New DevExpress.XtraEditors.HyperLinkEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtFilePath = New DevExpress.XtraEditors.ButtonEdit()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.XtraTabPages1 = New DevExpress.XtraTab.XtraTabControl()
        Me.tabPageAsistan = New DevExpress.XtraTab.XtraTabPage()
        Me.tabPageGaranti = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl()
        Me.lblRecordsHtsInfo = New System.Windows.Forms.Label()
        Me.ddlGroupHts = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblRecordsHts = New System.Windows.Forms.Label()
        Me.lnkErrorsHts = New DevExpress.XtraEditors.HyperLinkEdit()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtFilePathHts = New DevExpress.XtraEditors.ButtonEdit()
        Me.btnOkHts = New DevExpress.XtraEditors.SimpleButton()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.tabPageHsbc = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtFilePathHsbcAdres = New DevExpress.XtraEditors.ButtonEdit()
        Me.lblRecordsAysInfo = New System.Windows.Forms.Label()
        Me.ddlGroupHsbc = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lblRecordsAys = New System.Windows.Forms.Label()
        Me.lnkErrorsAys = New DevExpress.XtraEditors.HyperLinkEdit()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtFilePathHsbcRiskRaporu = New DevExpress.XtraEditors.ButtonEdit()
        Me.btnOkHsbc = New DevExpress.XtraEditors.SimpleButton()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.lblRecordsYtsInfo = New System.Windows.Forms.Label()
        Me.ddlGroupYts = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblRecordsYts = New System.Windows.Forms.Label()
        Me.lnkErrorsyts = New DevExpress.XtraEditors.HyperLinkEdit()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtFilePathYts = New DevExpress.XtraEditors.ButtonEdit()
        Me.btnOkYts = New DevExpress.XtraEditors.SimpleButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.txtFilePath2Yts2 = New DevExpress.XtraEditors.ButtonEdit()
        Me.lblRecordsYtsInfo2 = New System.Windows.Forms.Label()
        Me.ddlGroupYts2 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblRecordsYts2 = New System.Windows.Forms.Label()
        Me.lnkErrorsyts2 = New DevExpress.XtraEditors.HyperLinkEdit()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtFilePath1Yts2 = New DevExpress.XtraEditors.ButtonEdit()
        Me.btnOkYts2 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.XtraTabPage6 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl7 = New DevExpress.XtraEditors.GroupControl()
        Me.txtFilePath2Yts3 = New DevExpress.XtraEditors.ButtonEdit()
        Me.lblRecordsYtsInfo3 = New System.Windows.Forms.Label()
        Me.ddlGroupYts3 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.lblRecordsYts3 = New System.Windows.Forms.Label()
        Me.lnkErrorsyts3 = New DevExpress.XtraEditors.HyperLinkEdit()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtFilePath1Yts3 = New DevExpress.XtraEditors.ButtonEdit()
        Me.btnOkYts3 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.XtraTabPage7 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl8 = New DevExpress.XtraEditors.GroupControl()
        Me.txtFilePath2Yts4 = New DevExpress.XtraEditors.ButtonEdit()
        Me.lblRecordsYtsInfo4 = New System.Windows.Forms.Label()
        Me.ddlGroupYts4 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.lblRecordsYts4 = New System.Windows.Forms.Label()
        Me.lnkErrorsyts4 = New DevExpress.XtraEditors.HyperLinkEdit()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtFilePath1Yts4 = New DevExpress.XtraEditors.ButtonEdit()
        Me.btnOkYts4 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.XtraTabPage8 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl9 = New DevExpress.XtraEditors.GroupControl()
        Me.txtFilePath2Yts5 = New DevExpress.XtraEditors.ButtonEdit()
        Me.lblRecordsYtsInfo5 = New System.Windows.Forms.Label()
        Me.ddlGroupYts5 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.lblRecordsYts5 = New System.Windows.Forms.Label()
        Me.lnkErrorsyts5 = New DevExpress.XtraEditors.HyperLinkEdit()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtFilePath1Yts5 = New DevExpress.XtraEditors.ButtonEdit()
        Me.btnOkYts5 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.XtraTabPage11 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl12 = New DevExpress.XtraEditors.GroupControl()
        Me.txtFilePath2Yts7 = New DevExpress.XtraEditors.ButtonEdit()
        Me.lblRecordsYtsInfo7 = New System.Windows.Forms.Label()
        Me.ddlGroupYts7 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.lblRecordsYts7 = New System.Windows.Forms.Label()
        Me.lnkErrorsyts7 = New DevExpress.XtraEditors.HyperLinkEdit()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.txtFilePath1Yts7 = New DevExpress.XtraEditors.ButtonEdit()
        Me.btnOkYts7 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.XtraTabPage12 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl13 = New DevExpress.XtraEditors.GroupControl()
        Me.txtFilePath2Yts8 = New DevExpress.XtraEditors.ButtonEdit()
        Me.lblRecordsYtsInfo8 = New System.Windows.Forms.Label()
        Me.ddlGroupYts8 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.lblRecordsYts8 = New System.Windows.Forms.Label()
        Me.lnkErrorsyts8 = New DevExpress.XtraEditors.HyperLinkEdit()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.txtFilePath1Yts8 = New DevExpress.XtraEditors.ButtonEdit()
        Me.btnOkYts8 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.XtraTabPage10 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl11 = New DevExpress.XtraEditors.GroupControl()
        Me.txtFilePath2Turkaset = New DevExpress.XtraEditors.ButtonEdit()
        Me.lblRecordsTurkasetInfo = New System.Windows.Forms.Label()
        Me.ddlGroupTurkaset = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.lblRecordsTurkaset = New System.Windows.Forms.Label()
        Me.lnkErrorsTurkaset = New DevExpress.XtraEditors.HyperLinkEdit()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.txtFilePath1Turkaset = New DevExpress.XtraEditors.ButtonEdit()
        Me.btnOkTurkaset = New DevExpress.XtraEditors.SimpleButton()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.XtraTabPage13 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl14 = New DevExpress.XtraEditors.GroupControl()
        Me.lblRecordsOdeaBank = New System.Windows.Forms.Label()
        Me.txtFilePath2OdeaBank = New DevExpress.XtraEditors.ButtonEdit()
        Me.lblRecordsOdeaBankInfo = New System.Windows.Forms.Label()
        Me.ddlGroupOdeaBank = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.lnkErrorsOdeaBank = New DevExpress.XtraEditors.HyperLinkEdit()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.txtFilePath1OdeaBank = New DevExpress.XtraEditors.ButtonEdit()
        Me.btnOkOdeaBank = New DevExpress.XtraEditors.SimpleButton()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.tabPageTeb = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl16 = New DevExpress.XtraEditors.GroupControl()
        Me.lblRecordsTebInfo = New System.Windows.Forms.Label()
        Me.lblRecordsTeb = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtFilePathTebIletisim = New DevExpress.XtraEditors.ButtonEdit()
        Me.lnkErrorsTeb = New System.Windows.Forms.Label()
        Me.ddlGroupTeb = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.HyperLinkEdit1 = New DevExpress.XtraEditors.HyperLinkEdit()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.txtFilePathTebDerdest = New DevExpress.XtraEditors.ButtonEdit()
        Me.btnOkTeb = New DevExpress.XtraEditors.SimpleButton()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.tabPageTurkcell = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl10 = New DevExpress.XtraEditors.GroupControl()
        Me.txtFilePath2Tfs = New DevExpress.XtraEditors.ButtonEdit()
        Me.lblRecordsYtsInfo6 = New System.Windows.Forms.Label()
        Me.ddlGroupYts6 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.lblRecordsYts6 = New System.Windows.Forms.Label()
        Me.lnkErrorsyts6 = New DevExpress.XtraEditors.HyperLinkEdit()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.txtFilePath1Tfs = New DevExpress.XtraEditors.ButtonEdit()
        Me.btnOkYts6 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.tabPageIHope = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl15 = New DevExpress.XtraEditors.GroupControl()
        Me.txtFilePath3Ihope = New DevExpress.XtraEditors.ButtonEdit()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.lblRecordsIhope = New System.Windows.Forms.Label()
        Me.txtFilePath2Ihope = New DevExpress.XtraEditors.ButtonEdit()
        Me.lblRecordsIhopeInfo = New System.Windows.Forms.Label()
        Me.ddlGroupIhope = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.lnkErrorsIhope = New DevExpress.XtraEditors.HyperLinkEdit()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.txtFilePath1Ihope = New DevExpress.XtraEditors.ButtonEdit()
        Me.btnOkIhope = New DevExpress.XtraEditors.SimpleButton()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl17 = New DevExpress.XtraEditors.GroupControl()
        Me.txtFilePathTurkcell4 = New DevExpress.XtraEditors.ButtonEdit()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.txtFilePathTurkcell3 = New DevExpress.XtraEditors.ButtonEdit()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.txtFilePathTurkcell2 = New DevExpress.XtraEditors.ButtonEdit()
        Me.lblRecordsTurkcellInfo = New System.Windows.Forms.Label()
        Me.ddlGroupTurkcell = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.lblRecordsTurkcell = New System.Windows.Forms.Label()
        Me.lnkTurkcellErrors = New DevExpress.XtraEditors.HyperLinkEdit()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.txtFilePathTurkcell1 = New DevExpress.XtraEditors.ButtonEdit()
        Me.btnOkTurkcell = New DevExpress.XtraEditors.SimpleButton()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.XtraTabPage_DalnoLor = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl18 = New DevExpress.XtraEditors.GroupControl()
        Me.ButtonEditAdresRaporDosyaYol = New DevExpress.XtraEditors.ButtonEdit()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.btnImportDalnoLor = New DevExpress.XtraEditors.SimpleButton()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtFilePathIletisimDalnoLor = New DevExpress.XtraEditors.ButtonEdit()
        Me.lblRecordsInfoDalnoLor = New System.Windows.Forms.Label()
        Me.ddlGroupDalnoLor = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.lblRecordsDalnoLor = New System.Windows.Forms.Label()
        Me.lnkErrorsDalnoLor = New DevExpress.XtraEditors.HyperLinkEdit()
        Me.txtFilePathRiskDalnoLor = New DevExpress.XtraEditors.ButtonEdit()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog()
        Me.OpenFileDialog3 = New System.Windows.Forms.OpenFileDialog()
        Me.OpenFileDialog4 = New System.Windows.Forms.OpenFileDialog()
        Me.txtFilePath1Yts6 = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtFilePath2Yts6 = New DevExpress.XtraEditors.ButtonEdit()
        Me.ButtonEdit2 = New DevExpress.XtraEditors.ButtonEdit()
        Me.ButtonEdit1 = New DevExpress.XtraEditors.ButtonEdit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.lnkErrors.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFilePath.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabPages1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPages1.SuspendLayout()
        Me.tabPageAsistan.SuspendLayout()
        Me.tabPageGaranti.SuspendLayout()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.ddlGroupHts.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lnkErrorsHts.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFilePathHts.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPageHsbc.SuspendLayout()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl6.SuspendLayout()
        CType(Me.txtFilePathHsbcAdres.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ddlGroupHsbc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lnkErrorsAys.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFilePathHsbcRiskRaporu.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.ddlGroupYts.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lnkErrorsyts.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFilePathYts.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage3.SuspendLayout()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.txtFilePath2Yts2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ddlGroupYts2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lnkErrorsyts2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFilePath1Yts2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage6.SuspendLayout()
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl7.SuspendLayout()
        CType(Me.txtFilePath2Yts3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ddlGroupYts3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lnkErrorsyts3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFilePath1Yts3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage7.SuspendLayout()
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl8.SuspendLayout()
        CType(Me.txtFilePath2Yts4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ddlGroupYts4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lnkErrorsyts4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFilePath1Yts4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage8.SuspendLayout()
        CType(Me.GroupControl9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl9.SuspendLayout()
        CType(Me.txtFilePath2Yts5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ddlGroupYts5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lnkErrorsyts5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFilePath1Yts5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage11.SuspendLayout()
        CType(Me.GroupControl12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl12.SuspendLayout()
        CType(Me.txtFilePath2Yts7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ddlGroupYts7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lnkErrorsyts7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFilePath1Yts7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage12.SuspendLayout()
        CType(Me.GroupControl13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl13.SuspendLayout()
        CType(Me.txtFilePath2Yts8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ddlGroupYts8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lnkErrorsyts8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFilePath1Yts8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage10.SuspendLayout()
        CType(Me.GroupControl11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl11.SuspendLayout()
        CType(Me.txtFilePath2Turkaset.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ddlGroupTurkaset.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lnkErrorsTurkaset.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFilePath1Turkaset.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage13.SuspendLayout()
        CType(Me.GroupControl14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl14.SuspendLayout()
        CType(Me.txtFilePath2OdeaBank.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ddlGroupOdeaBank.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lnkErrorsOdeaBank.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFilePath1OdeaBank.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPageTeb.SuspendLayout()
        CType(Me.GroupControl16, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl16.SuspendLayout()
        CType(Me.txtFilePathTebIletisim.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ddlGroupTeb.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HyperLinkEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFilePathTebDerdest.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPageTurkcell.SuspendLayout()
        CType(Me.GroupControl10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl10.SuspendLayout()
        CType(Me.txtFilePath2Tfs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ddlGroupYts6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lnkErrorsyts6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFilePath1Tfs.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPageIHope.SuspendLayout()
        CType(Me.GroupControl15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl15.SuspendLayout()
        CType(Me.txtFilePath3Ihope.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFilePath2Ihope.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ddlGroupIhope.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lnkErrorsIhope.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFilePath1Ihope.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.GroupControl17, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl17.SuspendLayout()
        CType(Me.txtFilePathTurkcell4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFilePathTurkcell3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFilePathTurkcell2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ddlGroupTurkcell.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lnkTurkcellErrors.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFilePathTurkcell1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage_DalnoLor.SuspendLayout()
        CType(Me.GroupControl18, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl18.SuspendLayout()
        CType(Me.ButtonEditAdresRaporDosyaYol.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFilePathIletisimDalnoLor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ddlGroupDalnoLor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lnkErrorsDalnoLor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFilePathRiskDalnoLor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFilePath1Yts6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFilePath2Yts6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(402, 87)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 1
        Me.btnOk.Text = "İçeri Al"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(928, 454)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Kapat"
        '
        'SimpleLabel8
        '
        Me.SimpleLabel8.Location = New System.Drawing.Point(51, 13)
        Me.SimpleLabel8.Name = "SimpleLabel8"
        Me.SimpleLabel8.Size = New System.Drawing.Size(469, 31)
        Me.SimpleLabel8.TabIndex = 40
        Me.SimpleLabel8.Text = "Toplu olarak borçlu föylerini sisteme aktarabileceğiniz ve düzenleyebileceğiniz ya" & _
    "rdımcı ekrandır."
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.Label1)
        Me.GroupControl3.Controls.Add(Me.CheckEdit1)
        Me.GroupControl3.Controls.Add(Me.SpinEdit1)
        Me.GroupControl3.Controls.Add(Me.Label13)
        Me.GroupControl3.Controls.Add(Me.Label17)
        Me.GroupControl3.Controls.Add(Me.Label20)
        Me.GroupControl3.Controls.Add(Me.Label21)
        Me.GroupControl3.Controls.Add(Me.Label25)
        Me.GroupControl3.Location = New System.Drawing.Point(3, 3)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(591, 321)
        Me.GroupControl3.TabIndex = 42
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(50, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(111, 13)
        Me.Label1.TabIndex = 53
        Me.Label1.Text = "Durumu (Aktif/Pasif) :"
        '
        'CheckEdit1
        '
        Me.CheckEdit1.Location = New System.Drawing.Point(167, 29)
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.CheckEdit1.Properties.Caption = ""
        Me.CheckEdit1.Size = New System.Drawing.Size(28, 20)
        Me.CheckEdit1.TabIndex = 52
        '
        'SpinEdit1
        '
        Me.SpinEdit1.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit1.Location = New System.Drawing.Point(167, 54)
        Me.SpinEdit1.Name = "SpinEdit1"
        Me.SpinEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit1.Properties.MaxValue = New Decimal(New Integer() {60, 0, 0, 0})
        Me.SpinEdit1.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit1.Size = New System.Drawing.Size(55, 20)
        Me.SpinEdit1.TabIndex = 49
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(29, 234)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(543, 36)
        Me.Label13.TabIndex = 47
        Me.Label13.Text = "2- Ürün Kartına ait Birim tanımları kontrol edilir, Birimler açılmamış ise açılır." & _
    " Açılmış ise güncel veriler kullanılarak güncellenir."
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(29, 190)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(543, 36)
        Me.Label17.TabIndex = 46
        Me.Label17.Text = "1- Stok Kodları Referans alınarak Yeni açılan ve Güncellenen her Ürün Kartını(Sto" & _
    "k Kartını) kontrol eder. Kart açılmamış ise açılır. Açılmış ise güncel veriler k" & _
    "ullanılarak güncellenir."
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label20.Location = New System.Drawing.Point(29, 174)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(400, 16)
        Me.Label20.TabIndex = 45
        Me.Label20.Text = "Entegrasyon Adımları"
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label21.Location = New System.Drawing.Point(10, 122)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(562, 44)
        Me.Label21.TabIndex = 44
        Me.Label21.Text = """Ürünleri Otomatik Entegre Et"" Seçeneği seçildiğinde, Sitenize Entegre edilmemiş " & _
    "ürünleri her bir ""Entegrasyon Peryodu"" aralığında çekilerek entegre edilir."
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(5, 61)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(156, 13)
        Me.Label25.TabIndex = 42
        Me.Label25.Text = "Entegrasyon Peryodu(dakika) :"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.lblRecordsInfo)
        Me.GroupControl1.Controls.Add(Me.Label3)
        Me.GroupControl1.Controls.Add(Me.lblRecords)
        Me.GroupControl1.Controls.Add(Me.lnkErrors)
        Me.GroupControl1.Controls.Add(Me.Label2)
        Me.GroupControl1.Controls.Add(Me.txtFilePath)
        Me.GroupControl1.Controls.Add(Me.btnOk)
        Me.GroupControl1.Controls.Add(Me.Label18)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(989, 362)
        Me.GroupControl1.TabIndex = 82
        Me.GroupControl1.Text = "Asistan Dosya Bilgileri"
        '
        'lblRecordsInfo
        '
        Me.lblRecordsInfo.Location = New System.Drawing.Point(103, 158)
        Me.lblRecordsInfo.Name = "lblRecordsInfo"
        Me.lblRecordsInfo.Size = New System.Drawing.Size(293, 49)
        Me.lblRecordsInfo.TabIndex = 149
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(17, 49)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(450, 21)
        Me.Label3.TabIndex = 73
        Me.Label3.Text = "Excel formatı için föy listesinden Export alınız(Orjinal Formatta)"
        '
        'lblRecords
        '
        Me.lblRecords.Location = New System.Drawing.Point(103, 125)
        Me.lblRecords.Name = "lblRecords"
        Me.lblRecords.Size = New System.Drawing.Size(293, 27)
        Me.lblRecords.TabIndex = 72
        '
        'lnkErrors
        '
        Me.lnkErrors.EditValue = ""
        Me.lnkErrors.Location = New System.Drawing.Point(105, 212)
        Me.lnkErrors.Name = "lnkErrors"
        Me.lnkErrors.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lnkErrors.Properties.Appearance.Options.UseBackColor = True
        Me.lnkErrors.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lnkErrors.Size = New System.Drawing.Size(293, 18)
        Me.lnkErrors.TabIndex = 71
        Me.lnkErrors.Visible = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(5, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(450, 21)
        Me.Label2.TabIndex = 70
        Me.Label2.Text = "Toplu olarak içeriye alma işlemi için veriyi belirli formatta hazırlamanız gerekm" & _
    "ektedir."
        '
        'txtFilePath
        '
        Me.txtFilePath.Location = New System.Drawing.Point(106, 90)
        Me.txtFilePath.Name = "txtFilePath"
        Me.txtFilePath.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilePath.Size = New System.Drawing.Size(290, 20)
        Me.txtFilePath.TabIndex = 68
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(5, 93)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(95, 13)
        Me.Label18.TabIndex = 52
        Me.Label18.Text = "Excel Dosya Yolu :"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.DefaultExt = "xlsx"
        Me.OpenFileDialog1.Filter = "Excel Dosyaları (*.xlsx)|*.xls;*.xlsx"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.Usuario32
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 30
        Me.PictureBox1.TabStop = False
        '
        'XtraTabPages1
        '
        Me.XtraTabPages1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XtraTabPages1.Location = New System.Drawing.Point(12, 60)
        Me.XtraTabPages1.Name = "XtraTabPages1"
        Me.XtraTabPages1.SelectedTabPage = Me.tabPageAsistan
        Me.XtraTabPages1.Size = New System.Drawing.Size(991, 387)
        Me.XtraTabPages1.TabIndex = 83
        Me.XtraTabPages1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabPageAsistan, Me.tabPageGaranti, Me.tabPageHsbc, Me.XtraTabPage2, Me.XtraTabPage3, Me.XtraTabPage6, Me.XtraTabPage7, Me.XtraTabPage8, Me.XtraTabPage11, Me.XtraTabPage12, Me.XtraTabPage10, Me.XtraTabPage13, Me.tabPageTeb, Me.tabPageTurkcell, Me.tabPageIHope, Me.XtraTabPage1, Me.XtraTabPage_DalnoLor})
        '
        'tabPageAsistan
        '
        Me.tabPageAsistan.Controls.Add(Me.GroupControl1)
        Me.tabPageAsistan.Name = "tabPageAsistan"
        Me.tabPageAsistan.Size = New System.Drawing.Size(989, 362)
        Me.tabPageAsistan.Text = "Asistan Formatı"
        '
        'tabPageGaranti
        '
        Me.tabPageGaranti.Controls.Add(Me.GroupControl5)
        Me.tabPageGaranti.Name = "tabPageGaranti"
        Me.tabPageGaranti.Size = New System.Drawing.Size(989, 362)
        Me.tabPageGaranti.Text = "Garanti"
        '
        'GroupControl5
        '
        Me.GroupControl5.Controls.Add(Me.lblRecordsHtsInfo)
        Me.GroupControl5.Controls.Add(Me.ddlGroupHts)
        Me.GroupControl5.Controls.Add(Me.Label11)
        Me.GroupControl5.Controls.Add(Me.Label16)
        Me.GroupControl5.Controls.Add(Me.lblRecordsHts)
        Me.GroupControl5.Controls.Add(Me.lnkErrorsHts)
        Me.GroupControl5.Controls.Add(Me.Label22)
        Me.GroupControl5.Controls.Add(Me.txtFilePathHts)
        Me.GroupControl5.Controls.Add(Me.btnOkHts)
        Me.GroupControl5.Controls.Add(Me.Label23)
        Me.GroupControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl5.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(989, 362)
        Me.GroupControl5.TabIndex = 84
        Me.GroupControl5.Text = "Hts Dosya Bilgileri"
        '
        'lblRecordsHtsInfo
        '
        Me.lblRecordsHtsInfo.Location = New System.Drawing.Point(162, 260)
        Me.lblRecordsHtsInfo.Name = "lblRecordsHtsInfo"
        Me.lblRecordsHtsInfo.Size = New System.Drawing.Size(293, 49)
        Me.lblRecordsHtsInfo.TabIndex = 148
        '
        'ddlGroupHts
        '
        Me.ddlGroupHts.Location = New System.Drawing.Point(130, 120)
        Me.ddlGroupHts.Name = "ddlGroupHts"
        Me.ddlGroupHts.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ddlGroupHts.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ddlGroupHts.Size = New System.Drawing.Size(158, 20)
        Me.ddlGroupHts.TabIndex = 96
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(48, 123)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(76, 13)
        Me.Label11.TabIndex = 74
        Me.Label11.Text = "Hedef Kurum :"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(17, 49)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(450, 38)
        Me.Label16.TabIndex = 73
        Me.Label16.Text = "Excel formatı için Hts Toplu Sorgulama programından aldığınız raporunu kullanını" & _
    "z." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Benzersiz kayıtlar için rapordaki ""BuroFoyNo"" alanı kullanılacak."
        '
        'lblRecordsHts
        '
        Me.lblRecordsHts.Location = New System.Drawing.Point(162, 231)
        Me.lblRecordsHts.Name = "lblRecordsHts"
        Me.lblRecordsHts.Size = New System.Drawing.Size(293, 27)
        Me.lblRecordsHts.TabIndex = 72
        '
        'lnkErrorsHts
        '
        Me.lnkErrorsHts.EditValue = ""
        Me.lnkErrorsHts.Location = New System.Drawing.Point(162, 320)
        Me.lnkErrorsHts.Name = "lnkErrorsHts"
        Me.lnkErrorsHts.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lnkErrorsHts.Properties.Appearance.Options.UseBackColor = True
        Me.lnkErrorsHts.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lnkErrorsHts.Size = New System.Drawing.Size(293, 18)
        Me.lnkErrorsHts.TabIndex = 71
        Me.lnkErrorsHts.Visible = False
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(5, 28)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(450, 21)
        Me.Label22.TabIndex = 70
        Me.Label22.Text = "Toplu olarak içeriye alma işlemi için veriyi belirli formatta hazırlamanız gerekm" & _
    "ektedir."
        '
        'txtFilePathHts
        '
        Me.txtFilePathHts.Location = New System.Drawing.Point(130, 94)
        Me.txtFilePathHts.Name = "txtFilePathHts"
        Me.txtFilePathHts.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilePathHts.Size = New System.Drawing.Size(349, 20)
        Me.txtFilePathHts.TabIndex = 68
        '
        'btnOkHts
        '
        Me.btnOkHts.Location = New System.Drawing.Point(404, 188)
        Me.btnOkHts.Name = "btnOkHts"
        Me.btnOkHts.Size = New System.Drawing.Size(75, 23)
        Me.btnOkHts.TabIndex = 1
        Me.btnOkHts.Text = "İçeri Al"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(29, 97)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(95, 13)
        Me.Label23.TabIndex = 52
        Me.Label23.Text = "Excel Dosya Yolu :"
        '
        'tabPageHsbc
        '
        Me.tabPageHsbc.Controls.Add(Me.GroupControl6)
        Me.tabPageHsbc.Name = "tabPageHsbc"
        Me.tabPageHsbc.Size = New System.Drawing.Size(989, 362)
        Me.tabPageHsbc.Text = "Hsbc"
        '
        'GroupControl6
        '
        Me.GroupControl6.Controls.Add(Me.Label30)
        Me.GroupControl6.Controls.Add(Me.txtFilePathHsbcAdres)
        Me.GroupControl6.Controls.Add(Me.lblRecordsAysInfo)
        Me.GroupControl6.Controls.Add(Me.ddlGroupHsbc)
        Me.GroupControl6.Controls.Add(Me.Label19)
        Me.GroupControl6.Controls.Add(Me.lblRecordsAys)
        Me.GroupControl6.Controls.Add(Me.lnkErrorsAys)
        Me.GroupControl6.Controls.Add(Me.Label26)
        Me.GroupControl6.Controls.Add(Me.txtFilePathHsbcRiskRaporu)
        Me.GroupControl6.Controls.Add(Me.btnOkHsbc)
        Me.GroupControl6.Controls.Add(Me.Label28)
        Me.GroupControl6.Controls.Add(Me.Label29)
        Me.GroupControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl6.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(989, 362)
        Me.GroupControl6.TabIndex = 85
        Me.GroupControl6.Text = "AYS Dosya Bilgileri"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(41, 134)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(136, 13)
        Me.Label30.TabIndex = 151
        Me.Label30.Text = "Adres Raporu Dosya Yolu :"
        '
        'txtFilePathHsbcAdres
        '
        Me.txtFilePathHsbcAdres.Location = New System.Drawing.Point(183, 131)
        Me.txtFilePathHsbcAdres.Name = "txtFilePathHsbcAdres"
        Me.txtFilePathHsbcAdres.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilePathHsbcAdres.Size = New System.Drawing.Size(296, 20)
        Me.txtFilePathHsbcAdres.TabIndex = 150
        '
        'lblRecordsAysInfo
        '
        Me.lblRecordsAysInfo.Location = New System.Drawing.Point(162, 300)
        Me.lblRecordsAysInfo.Name = "lblRecordsAysInfo"
        Me.lblRecordsAysInfo.Size = New System.Drawing.Size(293, 49)
        Me.lblRecordsAysInfo.TabIndex = 148
        Me.lblRecordsAysInfo.Text = "."
        '
        'ddlGroupHsbc
        '
        Me.ddlGroupHsbc.Location = New System.Drawing.Point(183, 157)
        Me.ddlGroupHsbc.Name = "ddlGroupHsbc"
        Me.ddlGroupHsbc.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ddlGroupHsbc.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ddlGroupHsbc.Size = New System.Drawing.Size(158, 20)
        Me.ddlGroupHsbc.TabIndex = 96
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(17, 49)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(450, 40)
        Me.Label19.TabIndex = 73
        Me.Label19.Text = "Excel formatı için Ays'den ""Risk Raporu"", ""Adres Bilgileri Raporu"" raporlarını " & _
    "Excel'e alınız." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Benzersiz kayıtlar için rapordaki ""DOSYA NO"" alanı kullanıl" & _
    "acak."
        '
        'lblRecordsAys
        '
        Me.lblRecordsAys.Location = New System.Drawing.Point(162, 271)
        Me.lblRecordsAys.Name = "lblRecordsAys"
        Me.lblRecordsAys.Size = New System.Drawing.Size(293, 27)
        Me.lblRecordsAys.TabIndex = 72
        Me.lblRecordsAys.Text = "."
        '
        'lnkErrorsAys
        '
        Me.lnkErrorsAys.EditValue = ""
        Me.lnkErrorsAys.Location = New System.Drawing.Point(162, 360)
        Me.lnkErrorsAys.Name = "lnkErrorsAys"
        Me.lnkErrorsAys.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lnkErrorsAys.Properties.Appearance.Options.UseBackColor = True
        Me.lnkErrorsAys.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lnkErrorsAys.Size = New System.Drawing.Size(293, 18)
        Me.lnkErrorsAys.TabIndex = 71
        Me.lnkErrorsAys.Visible = False
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(5, 28)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(450, 21)
        Me.Label26.TabIndex = 70
        Me.Label26.Text = "Toplu olarak içeriye alma işlemi için veriyi belirli formatta hazırlamanız gerekm" & _
    "ektedir."
        '
        'txtFilePathHsbcRiskRaporu
        '
        Me.txtFilePathHsbcRiskRaporu.Location = New System.Drawing.Point(183, 105)
        Me.txtFilePathHsbcRiskRaporu.Name = "txtFilePathHsbcRiskRaporu"
        Me.txtFilePathHsbcRiskRaporu.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilePathHsbcRiskRaporu.Size = New System.Drawing.Size(296, 20)
        Me.txtFilePathHsbcRiskRaporu.TabIndex = 68
        '
        'btnOkHsbc
        '
        Me.btnOkHsbc.Location = New System.Drawing.Point(404, 188)
        Me.btnOkHsbc.Name = "btnOkHsbc"
        Me.btnOkHsbc.Size = New System.Drawing.Size(75, 23)
        Me.btnOkHsbc.TabIndex = 1
        Me.btnOkHsbc.Text = "İçeri Al"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(101, 160)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(76, 13)
        Me.Label28.TabIndex = 74
        Me.Label28.Text = "Hedef Kurum :"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(50, 108)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(127, 13)
        Me.Label29.TabIndex = 52
        Me.Label29.Text = "Risk Raporu Dosya Yolu :"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.GroupControl2)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(989, 362)
        Me.XtraTabPage2.Text = "YTS AGIS"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.lblRecordsYtsInfo)
        Me.GroupControl2.Controls.Add(Me.ddlGroupYts)
        Me.GroupControl2.Controls.Add(Me.Label5)
        Me.GroupControl2.Controls.Add(Me.Label4)
        Me.GroupControl2.Controls.Add(Me.lblRecordsYts)
        Me.GroupControl2.Controls.Add(Me.lnkErrorsyts)
        Me.GroupControl2.Controls.Add(Me.Label6)
        Me.GroupControl2.Controls.Add(Me.txtFilePathYts)
        Me.GroupControl2.Controls.Add(Me.btnOkYts)
        Me.GroupControl2.Controls.Add(Me.Label7)
        Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl2.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(989, 362)
        Me.GroupControl2.TabIndex = 83
        Me.GroupControl2.Text = "YTS Dosya Bilgileri(AGIS)"
        '
        'lblRecordsYtsInfo
        '
        Me.lblRecordsYtsInfo.Location = New System.Drawing.Point(162, 260)
        Me.lblRecordsYtsInfo.Name = "lblRecordsYtsInfo"
        Me.lblRecordsYtsInfo.Size = New System.Drawing.Size(293, 49)
        Me.lblRecordsYtsInfo.TabIndex = 148
        Me.lblRecordsYtsInfo.Text = "."
        '
        'ddlGroupYts
        '
        Me.ddlGroupYts.Location = New System.Drawing.Point(130, 120)
        Me.ddlGroupYts.Name = "ddlGroupYts"
        Me.ddlGroupYts.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ddlGroupYts.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ddlGroupYts.Size = New System.Drawing.Size(158, 20)
        Me.ddlGroupYts.TabIndex = 96
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(48, 123)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 13)
        Me.Label5.TabIndex = 74
        Me.Label5.Text = "Hedef Kurum :"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(17, 49)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(450, 38)
        Me.Label4.TabIndex = 73
        Me.Label4.Text = "Excel formatı için Yts'den Derdest raporunu ""Santral Çıktı"" olarak excele alınız." & _
    Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Benzersiz kayıtlar için rapordaki ""servis_dosya_id"" alanı kullanılacak."
        '
        'lblRecordsYts
        '
        Me.lblRecordsYts.Location = New System.Drawing.Point(162, 231)
        Me.lblRecordsYts.Name = "lblRecordsYts"
        Me.lblRecordsYts.Size = New System.Drawing.Size(293, 27)
        Me.lblRecordsYts.TabIndex = 72
        Me.lblRecordsYts.Text = "."
        '
        'lnkErrorsyts
        '
        Me.lnkErrorsyts.EditValue = "."
        Me.lnkErrorsyts.Location = New System.Drawing.Point(162, 320)
        Me.lnkErrorsyts.Name = "lnkErrorsyts"
        Me.lnkErrorsyts.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lnkErrorsyts.Properties.Appearance.Options.UseBackColor = True
        Me.lnkErrorsyts.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lnkErrorsyts.Size = New System.Drawing.Size(293, 18)
        Me.lnkErrorsyts.TabIndex = 71
        Me.lnkErrorsyts.Visible = False
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(5, 28)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(450, 21)
        Me.Label6.TabIndex = 70
        Me.Label6.Text = "Toplu olarak içeriye alma işlemi için veriyi belirli formatta hazırlamanız gerekm" & _
    "ektedir."
        '
        'txtFilePathYts
        '
        Me.txtFilePathYts.Location = New System.Drawing.Point(130, 94)
        Me.txtFilePathYts.Name = "txtFilePathYts"
        Me.txtFilePathYts.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilePathYts.Size = New System.Drawing.Size(349, 20)
        Me.txtFilePathYts.TabIndex = 68
        '
        'btnOkYts
        '
        Me.btnOkYts.Location = New System.Drawing.Point(404, 188)
        Me.btnOkYts.Name = "btnOkYts"
        Me.btnOkYts.Size = New System.Drawing.Size(75, 23)
        Me.btnOkYts.TabIndex = 1
        Me.btnOkYts.Text = "İçeri Al"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(29, 97)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(95, 13)
        Me.Label7.TabIndex = 52
        Me.Label7.Text = "Excel Dosya Yolu :"
        '
        'XtraTabPage3
        '
        Me.XtraTabPage3.Controls.Add(Me.GroupControl4)
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.Size = New System.Drawing.Size(989, 362)
        Me.XtraTabPage3.Text = "Akbank"
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.txtFilePath2Yts2)
        Me.GroupControl4.Controls.Add(Me.lblRecordsYtsInfo2)
        Me.GroupControl4.Controls.Add(Me.ddlGroupYts2)
        Me.GroupControl4.Controls.Add(Me.Label10)
        Me.GroupControl4.Controls.Add(Me.lblRecordsYts2)
        Me.GroupControl4.Controls.Add(Me.lnkErrorsyts2)
        Me.GroupControl4.Controls.Add(Me.Label12)
        Me.GroupControl4.Controls.Add(Me.txtFilePath1Yts2)
        Me.GroupControl4.Controls.Add(Me.btnOkYts2)
        Me.GroupControl4.Controls.Add(Me.Label15)
        Me.GroupControl4.Controls.Add(Me.Label9)
        Me.GroupControl4.Controls.Add(Me.Label14)
        Me.GroupControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl4.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(989, 362)
        Me.GroupControl4.TabIndex = 84
        Me.GroupControl4.Text = "YTS Dosya Bilgileri(Akbank)"
        '
        'txtFilePath2Yts2
        '
        Me.txtFilePath2Yts2.Location = New System.Drawing.Point(183, 118)
        Me.txtFilePath2Yts2.Name = "txtFilePath2Yts2"
        Me.txtFilePath2Yts2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilePath2Yts2.Size = New System.Drawing.Size(296, 20)
        Me.txtFilePath2Yts2.TabIndex = 150
        '
        'lblRecordsYtsInfo2
        '
        Me.lblRecordsYtsInfo2.Location = New System.Drawing.Point(162, 272)
        Me.lblRecordsYtsInfo2.Name = "lblRecordsYtsInfo2"
        Me.lblRecordsYtsInfo2.Size = New System.Drawing.Size(293, 49)
        Me.lblRecordsYtsInfo2.TabIndex = 148
        '
        'ddlGroupYts2
        '
        Me.ddlGroupYts2.Location = New System.Drawing.Point(183, 144)
        Me.ddlGroupYts2.Name = "ddlGroupYts2"
        Me.ddlGroupYts2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ddlGroupYts2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ddlGroupYts2.Size = New System.Drawing.Size(158, 20)
        Me.ddlGroupYts2.TabIndex = 96
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(17, 49)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(450, 29)
        Me.Label10.TabIndex = 73
        Me.Label10.Text = "Excel formatı için Yts'den 463 ve 898 nolu raporları excele alınız." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
    "Benzersiz kayıtlar için rapordaki ""Servis Dosya ID"" alanı kullanılacak."
        '
        'lblRecordsYts2
        '
        Me.lblRecordsYts2.Location = New System.Drawing.Point(162, 243)
        Me.lblRecordsYts2.Name = "lblRecordsYts2"
        Me.lblRecordsYts2.Size = New System.Drawing.Size(293, 27)
        Me.lblRecordsYts2.TabIndex = 72
        '
        'lnkErrorsyts2
        '
        Me.lnkErrorsyts2.EditValue = ""
        Me.lnkErrorsyts2.Location = New System.Drawing.Point(162, 332)
        Me.lnkErrorsyts2.Name = "lnkErrorsyts2"
        Me.lnkErrorsyts2.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lnkErrorsyts2.Properties.Appearance.Options.UseBackColor = True
        Me.lnkErrorsyts2.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lnkErrorsyts2.Size = New System.Drawing.Size(293, 18)
        Me.lnkErrorsyts2.TabIndex = 71
        Me.lnkErrorsyts2.Visible = False
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(5, 28)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(450, 21)
        Me.Label12.TabIndex = 70
        Me.Label12.Text = "Toplu olarak içeriye alma işlemi için veriyi belirli formatta hazırlamanız gerekm" & _
    "ektedir."
        '
        'txtFilePath1Yts2
        '
        Me.txtFilePath1Yts2.Location = New System.Drawing.Point(183, 92)
        Me.txtFilePath1Yts2.Name = "txtFilePath1Yts2"
        Me.txtFilePath1Yts2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilePath1Yts2.Size = New System.Drawing.Size(296, 20)
        Me.txtFilePath1Yts2.TabIndex = 68
        '
        'btnOkYts2
        '
        Me.btnOkYts2.Location = New System.Drawing.Point(404, 188)
        Me.btnOkYts2.Name = "btnOkYts2"
        Me.btnOkYts2.Size = New System.Drawing.Size(75, 23)
        Me.btnOkYts2.TabIndex = 1
        Me.btnOkYts2.Text = "İçeri Al"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(21, 121)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(156, 13)
        Me.Label15.TabIndex = 149
        Me.Label15.Text = "Adres Rapor(898) Dosya Yolu :"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(101, 147)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(76, 13)
        Me.Label9.TabIndex = 74
        Me.Label9.Text = "Hedef Kurum :"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(11, 95)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(166, 13)
        Me.Label14.TabIndex = 52
        Me.Label14.Text = "Derdest Rapor(463) Dosya Yolu :"
        '
        'XtraTabPage6
        '
        Me.XtraTabPage6.Controls.Add(Me.GroupControl7)
        Me.XtraTabPage6.Name = "XtraTabPage6"
        Me.XtraTabPage6.Size = New System.Drawing.Size(989, 362)
        Me.XtraTabPage6.Text = "İşbank"
        '
        'GroupControl7
        '
        Me.GroupControl7.Controls.Add(Me.txtFilePath2Yts3)
        Me.GroupControl7.Controls.Add(Me.lblRecordsYtsInfo3)
        Me.GroupControl7.Controls.Add(Me.ddlGroupYts3)
        Me.GroupControl7.Controls.Add(Me.Label31)
        Me.GroupControl7.Controls.Add(Me.lblRecordsYts3)
        Me.GroupControl7.Controls.Add(Me.lnkErrorsyts3)
        Me.GroupControl7.Controls.Add(Me.Label33)
        Me.GroupControl7.Controls.Add(Me.txtFilePath1Yts3)
        Me.GroupControl7.Controls.Add(Me.btnOkYts3)
        Me.GroupControl7.Controls.Add(Me.Label34)
        Me.GroupControl7.Controls.Add(Me.Label35)
        Me.GroupControl7.Controls.Add(Me.Label36)
        Me.GroupControl7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl7.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl7.Name = "GroupControl7"
        Me.GroupControl7.Size = New System.Drawing.Size(989, 362)
        Me.GroupControl7.TabIndex = 85
        Me.GroupControl7.Text = "YTS Dosya Bilgileri(İşbank)"
        '
        'txtFilePath2Yts3
        '
        Me.txtFilePath2Yts3.Location = New System.Drawing.Point(259, 118)
        Me.txtFilePath2Yts3.Name = "txtFilePath2Yts3"
        Me.txtFilePath2Yts3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilePath2Yts3.Size = New System.Drawing.Size(296, 20)
        Me.txtFilePath2Yts3.TabIndex = 150
        '
        'lblRecordsYtsInfo3
        '
        Me.lblRecordsYtsInfo3.Location = New System.Drawing.Point(162, 272)
        Me.lblRecordsYtsInfo3.Name = "lblRecordsYtsInfo3"
        Me.lblRecordsYtsInfo3.Size = New System.Drawing.Size(293, 49)
        Me.lblRecordsYtsInfo3.TabIndex = 148
        '
        'ddlGroupYts3
        '
        Me.ddlGroupYts3.Location = New System.Drawing.Point(259, 144)
        Me.ddlGroupYts3.Name = "ddlGroupYts3"
        Me.ddlGroupYts3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ddlGroupYts3.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ddlGroupYts3.Size = New System.Drawing.Size(158, 20)
        Me.ddlGroupYts3.TabIndex = 96
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(5, 49)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(450, 29)
        Me.Label31.TabIndex = 73
        Me.Label31.Text = "Excel formatı için İZCİ Programından Karton Bazında Birimlere Atanan Dosya Raport" & _
    "u ve Takip Açılış Bilgileri Raporu nu excele alınız." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Benzersi" & _
    "z kayıtlar için rapordaki ""Group ID"" alanı kullanılacak."
        '
        'lblRecordsYts3
        '
        Me.lblRecordsYts3.Location = New System.Drawing.Point(162, 243)
        Me.lblRecordsYts3.Name = "lblRecordsYts3"
        Me.lblRecordsYts3.Size = New System.Drawing.Size(293, 27)
        Me.lblRecordsYts3.TabIndex = 72
        '
        'lnkErrorsyts3
        '
        Me.lnkErrorsyts3.EditValue = ""
        Me.lnkErrorsyts3.Location = New System.Drawing.Point(162, 332)
        Me.lnkErrorsyts3.Name = "lnkErrorsyts3"
        Me.lnkErrorsyts3.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lnkErrorsyts3.Properties.Appearance.Options.UseBackColor = True
        Me.lnkErrorsyts3.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lnkErrorsyts3.Size = New System.Drawing.Size(293, 18)
        Me.lnkErrorsyts3.TabIndex = 71
        Me.lnkErrorsyts3.Visible = False
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(5, 28)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(450, 21)
        Me.Label33.TabIndex = 70
        Me.Label33.Text = "Toplu olarak içeriye alma işlemi için veriyi belirli formatta hazırlamanız gerekm" & _
    "ektedir."
        '
        'txtFilePath1Yts3
        '
        Me.txtFilePath1Yts3.Location = New System.Drawing.Point(259, 92)
        Me.txtFilePath1Yts3.Name = "txtFilePath1Yts3"
        Me.txtFilePath1Yts3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilePath1Yts3.Size = New System.Drawing.Size(296, 20)
        Me.txtFilePath1Yts3.TabIndex = 68
        '
        'btnOkYts3
        '
        Me.btnOkYts3.Location = New System.Drawing.Point(480, 198)
        Me.btnOkYts3.Name = "btnOkYts3"
        Me.btnOkYts3.Size = New System.Drawing.Size(75, 23)
        Me.btnOkYts3.TabIndex = 1
        Me.btnOkYts3.Text = "İçeri Al"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(10, 121)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(138, 13)
        Me.Label34.TabIndex = 149
        Me.Label34.Text = "Takip Açılış Bilgileri Raporu :"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(101, 147)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(76, 13)
        Me.Label35.TabIndex = 74
        Me.Label35.Text = "Hedef Kurum :"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(11, 95)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(238, 13)
        Me.Label36.TabIndex = 52
        Me.Label36.Text = "Karton Bazında Birimlere Atanan Dosya Raporu :"
        '
        'XtraTabPage7
        '
        Me.XtraTabPage7.Controls.Add(Me.GroupControl8)
        Me.XtraTabPage7.Name = "XtraTabPage7"
        Me.XtraTabPage7.Size = New System.Drawing.Size(989, 362)
        Me.XtraTabPage7.Text = "Yapı Kredi"
        '
        'GroupControl8
        '
        Me.GroupControl8.Controls.Add(Me.txtFilePath2Yts4)
        Me.GroupControl8.Controls.Add(Me.lblRecordsYtsInfo4)
        Me.GroupControl8.Controls.Add(Me.ddlGroupYts4)
        Me.GroupControl8.Controls.Add(Me.Label32)
        Me.GroupControl8.Controls.Add(Me.lblRecordsYts4)
        Me.GroupControl8.Controls.Add(Me.lnkErrorsyts4)
        Me.GroupControl8.Controls.Add(Me.Label38)
        Me.GroupControl8.Controls.Add(Me.txtFilePath1Yts4)
        Me.GroupControl8.Controls.Add(Me.btnOkYts4)
        Me.GroupControl8.Controls.Add(Me.Label39)
        Me.GroupControl8.Controls.Add(Me.Label40)
        Me.GroupControl8.Controls.Add(Me.Label41)
        Me.GroupControl8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl8.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl8.Name = "GroupControl8"
        Me.GroupControl8.Size = New System.Drawing.Size(989, 362)
        Me.GroupControl8.TabIndex = 86
        Me.GroupControl8.Text = "YTS Dosya Bilgileri(Yapı Kredi)"
        '
        'txtFilePath2Yts4
        '
        Me.txtFilePath2Yts4.Location = New System.Drawing.Point(183, 118)
        Me.txtFilePath2Yts4.Name = "txtFilePath2Yts4"
        Me.txtFilePath2Yts4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilePath2Yts4.Size = New System.Drawing.Size(296, 20)
        Me.txtFilePath2Yts4.TabIndex = 150
        '
        'lblRecordsYtsInfo4
        '
        Me.lblRecordsYtsInfo4.Location = New System.Drawing.Point(162, 272)
        Me.lblRecordsYtsInfo4.Name = "lblRecordsYtsInfo4"
        Me.lblRecordsYtsInfo4.Size = New System.Drawing.Size(293, 49)
        Me.lblRecordsYtsInfo4.TabIndex = 148
        '
        'ddlGroupYts4
        '
        Me.ddlGroupYts4.Location = New System.Drawing.Point(183, 144)
        Me.ddlGroupYts4.Name = "ddlGroupYts4"
        Me.ddlGroupYts4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ddlGroupYts4.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ddlGroupYts4.Size = New System.Drawing.Size(158, 20)
        Me.ddlGroupYts4.TabIndex = 96
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(17, 49)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(450, 29)
        Me.Label32.TabIndex = 73
        Me.Label32.Text = "Excel formatı için Yts 3G'den Asistan Formatlı Rapor ve 1366 nolu raporları exce" & _
    "le alınız." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Benzersiz kayıtlar için rapordaki ""Servis Dosy" & _
    "a ID"" alanı kullanılacak."
        '
        'lblRecordsYts4
        '
        Me.lblRecordsYts4.Location = New System.Drawing.Point(162, 243)
        Me.lblRecordsYts4.Name = "lblRecordsYts4"
        Me.lblRecordsYts4.Size = New System.Drawing.Size(293, 27)
        Me.lblRecordsYts4.TabIndex = 72
        '
        'lnkErrorsyts4
        '
        Me.lnkErrorsyts4.EditValue = ""
        Me.lnkErrorsyts4.Location = New System.Drawing.Point(162, 332)
        Me.lnkErrorsyts4.Name = "lnkErrorsyts4"
        Me.lnkErrorsyts4.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lnkErrorsyts4.Properties.Appearance.Options.UseBackColor = True
        Me.lnkErrorsyts4.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lnkErrorsyts4.Size = New System.Drawing.Size(293, 18)
        Me.lnkErrorsyts4.TabIndex = 71
        Me.lnkErrorsyts4.Visible = False
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(5, 28)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(450, 21)
        Me.Label38.TabIndex = 70
        Me.Label38.Text = "Toplu olarak içeriye alma işlemi için veriyi belirli formatta hazırlamanız gerekm" & _
    "ektedir."
        '
        'txtFilePath1Yts4
        '
        Me.txtFilePath1Yts4.Location = New System.Drawing.Point(183, 92)
        Me.txtFilePath1Yts4.Name = "txtFilePath1Yts4"
        Me.txtFilePath1Yts4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilePath1Yts4.Size = New System.Drawing.Size(296, 20)
        Me.txtFilePath1Yts4.TabIndex = 68
        '
        'btnOkYts4
        '
        Me.btnOkYts4.Location = New System.Drawing.Point(404, 188)
        Me.btnOkYts4.Name = "btnOkYts4"
        Me.btnOkYts4.Size = New System.Drawing.Size(75, 23)
        Me.btnOkYts4.TabIndex = 1
        Me.btnOkYts4.Text = "İçeri Al"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(10, 121)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(167, 13)
        Me.Label39.TabIndex = 149
        Me.Label39.Text = "İletişim Rapor(1366) Dosya Yolu :"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(101, 147)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(76, 13)
        Me.Label40.TabIndex = 74
        Me.Label40.Text = "Hedef Kurum :"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(40, 95)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(137, 13)
        Me.Label41.TabIndex = 52
        Me.Label41.Text = "Asistan Rapor Dosya Yolu :"
        '
        'XtraTabPage8
        '
        Me.XtraTabPage8.Controls.Add(Me.GroupControl9)
        Me.XtraTabPage8.Name = "XtraTabPage8"
        Me.XtraTabPage8.Size = New System.Drawing.Size(989, 362)
        Me.XtraTabPage8.Text = "Finans Bank"
        '
        'GroupControl9
        '
        Me.GroupControl9.Controls.Add(Me.txtFilePath2Yts5)
        Me.GroupControl9.Controls.Add(Me.lblRecordsYtsInfo5)
        Me.GroupControl9.Controls.Add(Me.ddlGroupYts5)
        Me.GroupControl9.Controls.Add(Me.Label37)
        Me.GroupControl9.Controls.Add(Me.lblRecordsYts5)
        Me.GroupControl9.Controls.Add(Me.lnkErrorsyts5)
        Me.GroupControl9.Controls.Add(Me.Label43)
        Me.GroupControl9.Controls.Add(Me.txtFilePath1Yts5)
        Me.GroupControl9.Controls.Add(Me.btnOkYts5)
        Me.GroupControl9.Controls.Add(Me.Label44)
        Me.GroupControl9.Controls.Add(Me.Label45)
        Me.GroupControl9.Controls.Add(Me.Label46)
        Me.GroupControl9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl9.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl9.Name = "GroupControl9"
        Me.GroupControl9.Size = New System.Drawing.Size(989, 362)
        Me.GroupControl9.TabIndex = 87
        Me.GroupControl9.Text = "YTS Dosya Bilgileri(Finans Bank)"
        '
        'txtFilePath2Yts5
        '
        Me.txtFilePath2Yts5.Location = New System.Drawing.Point(183, 118)
        Me.txtFilePath2Yts5.Name = "txtFilePath2Yts5"
        Me.txtFilePath2Yts5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilePath2Yts5.Size = New System.Drawing.Size(296, 20)
        Me.txtFilePath2Yts5.TabIndex = 150
        '
        'lblRecordsYtsInfo5
        '
        Me.lblRecordsYtsInfo5.Location = New System.Drawing.Point(162, 272)
        Me.lblRecordsYtsInfo5.Name = "lblRecordsYtsInfo5"
        Me.lblRecordsYtsInfo5.Size = New System.Drawing.Size(293, 49)
        Me.lblRecordsYtsInfo5.TabIndex = 148
        '
        'ddlGroupYts5
        '
        Me.ddlGroupYts5.Location = New System.Drawing.Point(183, 144)
        Me.ddlGroupYts5.Name = "ddlGroupYts5"
        Me.ddlGroupYts5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ddlGroupYts5.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ddlGroupYts5.Size = New System.Drawing.Size(158, 20)
        Me.ddlGroupYts5.TabIndex = 96
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(17, 49)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(450, 29)
        Me.Label37.TabIndex = 73
        Me.Label37.Text = "Excel formatı için Yts'den 2010 ve 1215 nolu raporları excele alınız." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
    "Benzersiz kayıtlar için rapordaki ""servis_dosya_id"" alanı kullanılacak."
        '
        'lblRecordsYts5
        '
        Me.lblRecordsYts5.Location = New System.Drawing.Point(162, 243)
        Me.lblRecordsYts5.Name = "lblRecordsYts5"
        Me.lblRecordsYts5.Size = New System.Drawing.Size(293, 27)
        Me.lblRecordsYts5.TabIndex = 72
        '
        'lnkErrorsyts5
        '
        Me.lnkErrorsyts5.EditValue = ""
        Me.lnkErrorsyts5.Location = New System.Drawing.Point(162, 332)
        Me.lnkErrorsyts5.Name = "lnkErrorsyts5"
        Me.lnkErrorsyts5.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lnkErrorsyts5.Properties.Appearance.Options.UseBackColor = True
        Me.lnkErrorsyts5.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lnkErrorsyts5.Size = New System.Drawing.Size(293, 18)
        Me.lnkErrorsyts5.TabIndex = 71
        Me.lnkErrorsyts5.Visible = False
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(5, 28)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(450, 21)
        Me.Label43.TabIndex = 70
        Me.Label43.Text = "Toplu olarak içeriye alma işlemi için veriyi belirli formatta hazırlamanız gerekm" & _
    "ektedir."
        '
        'txtFilePath1Yts5
        '
        Me.txtFilePath1Yts5.Location = New System.Drawing.Point(183, 92)
        Me.txtFilePath1Yts5.Name = "txtFilePath1Yts5"
        Me.txtFilePath1Yts5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilePath1Yts5.Size = New System.Drawing.Size(296, 20)
        Me.txtFilePath1Yts5.TabIndex = 68
        '
        'btnOkYts5
        '
        Me.btnOkYts5.Location = New System.Drawing.Point(404, 188)
        Me.btnOkYts5.Name = "btnOkYts5"
        Me.btnOkYts5.Size = New System.Drawing.Size(75, 23)
        Me.btnOkYts5.TabIndex = 1
        Me.btnOkYts5.Text = "İçeri Al"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(10, 121)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(167, 13)
        Me.Label44.TabIndex = 149
        Me.Label44.Text = "İletişim Rapor(1215) Dosya Yolu :"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(101, 147)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(76, 13)
        Me.Label45.TabIndex = 74
        Me.Label45.Text = "Hedef Kurum :"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(11, 95)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(172, 13)
        Me.Label46.TabIndex = 52
        Me.Label46.Text = "Derdest Rapor(2010) Dosya Yolu :"
        '
        'XtraTabPage11
        '
        Me.XtraTabPage11.Controls.Add(Me.GroupControl12)
        Me.XtraTabPage11.Name = "XtraTabPage11"
        Me.XtraTabPage11.Size = New System.Drawing.Size(989, 362)
        Me.XtraTabPage11.Text = "Vodafone"
        '
        'GroupControl12
        '
        Me.GroupControl12.Controls.Add(Me.txtFilePath2Yts7)
        Me.GroupControl12.Controls.Add(Me.lblRecordsYtsInfo7)
        Me.GroupControl12.Controls.Add(Me.ddlGroupYts7)
        Me.GroupControl12.Controls.Add(Me.Label53)
        Me.GroupControl12.Controls.Add(Me.lblRecordsYts7)
        Me.GroupControl12.Controls.Add(Me.lnkErrorsyts7)
        Me.GroupControl12.Controls.Add(Me.Label59)
        Me.GroupControl12.Controls.Add(Me.txtFilePath1Yts7)
        Me.GroupControl12.Controls.Add(Me.btnOkYts7)
        Me.GroupControl12.Controls.Add(Me.Label60)
        Me.GroupControl12.Controls.Add(Me.Label61)
        Me.GroupControl12.Controls.Add(Me.Label62)
        Me.GroupControl12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl12.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl12.Name = "GroupControl12"
        Me.GroupControl12.Size = New System.Drawing.Size(989, 362)
        Me.GroupControl12.TabIndex = 88
        Me.GroupControl12.Text = "YTS Dosya Bilgileri(Vodafone)"
        '
        'txtFilePath2Yts7
        '
        Me.txtFilePath2Yts7.Location = New System.Drawing.Point(183, 118)
        Me.txtFilePath2Yts7.Name = "txtFilePath2Yts7"
        Me.txtFilePath2Yts7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilePath2Yts7.Size = New System.Drawing.Size(296, 20)
        Me.txtFilePath2Yts7.TabIndex = 150
        '
        'lblRecordsYtsInfo7
        '
        Me.lblRecordsYtsInfo7.Location = New System.Drawing.Point(162, 272)
        Me.lblRecordsYtsInfo7.Name = "lblRecordsYtsInfo7"
        Me.lblRecordsYtsInfo7.Size = New System.Drawing.Size(293, 49)
        Me.lblRecordsYtsInfo7.TabIndex = 148
        '
        'ddlGroupYts7
        '
        Me.ddlGroupYts7.Location = New System.Drawing.Point(183, 144)
        Me.ddlGroupYts7.Name = "ddlGroupYts7"
        Me.ddlGroupYts7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ddlGroupYts7.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ddlGroupYts7.Size = New System.Drawing.Size(158, 20)
        Me.ddlGroupYts7.TabIndex = 96
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(17, 49)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(450, 29)
        Me.Label53.TabIndex = 73
        Me.Label53.Text = "Excel formatı için Yts'den 51 ve 39 nolu raporları excele alınız." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
    "Benzersiz kayıtlar için rapordaki ""Servis Dosya ID"" alanı kullanılacak."
        '
        'lblRecordsYts7
        '
        Me.lblRecordsYts7.Location = New System.Drawing.Point(162, 243)
        Me.lblRecordsYts7.Name = "lblRecordsYts7"
        Me.lblRecordsYts7.Size = New System.Drawing.Size(293, 27)
        Me.lblRecordsYts7.TabIndex = 72
        '
        'lnkErrorsyts7
        '
        Me.lnkErrorsyts7.EditValue = ""
        Me.lnkErrorsyts7.Location = New System.Drawing.Point(162, 332)
        Me.lnkErrorsyts7.Name = "lnkErrorsyts7"
        Me.lnkErrorsyts7.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lnkErrorsyts7.Properties.Appearance.Options.UseBackColor = True
        Me.lnkErrorsyts7.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lnkErrorsyts7.Size = New System.Drawing.Size(293, 18)
        Me.lnkErrorsyts7.TabIndex = 71
        Me.lnkErrorsyts7.Visible = False
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(5, 28)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(450, 21)
        Me.Label59.TabIndex = 70
        Me.Label59.Text = "Toplu olarak içeriye alma işlemi için veriyi belirli formatta hazırlamanız gerekm" & _
    "ektedir."
        '
        'txtFilePath1Yts7
        '
        Me.txtFilePath1Yts7.Location = New System.Drawing.Point(183, 92)
        Me.txtFilePath1Yts7.Name = "txtFilePath1Yts7"
        Me.txtFilePath1Yts7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilePath1Yts7.Size = New System.Drawing.Size(296, 20)
        Me.txtFilePath1Yts7.TabIndex = 68
        '
        'btnOkYts7
        '
        Me.btnOkYts7.Location = New System.Drawing.Point(404, 188)
        Me.btnOkYts7.Name = "btnOkYts7"
        Me.btnOkYts7.Size = New System.Drawing.Size(75, 23)
        Me.btnOkYts7.TabIndex = 1
        Me.btnOkYts7.Text = "İçeri Al"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(22, 121)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(155, 13)
        Me.Label60.TabIndex = 149
        Me.Label60.Text = "İletişim Rapor(39) Dosya Yolu :"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(101, 147)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(76, 13)
        Me.Label61.TabIndex = 74
        Me.Label61.Text = "Hedef Kurum :"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(17, 95)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(160, 13)
        Me.Label62.TabIndex = 52
        Me.Label62.Text = "Derdest Rapor(51) Dosya Yolu :"
        '
        'XtraTabPage12
        '
        Me.XtraTabPage12.Controls.Add(Me.GroupControl13)
        Me.XtraTabPage12.Name = "XtraTabPage12"
        Me.XtraTabPage12.Size = New System.Drawing.Size(989, 362)
        Me.XtraTabPage12.Text = "Vakıfbank"
        '
        'GroupControl13
        '
        Me.GroupControl13.Controls.Add(Me.txtFilePath2Yts8)
        Me.GroupControl13.Controls.Add(Me.lblRecordsYtsInfo8)
        Me.GroupControl13.Controls.Add(Me.ddlGroupYts8)
        Me.GroupControl13.Controls.Add(Me.Label58)
        Me.GroupControl13.Controls.Add(Me.lblRecordsYts8)
        Me.GroupControl13.Controls.Add(Me.lnkErrorsyts8)
        Me.GroupControl13.Controls.Add(Me.Label64)
        Me.GroupControl13.Controls.Add(Me.txtFilePath1Yts8)
        Me.GroupControl13.Controls.Add(Me.btnOkYts8)
        Me.GroupControl13.Controls.Add(Me.Label65)
        Me.GroupControl13.Controls.Add(Me.Label66)
        Me.GroupControl13.Controls.Add(Me.Label67)
        Me.GroupControl13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl13.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl13.Name = "GroupControl13"
        Me.GroupControl13.Size = New System.Drawing.Size(989, 362)
        Me.GroupControl13.TabIndex = 89
        Me.GroupControl13.Text = "YTS Dosya Bilgileri(Vakıfbank)"
        '
        'txtFilePath2Yts8
        '
        Me.txtFilePath2Yts8.Location = New System.Drawing.Point(183, 118)
        Me.txtFilePath2Yts8.Name = "txtFilePath2Yts8"
        Me.txtFilePath2Yts8.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilePath2Yts8.Size = New System.Drawing.Size(296, 20)
        Me.txtFilePath2Yts8.TabIndex = 150
        '
        'lblRecordsYtsInfo8
        '
        Me.lblRecordsYtsInfo8.Location = New System.Drawing.Point(162, 272)
        Me.lblRecordsYtsInfo8.Name = "lblRecordsYtsInfo8"
        Me.lblRecordsYtsInfo8.Size = New System.Drawing.Size(293, 49)
        Me.lblRecordsYtsInfo8.TabIndex = 148
        '
        'ddlGroupYts8
        '
        Me.ddlGroupYts8.Location = New System.Drawing.Point(183, 144)
        Me.ddlGroupYts8.Name = "ddlGroupYts8"
        Me.ddlGroupYts8.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ddlGroupYts8.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ddlGroupYts8.Size = New System.Drawing.Size(158, 20)
        Me.ddlGroupYts8.TabIndex = 96
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(17, 49)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(450, 29)
        Me.Label58.TabIndex = 73
        Me.Label58.Text = "Excel formatı için Yts'den 3229 ve 3359 nolu raporları excele alınız." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
    "Benzersiz kayıtlar için rapordaki ""Servis Dosya ID"" alanı kullanılacak."
        '
        'lblRecordsYts8
        '
        Me.lblRecordsYts8.Location = New System.Drawing.Point(162, 243)
        Me.lblRecordsYts8.Name = "lblRecordsYts8"
        Me.lblRecordsYts8.Size = New System.Drawing.Size(293, 27)
        Me.lblRecordsYts8.TabIndex = 72
        '
        'lnkErrorsyts8
        '
        Me.lnkErrorsyts8.EditValue = ""
        Me.lnkErrorsyts8.Location = New System.Drawing.Point(162, 332)
        Me.lnkErrorsyts8.Name = "lnkErrorsyts8"
        Me.lnkErrorsyts8.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lnkErrorsyts8.Properties.Appearance.Options.UseBackColor = True
        Me.lnkErrorsyts8.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lnkErrorsyts8.Size = New System.Drawing.Size(293, 18)
        Me.lnkErrorsyts8.TabIndex = 71
        Me.lnkErrorsyts8.Visible = False
        '
        'Label64
        '
        Me.Label64.Location = New System.Drawing.Point(5, 28)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(450, 21)
        Me.Label64.TabIndex = 70
        Me.Label64.Text = "Toplu olarak içeriye alma işlemi için veriyi belirli formatta hazırlamanız gerekm" & _
    "ektedir."
        '
        'txtFilePath1Yts8
        '
        Me.txtFilePath1Yts8.Location = New System.Drawing.Point(183, 92)
        Me.txtFilePath1Yts8.Name = "txtFilePath1Yts8"
        Me.txtFilePath1Yts8.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilePath1Yts8.Size = New System.Drawing.Size(296, 20)
        Me.txtFilePath1Yts8.TabIndex = 68
        '
        'btnOkYts8
        '
        Me.btnOkYts8.Location = New System.Drawing.Point(404, 188)
        Me.btnOkYts8.Name = "btnOkYts8"
        Me.btnOkYts8.Size = New System.Drawing.Size(75, 23)
        Me.btnOkYts8.TabIndex = 1
        Me.btnOkYts8.Text = "İçeri Al"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(11, 121)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(167, 13)
        Me.Label65.TabIndex = 149
        Me.Label65.Text = "İletişim Rapor(3359) Dosya Yolu :"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(101, 147)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(76, 13)
        Me.Label66.TabIndex = 74
        Me.Label66.Text = "Hedef Kurum :"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(6, 95)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(172, 13)
        Me.Label67.TabIndex = 52
        Me.Label67.Text = "Derdest Rapor(3229) Dosya Yolu :"
        '
        'XtraTabPage10
        '
        Me.XtraTabPage10.Controls.Add(Me.GroupControl11)
        Me.XtraTabPage10.Name = "XtraTabPage10"
        Me.XtraTabPage10.Size = New System.Drawing.Size(989, 362)
        Me.XtraTabPage10.Text = "Hayat Varlık"
        '
        'GroupControl11
        '
        Me.GroupControl11.Controls.Add(Me.txtFilePath2Turkaset)
        Me.GroupControl11.Controls.Add(Me.lblRecordsTurkasetInfo)
        Me.GroupControl11.Controls.Add(Me.ddlGroupTurkaset)
        Me.GroupControl11.Controls.Add(Me.Label52)
        Me.GroupControl11.Controls.Add(Me.lblRecordsTurkaset)
        Me.GroupControl11.Controls.Add(Me.lnkErrorsTurkaset)
        Me.GroupControl11.Controls.Add(Me.Label54)
        Me.GroupControl11.Controls.Add(Me.txtFilePath1Turkaset)
        Me.GroupControl11.Controls.Add(Me.btnOkTurkaset)
        Me.GroupControl11.Controls.Add(Me.Label55)
        Me.GroupControl11.Controls.Add(Me.Label56)
        Me.GroupControl11.Controls.Add(Me.Label57)
        Me.GroupControl11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl11.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl11.Name = "GroupControl11"
        Me.GroupControl11.Size = New System.Drawing.Size(989, 362)
        Me.GroupControl11.TabIndex = 85
        Me.GroupControl11.Text = "Hayat Varlık Dosya Bilgileri"
        '
        'txtFilePath2Turkaset
        '
        Me.txtFilePath2Turkaset.Location = New System.Drawing.Point(183, 118)
        Me.txtFilePath2Turkaset.Name = "txtFilePath2Turkaset"
        Me.txtFilePath2Turkaset.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilePath2Turkaset.Size = New System.Drawing.Size(296, 20)
        Me.txtFilePath2Turkaset.TabIndex = 150
        '
        'lblRecordsTurkasetInfo
        '
        Me.lblRecordsTurkasetInfo.Location = New System.Drawing.Point(162, 272)
        Me.lblRecordsTurkasetInfo.Name = "lblRecordsTurkasetInfo"
        Me.lblRecordsTurkasetInfo.Size = New System.Drawing.Size(293, 49)
        Me.lblRecordsTurkasetInfo.TabIndex = 148
        Me.lblRecordsTurkasetInfo.Text = "."
        '
        'ddlGroupTurkaset
        '
        Me.ddlGroupTurkaset.Location = New System.Drawing.Point(183, 144)
        Me.ddlGroupTurkaset.Name = "ddlGroupTurkaset"
        Me.ddlGroupTurkaset.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ddlGroupTurkaset.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ddlGroupTurkaset.Size = New System.Drawing.Size(158, 20)
        Me.ddlGroupTurkaset.TabIndex = 96
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(17, 49)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(450, 29)
        Me.Label52.TabIndex = 73
        Me.Label52.Text = "Excel formatı için Hayat Varlık yazılımından 1125 ve 1185 nolu raporları excele " & _
    "alınız." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Benzersiz kayıtlar için rapordaki ""MusteriNo"" alanı kullanılacak."
        '
        'lblRecordsTurkaset
        '
        Me.lblRecordsTurkaset.Location = New System.Drawing.Point(162, 243)
        Me.lblRecordsTurkaset.Name = "lblRecordsTurkaset"
        Me.lblRecordsTurkaset.Size = New System.Drawing.Size(293, 27)
        Me.lblRecordsTurkaset.TabIndex = 72
        Me.lblRecordsTurkaset.Text = "."
        '
        'lnkErrorsTurkaset
        '
        Me.lnkErrorsTurkaset.EditValue = "."
        Me.lnkErrorsTurkaset.Location = New System.Drawing.Point(162, 332)
        Me.lnkErrorsTurkaset.Name = "lnkErrorsTurkaset"
        Me.lnkErrorsTurkaset.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lnkErrorsTurkaset.Properties.Appearance.Options.UseBackColor = True
        Me.lnkErrorsTurkaset.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lnkErrorsTurkaset.Size = New System.Drawing.Size(293, 18)
        Me.lnkErrorsTurkaset.TabIndex = 71
        Me.lnkErrorsTurkaset.Visible = False
        '
        'Label54
        '
        Me.Label54.Location = New System.Drawing.Point(5, 28)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(450, 21)
        Me.Label54.TabIndex = 70
        Me.Label54.Text = "Toplu olarak içeriye alma işlemi için veriyi belirli formatta hazırlamanız gerekm" & _
    "ektedir."
        '
        'txtFilePath1Turkaset
        '
        Me.txtFilePath1Turkaset.Location = New System.Drawing.Point(183, 92)
        Me.txtFilePath1Turkaset.Name = "txtFilePath1Turkaset"
        Me.txtFilePath1Turkaset.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilePath1Turkaset.Size = New System.Drawing.Size(296, 20)
        Me.txtFilePath1Turkaset.TabIndex = 68
        '
        'btnOkTurkaset
        '
        Me.btnOkTurkaset.Location = New System.Drawing.Point(404, 188)
        Me.btnOkTurkaset.Name = "btnOkTurkaset"
        Me.btnOkTurkaset.Size = New System.Drawing.Size(75, 23)
        Me.btnOkTurkaset.TabIndex = 1
        Me.btnOkTurkaset.Text = "İçeri Al"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(2, 121)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(176, 13)
        Me.Label55.TabIndex = 149
        Me.Label55.Text = "Telefon Raporu(1185) Dosya Yolu :"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(101, 147)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(76, 13)
        Me.Label56.TabIndex = 74
        Me.Label56.Text = "Hedef Kurum :"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(20, 95)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(158, 13)
        Me.Label57.TabIndex = 52
        Me.Label57.Text = "Föy Raporu(1125) Dosya Yolu :"
        '
        'XtraTabPage13
        '
        Me.XtraTabPage13.Controls.Add(Me.GroupControl14)
        Me.XtraTabPage13.Name = "XtraTabPage13"
        Me.XtraTabPage13.Size = New System.Drawing.Size(989, 362)
        Me.XtraTabPage13.Text = "Odea Bank"
        '
        'GroupControl14
        '
        Me.GroupControl14.Controls.Add(Me.lblRecordsOdeaBank)
        Me.GroupControl14.Controls.Add(Me.txtFilePath2OdeaBank)
        Me.GroupControl14.Controls.Add(Me.lblRecordsOdeaBankInfo)
        Me.GroupControl14.Controls.Add(Me.ddlGroupOdeaBank)
        Me.GroupControl14.Controls.Add(Me.Label63)
        Me.GroupControl14.Controls.Add(Me.lnkErrorsOdeaBank)
        Me.GroupControl14.Controls.Add(Me.Label69)
        Me.GroupControl14.Controls.Add(Me.txtFilePath1OdeaBank)
        Me.GroupControl14.Controls.Add(Me.btnOkOdeaBank)
        Me.GroupControl14.Controls.Add(Me.Label70)
        Me.GroupControl14.Controls.Add(Me.Label71)
        Me.GroupControl14.Controls.Add(Me.Label72)
        Me.GroupControl14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl14.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl14.Name = "GroupControl14"
        Me.GroupControl14.Size = New System.Drawing.Size(989, 362)
        Me.GroupControl14.TabIndex = 88
        Me.GroupControl14.Text = "Dosya Bilgileri(Odea Bank)"
        '
        'lblRecordsOdeaBank
        '
        Me.lblRecordsOdeaBank.Location = New System.Drawing.Point(162, 243)
        Me.lblRecordsOdeaBank.Name = "lblRecordsOdeaBank"
        Me.lblRecordsOdeaBank.Size = New System.Drawing.Size(293, 27)
        Me.lblRecordsOdeaBank.TabIndex = 72
        Me.lblRecordsOdeaBank.Text = "."
        '
        'txtFilePath2OdeaBank
        '
        Me.txtFilePath2OdeaBank.Location = New System.Drawing.Point(183, 118)
        Me.txtFilePath2OdeaBank.Name = "txtFilePath2OdeaBank"
        Me.txtFilePath2OdeaBank.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilePath2OdeaBank.Size = New System.Drawing.Size(296, 20)
        Me.txtFilePath2OdeaBank.TabIndex = 150
        '
        'lblRecordsOdeaBankInfo
        '
        Me.lblRecordsOdeaBankInfo.Location = New System.Drawing.Point(162, 272)
        Me.lblRecordsOdeaBankInfo.Name = "lblRecordsOdeaBankInfo"
        Me.lblRecordsOdeaBankInfo.Size = New System.Drawing.Size(293, 49)
        Me.lblRecordsOdeaBankInfo.TabIndex = 148
        Me.lblRecordsOdeaBankInfo.Text = "."
        '
        'ddlGroupOdeaBank
        '
        Me.ddlGroupOdeaBank.Location = New System.Drawing.Point(183, 144)
        Me.ddlGroupOdeaBank.Name = "ddlGroupOdeaBank"
        Me.ddlGroupOdeaBank.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ddlGroupOdeaBank.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ddlGroupOdeaBank.Size = New System.Drawing.Size(158, 20)
        Me.ddlGroupOdeaBank.TabIndex = 96
        '
        'Label63
        '
        Me.Label63.Location = New System.Drawing.Point(17, 49)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(450, 29)
        Me.Label63.TabIndex = 73
        Me.Label63.Text = "Excel formatı için RİSK ve ADRES BİLGİLERİ Raporlarını excele alınız." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
    "Benzersiz kayıtlar için rapordaki ""ENTRY ID"" alanı kullanılacak."
        '
        'lnkErrorsOdeaBank
        '
        Me.lnkErrorsOdeaBank.EditValue = "."
        Me.lnkErrorsOdeaBank.Location = New System.Drawing.Point(162, 332)
        Me.lnkErrorsOdeaBank.Name = "lnkErrorsOdeaBank"
        Me.lnkErrorsOdeaBank.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lnkErrorsOdeaBank.Properties.Appearance.Options.UseBackColor = True
        Me.lnkErrorsOdeaBank.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lnkErrorsOdeaBank.Size = New System.Drawing.Size(293, 18)
        Me.lnkErrorsOdeaBank.TabIndex = 71
        Me.lnkErrorsOdeaBank.Visible = False
        '
        'Label69
        '
        Me.Label69.Location = New System.Drawing.Point(5, 28)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(450, 21)
        Me.Label69.TabIndex = 70
        Me.Label69.Text = "Toplu olarak içeriye alma işlemi için veriyi belirli formatta hazırlamanız gerekm" & _
    "ektedir."
        '
        'txtFilePath1OdeaBank
        '
        Me.txtFilePath1OdeaBank.Location = New System.Drawing.Point(183, 92)
        Me.txtFilePath1OdeaBank.Name = "txtFilePath1OdeaBank"
        Me.txtFilePath1OdeaBank.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilePath1OdeaBank.Size = New System.Drawing.Size(296, 20)
        Me.txtFilePath1OdeaBank.TabIndex = 68
        '
        'btnOkOdeaBank
        '
        Me.btnOkOdeaBank.Location = New System.Drawing.Point(404, 188)
        Me.btnOkOdeaBank.Name = "btnOkOdeaBank"
        Me.btnOkOdeaBank.Size = New System.Drawing.Size(75, 23)
        Me.btnOkOdeaBank.TabIndex = 1
        Me.btnOkOdeaBank.Text = "İçeri Al"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(6, 121)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(171, 13)
        Me.Label70.TabIndex = 149
        Me.Label70.Text = "Adres Bilgileri Raporu Dosya Yolu :"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(101, 147)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(76, 13)
        Me.Label71.TabIndex = 74
        Me.Label71.Text = "Hedef Kurum :"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(50, 95)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(127, 13)
        Me.Label72.TabIndex = 52
        Me.Label72.Text = "Risk Raporu Dosya Yolu :"
        '
        'tabPageTeb
        '
        Me.tabPageTeb.Controls.Add(Me.GroupControl16)
        Me.tabPageTeb.Name = "tabPageTeb"
        Me.tabPageTeb.Size = New System.Drawing.Size(989, 362)
        Me.tabPageTeb.Text = "Teb"
        '
        'GroupControl16
        '
        Me.GroupControl16.Controls.Add(Me.lblRecordsTebInfo)
        Me.GroupControl16.Controls.Add(Me.lblRecordsTeb)
        Me.GroupControl16.Controls.Add(Me.Label8)
        Me.GroupControl16.Controls.Add(Me.txtFilePathTebIletisim)
        Me.GroupControl16.Controls.Add(Me.lnkErrorsTeb)
        Me.GroupControl16.Controls.Add(Me.ddlGroupTeb)
        Me.GroupControl16.Controls.Add(Me.Label68)
        Me.GroupControl16.Controls.Add(Me.Label73)
        Me.GroupControl16.Controls.Add(Me.HyperLinkEdit1)
        Me.GroupControl16.Controls.Add(Me.Label80)
        Me.GroupControl16.Controls.Add(Me.txtFilePathTebDerdest)
        Me.GroupControl16.Controls.Add(Me.btnOkTeb)
        Me.GroupControl16.Controls.Add(Me.Label81)
        Me.GroupControl16.Controls.Add(Me.Label82)
        Me.GroupControl16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl16.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl16.Name = "GroupControl16"
        Me.GroupControl16.Size = New System.Drawing.Size(989, 362)
        Me.GroupControl16.TabIndex = 86
        Me.GroupControl16.Text = "Teb Dosya Bilgileri"
        '
        'lblRecordsTebInfo
        '
        Me.lblRecordsTebInfo.Location = New System.Drawing.Point(180, 271)
        Me.lblRecordsTebInfo.Name = "lblRecordsTebInfo"
        Me.lblRecordsTebInfo.Size = New System.Drawing.Size(293, 49)
        Me.lblRecordsTebInfo.TabIndex = 153
        Me.lblRecordsTebInfo.Text = "."
        '
        'lblRecordsTeb
        '
        Me.lblRecordsTeb.Location = New System.Drawing.Point(180, 242)
        Me.lblRecordsTeb.Name = "lblRecordsTeb"
        Me.lblRecordsTeb.Size = New System.Drawing.Size(293, 27)
        Me.lblRecordsTeb.TabIndex = 152
        Me.lblRecordsTeb.Text = "."
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(36, 121)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(141, 13)
        Me.Label8.TabIndex = 151
        Me.Label8.Text = "İletişim Raporu Dosya Yolu :"
        '
        'txtFilePathTebIletisim
        '
        Me.txtFilePathTebIletisim.Location = New System.Drawing.Point(183, 118)
        Me.txtFilePathTebIletisim.Name = "txtFilePathTebIletisim"
        Me.txtFilePathTebIletisim.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilePathTebIletisim.Size = New System.Drawing.Size(296, 20)
        Me.txtFilePathTebIletisim.TabIndex = 150
        '
        'lnkErrorsTeb
        '
        Me.lnkErrorsTeb.Location = New System.Drawing.Point(183, 329)
        Me.lnkErrorsTeb.Name = "lnkErrorsTeb"
        Me.lnkErrorsTeb.Size = New System.Drawing.Size(272, 20)
        Me.lnkErrorsTeb.TabIndex = 148
        Me.lnkErrorsTeb.Text = "."
        '
        'ddlGroupTeb
        '
        Me.ddlGroupTeb.Location = New System.Drawing.Point(183, 144)
        Me.ddlGroupTeb.Name = "ddlGroupTeb"
        Me.ddlGroupTeb.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ddlGroupTeb.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ddlGroupTeb.Size = New System.Drawing.Size(158, 20)
        Me.ddlGroupTeb.TabIndex = 96
        '
        'Label68
        '
        Me.Label68.Location = New System.Drawing.Point(17, 49)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(450, 40)
        Me.Label68.TabIndex = 73
        Me.Label68.Text = "Excel formatı için ""26-İletişim"", ""234-Derdest"" raporlarını Excel'e alınız." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
    "Benzersiz kayıtlar için rapordaki ""Servis Dosya ID"" alanı kullanılacak."
        '
        'Label73
        '
        Me.Label73.Location = New System.Drawing.Point(162, 271)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(293, 27)
        Me.Label73.TabIndex = 72
        '
        'HyperLinkEdit1
        '
        Me.HyperLinkEdit1.EditValue = ""
        Me.HyperLinkEdit1.Location = New System.Drawing.Point(162, 360)
        Me.HyperLinkEdit1.Name = "HyperLinkEdit1"
        Me.HyperLinkEdit1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.HyperLinkEdit1.Properties.Appearance.Options.UseBackColor = True
        Me.HyperLinkEdit1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.HyperLinkEdit1.Size = New System.Drawing.Size(293, 18)
        Me.HyperLinkEdit1.TabIndex = 71
        Me.HyperLinkEdit1.Visible = False
        '
        'Label80
        '
        Me.Label80.Location = New System.Drawing.Point(5, 28)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(450, 21)
        Me.Label80.TabIndex = 70
        Me.Label80.Text = "Toplu olarak içeriye alma işlemi için veriyi belirli formatta hazırlamanız gerekm" & _
    "ektedir."
        '
        'txtFilePathTebDerdest
        '
        Me.txtFilePathTebDerdest.Location = New System.Drawing.Point(183, 92)
        Me.txtFilePathTebDerdest.Name = "txtFilePathTebDerdest"
        Me.txtFilePathTebDerdest.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilePathTebDerdest.Size = New System.Drawing.Size(296, 20)
        Me.txtFilePathTebDerdest.TabIndex = 68
        '
        'btnOkTeb
        '
        Me.btnOkTeb.Location = New System.Drawing.Point(404, 188)
        Me.btnOkTeb.Name = "btnOkTeb"
        Me.btnOkTeb.Size = New System.Drawing.Size(75, 23)
        Me.btnOkTeb.TabIndex = 1
        Me.btnOkTeb.Text = "İçeri Al"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(101, 147)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(76, 13)
        Me.Label81.TabIndex = 74
        Me.Label81.Text = "Hedef Kurum :"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(31, 95)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(146, 13)
        Me.Label82.TabIndex = 52
        Me.Label82.Text = "Derdest Raporu Dosya Yolu :"
        '
        'tabPageTurkcell
        '
        Me.tabPageTurkcell.Controls.Add(Me.GroupControl10)
        Me.tabPageTurkcell.Name = "tabPageTurkcell"
        Me.tabPageTurkcell.Size = New System.Drawing.Size(989, 362)
        Me.tabPageTurkcell.Text = "TFŞ"
        '
        'GroupControl10
        '
        Me.GroupControl10.Controls.Add(Me.txtFilePath2Tfs)
        Me.GroupControl10.Controls.Add(Me.lblRecordsYtsInfo6)
        Me.GroupControl10.Controls.Add(Me.ddlGroupYts6)
        Me.GroupControl10.Controls.Add(Me.Label42)
        Me.GroupControl10.Controls.Add(Me.lblRecordsYts6)
        Me.GroupControl10.Controls.Add(Me.lnkErrorsyts6)
        Me.GroupControl10.Controls.Add(Me.Label48)
        Me.GroupControl10.Controls.Add(Me.txtFilePath1Tfs)
        Me.GroupControl10.Controls.Add(Me.btnOkYts6)
        Me.GroupControl10.Controls.Add(Me.Label49)
        Me.GroupControl10.Controls.Add(Me.Label50)
        Me.GroupControl10.Controls.Add(Me.Label51)
        Me.GroupControl10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl10.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl10.Name = "GroupControl10"
        Me.GroupControl10.Size = New System.Drawing.Size(989, 362)
        Me.GroupControl10.TabIndex = 88
        Me.GroupControl10.Text = "Turkcell Finansman Şirketi"
        '
        'txtFilePath2Tfs
        '
        Me.txtFilePath2Tfs.Location = New System.Drawing.Point(183, 118)
        Me.txtFilePath2Tfs.Name = "txtFilePath2Tfs"
        Me.txtFilePath2Tfs.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilePath2Tfs.Size = New System.Drawing.Size(296, 20)
        Me.txtFilePath2Tfs.TabIndex = 150
        '
        'lblRecordsYtsInfo6
        '
        Me.lblRecordsYtsInfo6.Location = New System.Drawing.Point(162, 300)
        Me.lblRecordsYtsInfo6.Name = "lblRecordsYtsInfo6"
        Me.lblRecordsYtsInfo6.Size = New System.Drawing.Size(293, 49)
        Me.lblRecordsYtsInfo6.TabIndex = 148
        '
        'ddlGroupYts6
        '
        Me.ddlGroupYts6.Location = New System.Drawing.Point(183, 144)
        Me.ddlGroupYts6.Name = "ddlGroupYts6"
        Me.ddlGroupYts6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ddlGroupYts6.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ddlGroupYts6.Size = New System.Drawing.Size(158, 20)
        Me.ddlGroupYts6.TabIndex = 96
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(17, 49)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(450, 29)
        Me.Label42.TabIndex = 73
        Me.Label42.Text = "Raporları excele alınız." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Benzersiz kayıtlar için raporda" & _
    "ki ""DOSYA NO"" alanı kullanılacak."
        '
        'lblRecordsYts6
        '
        Me.lblRecordsYts6.Location = New System.Drawing.Point(162, 271)
        Me.lblRecordsYts6.Name = "lblRecordsYts6"
        Me.lblRecordsYts6.Size = New System.Drawing.Size(293, 27)
        Me.lblRecordsYts6.TabIndex = 72
        '
        'lnkErrorsyts6
        '
        Me.lnkErrorsyts6.EditValue = ""
        Me.lnkErrorsyts6.Location = New System.Drawing.Point(162, 360)
        Me.lnkErrorsyts6.Name = "lnkErrorsyts6"
        Me.lnkErrorsyts6.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lnkErrorsyts6.Properties.Appearance.Options.UseBackColor = True
        Me.lnkErrorsyts6.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lnkErrorsyts6.Size = New System.Drawing.Size(293, 18)
        Me.lnkErrorsyts6.TabIndex = 71
        Me.lnkErrorsyts6.Visible = False
        '
        'Label48
        '
        Me.Label48.Location = New System.Drawing.Point(5, 28)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(450, 21)
        Me.Label48.TabIndex = 70
        Me.Label48.Text = "Toplu olarak içeriye alma işlemi için veriyi belirli formatta hazırlamanız gerekm" & _
    "ektedir."
        '
        'txtFilePath1Tfs
        '
        Me.txtFilePath1Tfs.Location = New System.Drawing.Point(183, 92)
        Me.txtFilePath1Tfs.Name = "txtFilePath1Tfs"
        Me.txtFilePath1Tfs.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilePath1Tfs.Size = New System.Drawing.Size(296, 20)
        Me.txtFilePath1Tfs.TabIndex = 68
        '
        'btnOkYts6
        '
        Me.btnOkYts6.Location = New System.Drawing.Point(404, 188)
        Me.btnOkYts6.Name = "btnOkYts6"
        Me.btnOkYts6.Size = New System.Drawing.Size(75, 23)
        Me.btnOkYts6.TabIndex = 1
        Me.btnOkYts6.Text = "İçeri Al"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(36, 121)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(141, 13)
        Me.Label49.TabIndex = 149
        Me.Label49.Text = "İletişim Raporu Dosya Yolu :"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(101, 147)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(76, 13)
        Me.Label50.TabIndex = 74
        Me.Label50.Text = "Hedef Kurum :"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(31, 95)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(146, 13)
        Me.Label51.TabIndex = 52
        Me.Label51.Text = "Derdest Raporu Dosya Yolu :"
        '
        'tabPageIHope
        '
        Me.tabPageIHope.Controls.Add(Me.GroupControl15)
        Me.tabPageIHope.Name = "tabPageIHope"
        Me.tabPageIHope.Size = New System.Drawing.Size(989, 362)
        Me.tabPageIHope.Text = "IHOPE"
        '
        'GroupControl15
        '
        Me.GroupControl15.Controls.Add(Me.txtFilePath3Ihope)
        Me.GroupControl15.Controls.Add(Me.Label79)
        Me.GroupControl15.Controls.Add(Me.lblRecordsIhope)
        Me.GroupControl15.Controls.Add(Me.txtFilePath2Ihope)
        Me.GroupControl15.Controls.Add(Me.lblRecordsIhopeInfo)
        Me.GroupControl15.Controls.Add(Me.ddlGroupIhope)
        Me.GroupControl15.Controls.Add(Me.Label74)
        Me.GroupControl15.Controls.Add(Me.lnkErrorsIhope)
        Me.GroupControl15.Controls.Add(Me.Label75)
        Me.GroupControl15.Controls.Add(Me.txtFilePath1Ihope)
        Me.GroupControl15.Controls.Add(Me.btnOkIhope)
        Me.GroupControl15.Controls.Add(Me.Label76)
        Me.GroupControl15.Controls.Add(Me.Label77)
        Me.GroupControl15.Controls.Add(Me.Label78)
        Me.GroupControl15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl15.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl15.Name = "GroupControl15"
        Me.GroupControl15.Size = New System.Drawing.Size(989, 362)
        Me.GroupControl15.TabIndex = 89
        Me.GroupControl15.Text = "Dosya Bilgileri(IHOPE)"
        '
        'txtFilePath3Ihope
        '
        Me.txtFilePath3Ihope.Location = New System.Drawing.Point(228, 144)
        Me.txtFilePath3Ihope.Name = "txtFilePath3Ihope"
        Me.txtFilePath3Ihope.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilePath3Ihope.Size = New System.Drawing.Size(296, 20)
        Me.txtFilePath3Ihope.TabIndex = 152
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(14, 147)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(211, 13)
        Me.Label79.TabIndex = 151
        Me.Label79.Text = "Kimlik Bilgileri Raporu(L23015) Dosya Yolu :"
        '
        'lblRecordsIhope
        '
        Me.lblRecordsIhope.Location = New System.Drawing.Point(162, 243)
        Me.lblRecordsIhope.Name = "lblRecordsIhope"
        Me.lblRecordsIhope.Size = New System.Drawing.Size(293, 27)
        Me.lblRecordsIhope.TabIndex = 72
        Me.lblRecordsIhope.Text = "."
        '
        'txtFilePath2Ihope
        '
        Me.txtFilePath2Ihope.Location = New System.Drawing.Point(228, 118)
        Me.txtFilePath2Ihope.Name = "txtFilePath2Ihope"
        Me.txtFilePath2Ihope.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilePath2Ihope.Size = New System.Drawing.Size(296, 20)
        Me.txtFilePath2Ihope.TabIndex = 150
        '
        'lblRecordsIhopeInfo
        '
        Me.lblRecordsIhopeInfo.Location = New System.Drawing.Point(162, 272)
        Me.lblRecordsIhopeInfo.Name = "lblRecordsIhopeInfo"
        Me.lblRecordsIhopeInfo.Size = New System.Drawing.Size(293, 49)
        Me.lblRecordsIhopeInfo.TabIndex = 148
        Me.lblRecordsIhopeInfo.Text = "."
        '
        'ddlGroupIhope
        '
        Me.ddlGroupIhope.Location = New System.Drawing.Point(228, 170)
        Me.ddlGroupIhope.Name = "ddlGroupIhope"
        Me.ddlGroupIhope.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ddlGroupIhope.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ddlGroupIhope.Size = New System.Drawing.Size(158, 20)
        Me.ddlGroupIhope.TabIndex = 96
        '
        'Label74
        '
        Me.Label74.Location = New System.Drawing.Point(17, 49)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(450, 29)
        Me.Label74.TabIndex = 73
        Me.Label74.Text = "Excel formatı için L23011,L23012 ve L23015 Raporlarını excele alınız." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Be" & _
    "nzersiz kayıtlar için rapordaki ""Dosya No"" alanı kullanılacak."
        '
        'lnkErrorsIhope
        '
        Me.lnkErrorsIhope.EditValue = "."
        Me.lnkErrorsIhope.Location = New System.Drawing.Point(162, 332)
        Me.lnkErrorsIhope.Name = "lnkErrorsIhope"
        Me.lnkErrorsIhope.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lnkErrorsIhope.Properties.Appearance.Options.UseBackColor = True
        Me.lnkErrorsIhope.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lnkErrorsIhope.Size = New System.Drawing.Size(293, 18)
        Me.lnkErrorsIhope.TabIndex = 71
        Me.lnkErrorsIhope.Visible = False
        '
        'Label75
        '
        Me.Label75.Location = New System.Drawing.Point(5, 28)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(450, 21)
        Me.Label75.TabIndex = 70
        Me.Label75.Text = "Toplu olarak içeriye alma işlemi için veriyi belirli formatta hazırlamanız gerekm" & _
    "ektedir."
        '
        'txtFilePath1Ihope
        '
        Me.txtFilePath1Ihope.Location = New System.Drawing.Point(228, 92)
        Me.txtFilePath1Ihope.Name = "txtFilePath1Ihope"
        Me.txtFilePath1Ihope.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilePath1Ihope.Size = New System.Drawing.Size(296, 20)
        Me.txtFilePath1Ihope.TabIndex = 68
        '
        'btnOkIhope
        '
        Me.btnOkIhope.Location = New System.Drawing.Point(449, 199)
        Me.btnOkIhope.Name = "btnOkIhope"
        Me.btnOkIhope.Size = New System.Drawing.Size(75, 23)
        Me.btnOkIhope.TabIndex = 1
        Me.btnOkIhope.Text = "İçeri Al"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(6, 121)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(219, 13)
        Me.Label76.TabIndex = 149
        Me.Label76.Text = "İletişim Bilgileri Raporu(L23012) Dosya Yolu :"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(146, 173)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(76, 13)
        Me.Label77.TabIndex = 74
        Me.Label77.Text = "Hedef Kurum :"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(12, 95)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(213, 13)
        Me.Label78.TabIndex = 52
        Me.Label78.Text = "Dosya Listesi Raporu(L23011) Dosya Yolu :"
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.GroupControl17)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(989, 362)
        Me.XtraTabPage1.Text = "Turkcell"
        '
        'GroupControl17
        '
        Me.GroupControl17.Controls.Add(Me.txtFilePathTurkcell4)
        Me.GroupControl17.Controls.Add(Me.Label88)
        Me.GroupControl17.Controls.Add(Me.txtFilePathTurkcell3)
        Me.GroupControl17.Controls.Add(Me.Label87)
        Me.GroupControl17.Controls.Add(Me.txtFilePathTurkcell2)
        Me.GroupControl17.Controls.Add(Me.lblRecordsTurkcellInfo)
        Me.GroupControl17.Controls.Add(Me.ddlGroupTurkcell)
        Me.GroupControl17.Controls.Add(Me.Label27)
        Me.GroupControl17.Controls.Add(Me.lblRecordsTurkcell)
        Me.GroupControl17.Controls.Add(Me.lnkTurkcellErrors)
        Me.GroupControl17.Controls.Add(Me.Label83)
        Me.GroupControl17.Controls.Add(Me.txtFilePathTurkcell1)
        Me.GroupControl17.Controls.Add(Me.btnOkTurkcell)
        Me.GroupControl17.Controls.Add(Me.Label84)
        Me.GroupControl17.Controls.Add(Me.Label85)
        Me.GroupControl17.Controls.Add(Me.Label86)
        Me.GroupControl17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl17.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl17.Name = "GroupControl17"
        Me.GroupControl17.Size = New System.Drawing.Size(989, 362)
        Me.GroupControl17.TabIndex = 88
        Me.GroupControl17.Text = "Themis Dosya Bilgileri(Turkcell)"
        '
        'txtFilePathTurkcell4
        '
        Me.txtFilePathTurkcell4.Location = New System.Drawing.Point(183, 170)
        Me.txtFilePathTurkcell4.Name = "txtFilePathTurkcell4"
        Me.txtFilePathTurkcell4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilePathTurkcell4.Size = New System.Drawing.Size(296, 20)
        Me.txtFilePathTurkcell4.TabIndex = 154
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(74, 173)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(103, 13)
        Me.Label88.TabIndex = 153
        Me.Label88.Text = "Abone adres bilgileri"
        '
        'txtFilePathTurkcell3
        '
        Me.txtFilePathTurkcell3.Location = New System.Drawing.Point(183, 144)
        Me.txtFilePathTurkcell3.Name = "txtFilePathTurkcell3"
        Me.txtFilePathTurkcell3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilePathTurkcell3.Size = New System.Drawing.Size(296, 20)
        Me.txtFilePathTurkcell3.TabIndex = 152
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(77, 147)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(100, 13)
        Me.Label87.TabIndex = 151
        Me.Label87.Text = "Abone kimlik bilgileri"
        '
        'txtFilePathTurkcell2
        '
        Me.txtFilePathTurkcell2.Location = New System.Drawing.Point(183, 118)
        Me.txtFilePathTurkcell2.Name = "txtFilePathTurkcell2"
        Me.txtFilePathTurkcell2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilePathTurkcell2.Size = New System.Drawing.Size(296, 20)
        Me.txtFilePathTurkcell2.TabIndex = 150
        '
        'lblRecordsTurkcellInfo
        '
        Me.lblRecordsTurkcellInfo.Location = New System.Drawing.Point(101, 270)
        Me.lblRecordsTurkcellInfo.Name = "lblRecordsTurkcellInfo"
        Me.lblRecordsTurkcellInfo.Size = New System.Drawing.Size(293, 49)
        Me.lblRecordsTurkcellInfo.TabIndex = 148
        '
        'ddlGroupTurkcell
        '
        Me.ddlGroupTurkcell.Location = New System.Drawing.Point(183, 196)
        Me.ddlGroupTurkcell.Name = "ddlGroupTurkcell"
        Me.ddlGroupTurkcell.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ddlGroupTurkcell.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ddlGroupTurkcell.Size = New System.Drawing.Size(158, 20)
        Me.ddlGroupTurkcell.TabIndex = 96
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(17, 49)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(450, 29)
        Me.Label27.TabIndex = 73
        Me.Label27.Text = "Raporları excele alınız." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Benzersiz kayıtlar için raporda" & _
    "ki ""DOSYA NO"" alanı kullanılacak."
        '
        'lblRecordsTurkcell
        '
        Me.lblRecordsTurkcell.Location = New System.Drawing.Point(101, 241)
        Me.lblRecordsTurkcell.Name = "lblRecordsTurkcell"
        Me.lblRecordsTurkcell.Size = New System.Drawing.Size(293, 27)
        Me.lblRecordsTurkcell.TabIndex = 72
        '
        'lnkTurkcellErrors
        '
        Me.lnkTurkcellErrors.EditValue = ""
        Me.lnkTurkcellErrors.Location = New System.Drawing.Point(101, 330)
        Me.lnkTurkcellErrors.Name = "lnkTurkcellErrors"
        Me.lnkTurkcellErrors.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lnkTurkcellErrors.Properties.Appearance.Options.UseBackColor = True
        Me.lnkTurkcellErrors.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lnkTurkcellErrors.Size = New System.Drawing.Size(293, 18)
        Me.lnkTurkcellErrors.TabIndex = 71
        Me.lnkTurkcellErrors.Visible = False
        '
        'Label83
        '
        Me.Label83.Location = New System.Drawing.Point(5, 28)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(450, 21)
        Me.Label83.TabIndex = 70
        Me.Label83.Text = "Toplu olarak içeriye alma işlemi için veriyi belirli formatta hazırlamanız gerekm" & _
    "ektedir."
        '
        'txtFilePathTurkcell1
        '
        Me.txtFilePathTurkcell1.Location = New System.Drawing.Point(183, 92)
        Me.txtFilePathTurkcell1.Name = "txtFilePathTurkcell1"
        Me.txtFilePathTurkcell1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilePathTurkcell1.Size = New System.Drawing.Size(296, 20)
        Me.txtFilePathTurkcell1.TabIndex = 68
        '
        'btnOkTurkcell
        '
        Me.btnOkTurkcell.Location = New System.Drawing.Point(404, 245)
        Me.btnOkTurkcell.Name = "btnOkTurkcell"
        Me.btnOkTurkcell.Size = New System.Drawing.Size(75, 23)
        Me.btnOkTurkcell.TabIndex = 1
        Me.btnOkTurkcell.Text = "İçeri Al"
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(73, 121)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(104, 13)
        Me.Label84.TabIndex = 149
        Me.Label84.Text = "Abone irtibat bilgileri"
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(101, 199)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(76, 13)
        Me.Label85.TabIndex = 74
        Me.Label85.Text = "Hedef Kurum :"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(19, 95)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(158, 13)
        Me.Label86.TabIndex = 52
        Me.Label86.Text = "Transfer edilen dosyalar raporu"
        '
        'XtraTabPage_DalnoLor
        '
        Me.XtraTabPage_DalnoLor.Controls.Add(Me.GroupControl18)
        Me.XtraTabPage_DalnoLor.Name = "XtraTabPage_DalnoLor"
        Me.XtraTabPage_DalnoLor.Size = New System.Drawing.Size(989, 362)
        Me.XtraTabPage_DalnoLor.Text = "Deniz Bank"
        '
        'GroupControl18
        '
        Me.GroupControl18.Controls.Add(Me.ButtonEditAdresRaporDosyaYol)
        Me.GroupControl18.Controls.Add(Me.Label92)
        Me.GroupControl18.Controls.Add(Me.btnImportDalnoLor)
        Me.GroupControl18.Controls.Add(Me.Label24)
        Me.GroupControl18.Controls.Add(Me.txtFilePathIletisimDalnoLor)
        Me.GroupControl18.Controls.Add(Me.lblRecordsInfoDalnoLor)
        Me.GroupControl18.Controls.Add(Me.ddlGroupDalnoLor)
        Me.GroupControl18.Controls.Add(Me.Label47)
        Me.GroupControl18.Controls.Add(Me.lblRecordsDalnoLor)
        Me.GroupControl18.Controls.Add(Me.lnkErrorsDalnoLor)
        Me.GroupControl18.Controls.Add(Me.txtFilePathRiskDalnoLor)
        Me.GroupControl18.Controls.Add(Me.Label90)
        Me.GroupControl18.Controls.Add(Me.Label91)
        Me.GroupControl18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl18.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl18.Name = "GroupControl18"
        Me.GroupControl18.Size = New System.Drawing.Size(989, 362)
        Me.GroupControl18.TabIndex = 91
        Me.GroupControl18.Text = "Inter YTS Dosya Bilgileri (Deniz Bank)"
        '
        'ButtonEditAdresRaporDosyaYol
        '
        Me.ButtonEditAdresRaporDosyaYol.Location = New System.Drawing.Point(171, 152)
        Me.ButtonEditAdresRaporDosyaYol.Name = "ButtonEditAdresRaporDosyaYol"
        Me.ButtonEditAdresRaporDosyaYol.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEditAdresRaporDosyaYol.Size = New System.Drawing.Size(296, 20)
        Me.ButtonEditAdresRaporDosyaYol.TabIndex = 154
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(29, 155)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(136, 13)
        Me.Label92.TabIndex = 153
        Me.Label92.Text = "Adres Raporu Dosya Yolu :"
        '
        'btnImportDalnoLor
        '
        Me.btnImportDalnoLor.Location = New System.Drawing.Point(392, 205)
        Me.btnImportDalnoLor.Name = "btnImportDalnoLor"
        Me.btnImportDalnoLor.Size = New System.Drawing.Size(75, 23)
        Me.btnImportDalnoLor.TabIndex = 152
        Me.btnImportDalnoLor.Text = "İçeri Al"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(38, 103)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(127, 13)
        Me.Label24.TabIndex = 151
        Me.Label24.Text = "Risk Raporu Dosya Yolu :"
        '
        'txtFilePathIletisimDalnoLor
        '
        Me.txtFilePathIletisimDalnoLor.Location = New System.Drawing.Point(171, 126)
        Me.txtFilePathIletisimDalnoLor.Name = "txtFilePathIletisimDalnoLor"
        Me.txtFilePathIletisimDalnoLor.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilePathIletisimDalnoLor.Size = New System.Drawing.Size(296, 20)
        Me.txtFilePathIletisimDalnoLor.TabIndex = 150
        '
        'lblRecordsInfoDalnoLor
        '
        Me.lblRecordsInfoDalnoLor.Location = New System.Drawing.Point(162, 272)
        Me.lblRecordsInfoDalnoLor.Name = "lblRecordsInfoDalnoLor"
        Me.lblRecordsInfoDalnoLor.Size = New System.Drawing.Size(293, 49)
        Me.lblRecordsInfoDalnoLor.TabIndex = 148
        '
        'ddlGroupDalnoLor
        '
        Me.ddlGroupDalnoLor.Location = New System.Drawing.Point(171, 178)
        Me.ddlGroupDalnoLor.Name = "ddlGroupDalnoLor"
        Me.ddlGroupDalnoLor.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ddlGroupDalnoLor.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ddlGroupDalnoLor.Size = New System.Drawing.Size(158, 20)
        Me.ddlGroupDalnoLor.TabIndex = 96
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(17, 49)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(450, 48)
        Me.Label47.TabIndex = 73
        Me.Label47.Text = resources.GetString("Label47.Text")
        '
        'lblRecordsDalnoLor
        '
        Me.lblRecordsDalnoLor.Location = New System.Drawing.Point(162, 243)
        Me.lblRecordsDalnoLor.Name = "lblRecordsDalnoLor"
        Me.lblRecordsDalnoLor.Size = New System.Drawing.Size(293, 27)
        Me.lblRecordsDalnoLor.TabIndex = 72
        '
        'lnkErrorsDalnoLor
        '
        Me.lnkErrorsDalnoLor.EditValue = ""
        Me.lnkErrorsDalnoLor.Location = New System.Drawing.Point(162, 332)
        Me.lnkErrorsDalnoLor.Name = "lnkErrorsDalnoLor"
        Me.lnkErrorsDalnoLor.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lnkErrorsDalnoLor.Properties.Appearance.Options.UseBackColor = True
        Me.lnkErrorsDalnoLor.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lnkErrorsDalnoLor.Size = New System.Drawing.Size(293, 18)
        Me.lnkErrorsDalnoLor.TabIndex = 71
        Me.lnkErrorsDalnoLor.Visible = False
        '
        'txtFilePathRiskDalnoLor
        '
        Me.txtFilePathRiskDalnoLor.Location = New System.Drawing.Point(171, 100)
        Me.txtFilePathRiskDalnoLor.Name = "txtFilePathRiskDalnoLor"
        Me.txtFilePathRiskDalnoLor.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilePathRiskDalnoLor.Size = New System.Drawing.Size(296, 20)
        Me.txtFilePathRiskDalnoLor.TabIndex = 68
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(21, 129)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(144, 13)
        Me.Label90.TabIndex = 149
        Me.Label90.Text = "Telefon Raporu Dosya Yolu :"
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(89, 181)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(76, 13)
        Me.Label91.TabIndex = 74
        Me.Label91.Text = "Hedef Kurum :"
        '
        'OpenFileDialog2
        '
        Me.OpenFileDialog2.DefaultExt = "xlsx"
        Me.OpenFileDialog2.Filter = "Excel Dosyaları (*.xlsx)|*.xls;*.xlsx"
        '
        'OpenFileDialog3
        '
        Me.OpenFileDialog3.DefaultExt = "xlsx"
        Me.OpenFileDialog3.Filter = "Excel Dosyaları (*.xlsx)|*.xls;*.xlsx"
        '
        'OpenFileDialog4
        '
        Me.OpenFileDialog4.DefaultExt = "xlsx"
        Me.OpenFileDialog4.Filter = "Excel Dosyaları (*.xlsx)|*.xls;*.xlsx"
        '
        'txtFilePath1Yts6
        '
        Me.txtFilePath1Yts6.Location = New System.Drawing.Point(183, 92)
        Me.txtFilePath1Yts6.Name = "txtFilePath1Yts6"
        Me.txtFilePath1Yts6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilePath1Yts6.Size = New System.Drawing.Size(296, 20)
        Me.txtFilePath1Yts6.TabIndex = 68
        '
        'txtFilePath2Yts6
        '
        Me.txtFilePath2Yts6.Location = New System.Drawing.Point(183, 118)
        Me.txtFilePath2Yts6.Name = "txtFilePath2Yts6"
        Me.txtFilePath2Yts6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilePath2Yts6.Size = New System.Drawing.Size(296, 20)
        Me.txtFilePath2Yts6.TabIndex = 150
        '
        'ButtonEdit2
        '
        Me.ButtonEdit2.Location = New System.Drawing.Point(183, 92)
        Me.ButtonEdit2.Name = "ButtonEdit2"
        Me.ButtonEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit2.Size = New System.Drawing.Size(296, 20)
        Me.ButtonEdit2.TabIndex = 68
        '
        'ButtonEdit1
        '
        Me.ButtonEdit1.Location = New System.Drawing.Point(183, 118)
        Me.ButtonEdit1.Name = "ButtonEdit1"
        Me.ButtonEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ButtonEdit1.Size = New System.Drawing.Size(296, 20)
        Me.ButtonEdit1.TabIndex = 150
        '
        'ImportCustomer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1011, 489)
        Me.Controls.Add(Me.XtraTabPages1)
        Me.Controls.Add(Me.SimpleLabel8)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ImportCustomer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Toplu Föy Girişi"
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.lnkErrors.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFilePath.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabPages1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPages1.ResumeLayout(False)
        Me.tabPageAsistan.ResumeLayout(False)
        Me.tabPageGaranti.ResumeLayout(False)
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        Me.GroupControl5.PerformLayout()
        CType(Me.ddlGroupHts.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lnkErrorsHts.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFilePathHts.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPageHsbc.ResumeLayout(False)
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl6.ResumeLayout(False)
        Me.GroupControl6.PerformLayout()
        CType(Me.txtFilePathHsbcAdres.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ddlGroupHsbc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lnkErrorsAys.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFilePathHsbcRiskRaporu.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage2.ResumeLayout(False)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.ddlGroupYts.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lnkErrorsyts.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFilePathYts.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage3.ResumeLayout(False)
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.GroupControl4.PerformLayout()
        CType(Me.txtFilePath2Yts2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ddlGroupYts2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lnkErrorsyts2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFilePath1Yts2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage6.ResumeLayout(False)
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl7.ResumeLayout(False)
        Me.GroupControl7.PerformLayout()
        CType(Me.txtFilePath2Yts3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ddlGroupYts3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lnkErrorsyts3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFilePath1Yts3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage7.ResumeLayout(False)
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl8.ResumeLayout(False)
        Me.GroupControl8.PerformLayout()
        CType(Me.txtFilePath2Yts4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ddlGroupYts4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lnkErrorsyts4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFilePath1Yts4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage8.ResumeLayout(False)
        CType(Me.GroupControl9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl9.ResumeLayout(False)
        Me.GroupControl9.PerformLayout()
        CType(Me.txtFilePath2Yts5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ddlGroupYts5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lnkErrorsyts5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFilePath1Yts5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage11.ResumeLayout(False)
        CType(Me.GroupControl12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl12.ResumeLayout(False)
        Me.GroupControl12.PerformLayout()
        CType(Me.txtFilePath2Yts7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ddlGroupYts7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lnkErrorsyts7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFilePath1Yts7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage12.ResumeLayout(False)
        CType(Me.GroupControl13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl13.ResumeLayout(False)
        Me.GroupControl13.PerformLayout()
        CType(Me.txtFilePath2Yts8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ddlGroupYts8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lnkErrorsyts8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFilePath1Yts8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage10.ResumeLayout(False)
        CType(Me.GroupControl11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl11.ResumeLayout(False)
        Me.GroupControl11.PerformLayout()
        CType(Me.txtFilePath2Turkaset.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ddlGroupTurkaset.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lnkErrorsTurkaset.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFilePath1Turkaset.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage13.ResumeLayout(False)
        CType(Me.GroupControl14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl14.ResumeLayout(False)
        Me.GroupControl14.PerformLayout()
        CType(Me.txtFilePath2OdeaBank.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ddlGroupOdeaBank.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lnkErrorsOdeaBank.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFilePath1OdeaBank.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPageTeb.ResumeLayout(False)
        CType(Me.GroupControl16, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl16.ResumeLayout(False)
        Me.GroupControl16.PerformLayout()
        CType(Me.txtFilePathTebIletisim.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ddlGroupTeb.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HyperLinkEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFilePathTebDerdest.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPageTurkcell.ResumeLayout(False)
        CType(Me.GroupControl10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl10.ResumeLayout(False)
        Me.GroupControl10.PerformLayout()
        CType(Me.txtFilePath2Tfs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ddlGroupYts6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lnkErrorsyts6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFilePath1Tfs.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPageIHope.ResumeLayout(False)
        CType(Me.GroupControl15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl15.ResumeLayout(False)
        Me.GroupControl15.PerformLayout()
        CType(Me.txtFilePath3Ihope.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFilePath2Ihope.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ddlGroupIhope.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lnkErrorsIhope.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFilePath1Ihope.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage1.ResumeLayout(False)
        CType(Me.GroupControl17, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl17.ResumeLayout(False)
        Me.GroupControl17.PerformLayout()
        CType(Me.txtFilePathTurkcell4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFilePathTurkcell3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFilePathTurkcell2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ddlGroupTurkcell.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lnkTurkcellErrors.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFilePathTurkcell1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage_DalnoLor.ResumeLayout(False)
        CType(Me.GroupControl18, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl18.ResumeLayout(False)
        Me.GroupControl18.PerformLayout()
        CType(Me.ButtonEditAdresRaporDosyaYol.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFilePathIletisimDalnoLor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ddlGroupDalnoLor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lnkErrorsDalnoLor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFilePathRiskDalnoLor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFilePath1Yts6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFilePath2Yts6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
