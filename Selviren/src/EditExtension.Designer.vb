Partial Class EditExtension
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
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
        Me.ddlRecord = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtName = New DevExpress.XtraEditors.TextEdit()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.lblGsmByTcCount = New System.Windows.Forms.Label()
        Me.txtGsmByTcLimit = New DevExpress.XtraEditors.TextEdit()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.lblTcknSmsCount = New System.Windows.Forms.Label()
        Me.txtTcknSmsLimit = New DevExpress.XtraEditors.TextEdit()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.lblQueryCount = New System.Windows.Forms.Label()
        Me.lblSmsCount = New System.Windows.Forms.Label()
        Me.txtQueryLimit = New DevExpress.XtraEditors.TextEdit()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtSmsLimit = New DevExpress.XtraEditors.TextEdit()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.grpTel1 = New DevExpress.XtraEditors.GroupControl()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.txtGroup = New DevExpress.XtraEditors.TextEdit()
        Me.txtSecret = New DevExpress.XtraEditors.TextEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtFollowme = New DevExpress.XtraEditors.TextEdit()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.chkShowOnlist = New DevExpress.XtraEditors.CheckEdit()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.chkIsPhoneActive = New DevExpress.XtraEditors.CheckEdit()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txtExtension = New DevExpress.XtraEditors.TextEdit()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtPassword = New DevExpress.XtraEditors.TextEdit()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage()
        Me.grpTel2 = New DevExpress.XtraEditors.GroupControl()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtCrmApplicationPath = New DevExpress.XtraEditors.TextEdit()
        Me.grpTel3 = New DevExpress.XtraEditors.GroupControl()
        Me.chkCrmOutgoingStartEvent = New DevExpress.XtraEditors.CheckEdit()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.chkCrmOutgoingEndEvent = New DevExpress.XtraEditors.CheckEdit()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.chkCrmOutgoingCanceledEvent = New DevExpress.XtraEditors.CheckEdit()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.chkCrmOutgoingBusyEvent = New DevExpress.XtraEditors.CheckEdit()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.chkCrmOutgoingErrorEvent = New DevExpress.XtraEditors.CheckEdit()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.chkCrmOutgoingRingingEvent = New DevExpress.XtraEditors.CheckEdit()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.chkCrmIncomingStartEvent = New DevExpress.XtraEditors.CheckEdit()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.chkCrmIncomingEndEvent = New DevExpress.XtraEditors.CheckEdit()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.chkCrmIncomingCanceledEvent = New DevExpress.XtraEditors.CheckEdit()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.chkCrmIncomingBusyEvent = New DevExpress.XtraEditors.CheckEdit()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.chkCrmIncomingErrorEvent = New DevExpress.XtraEditors.CheckEdit()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.chkCrmIncomingRingingEvent = New DevExpress.XtraEditors.CheckEdit()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.GroupControl7 = New DevExpress.XtraEditors.GroupControl()
        Me.ddlFiles = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.chkAutoFilter = New DevExpress.XtraEditors.CheckEdit()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.chkCanSpy = New DevExpress.XtraEditors.CheckEdit()
        Me.lblCanSpy = New System.Windows.Forms.Label()
        Me.chkIsEditor = New DevExpress.XtraEditors.CheckEdit()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.chkPromiseAgent = New DevExpress.XtraEditors.CheckEdit()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.chkForceNotes = New DevExpress.XtraEditors.CheckEdit()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtFormVersion = New DevExpress.XtraEditors.TextEdit()
        Me.XtraTabPage3 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl10 = New DevExpress.XtraEditors.GroupControl()
        Me.chkTab77 = New DevExpress.XtraEditors.CheckEdit()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.chkTab11 = New DevExpress.XtraEditors.CheckEdit()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.chkTab10 = New DevExpress.XtraEditors.CheckEdit()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.chkTab9 = New DevExpress.XtraEditors.CheckEdit()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.chkTab8 = New DevExpress.XtraEditors.CheckEdit()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.chkTab7 = New DevExpress.XtraEditors.CheckEdit()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.chkTab6 = New DevExpress.XtraEditors.CheckEdit()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.chkTab5 = New DevExpress.XtraEditors.CheckEdit()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.chkTab4 = New DevExpress.XtraEditors.CheckEdit()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.chkTab3 = New DevExpress.XtraEditors.CheckEdit()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.chkTab2 = New DevExpress.XtraEditors.CheckEdit()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.chkTab1 = New DevExpress.XtraEditors.CheckEdit()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.chkTab0 = New DevExpress.XtraEditors.CheckEdit()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.GroupControl9 = New DevExpress.XtraEditors.GroupControl()
        Me.chkIsAdmin = New DevExpress.XtraEditors.CheckEdit()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.btnChangePass = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ddlRecord.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.txtGsmByTcLimit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTcknSmsLimit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQueryLimit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSmsLimit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpTel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTel1.SuspendLayout()
        CType(Me.txtGroup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSecret.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFollowme.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.chkShowOnlist.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsPhoneActive.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExtension.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.grpTel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTel2.SuspendLayout()
        CType(Me.txtCrmApplicationPath.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpTel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTel3.SuspendLayout()
        CType(Me.chkCrmOutgoingStartEvent.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCrmOutgoingEndEvent.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCrmOutgoingCanceledEvent.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCrmOutgoingBusyEvent.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCrmOutgoingErrorEvent.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCrmOutgoingRingingEvent.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCrmIncomingStartEvent.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCrmIncomingEndEvent.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCrmIncomingCanceledEvent.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCrmIncomingBusyEvent.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCrmIncomingErrorEvent.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCrmIncomingRingingEvent.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl7.SuspendLayout()
        CType(Me.ddlFiles.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAutoFilter.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCanSpy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsEditor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPromiseAgent.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkForceNotes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFormVersion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage3.SuspendLayout()
        CType(Me.GroupControl10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl10.SuspendLayout()
        CType(Me.chkTab77.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTab11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTab10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTab9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTab8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTab7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTab6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTab5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTab4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTab3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTab2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTab1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTab0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl9.SuspendLayout()
        CType(Me.chkIsAdmin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.Usuario32
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 30
        Me.PictureBox1.TabStop = False
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(200, 537)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 1
        Me.btnOk.Text = "Kaydet"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(281, 537)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "İptal"
        '
        'SimpleLabel8
        '
        Me.SimpleLabel8.Location = New System.Drawing.Point(51, 13)
        Me.SimpleLabel8.Name = "SimpleLabel8"
        Me.SimpleLabel8.Size = New System.Drawing.Size(293, 31)
        Me.SimpleLabel8.TabIndex = 40
        Me.SimpleLabel8.Text = "Dahili düzenleyebileceğiniz yardımcı ekrandır."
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
        Me.CheckEdit1.Size = New System.Drawing.Size(28, 19)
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
        Me.Label13.Text = "2- Ürün Kartına ait Birim tanımları kontrol edilir, Birimler açılmamış ise açılır." &
    " Açılmış ise güncel veriler kullanılarak güncellenir."
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(29, 190)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(543, 36)
        Me.Label17.TabIndex = 46
        Me.Label17.Text = "1- Stok Kodları Referans alınarak Yeni açılan ve Güncellenen her Ürün Kartını(Sto" &
    "k Kartını) kontrol eder. Kart açılmamış ise açılır. Açılmış ise güncel veriler k" &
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
        Me.Label21.Text = """Ürünleri Otomatik Entegre Et"" Seçeneği seçildiğinde, Sitenize Entegre edilmemiş " &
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
        'ddlRecord
        '
        Me.ddlRecord.Location = New System.Drawing.Point(136, 75)
        Me.ddlRecord.Name = "ddlRecord"
        Me.ddlRecord.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ddlRecord.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ddlRecord.Size = New System.Drawing.Size(151, 20)
        Me.ddlRecord.TabIndex = 68
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(70, 78)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 13)
        Me.Label2.TabIndex = 69
        Me.Label2.Text = "Ses Kaydı :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(67, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 13)
        Me.Label3.TabIndex = 90
        Me.Label3.Text = "Görünen Ad :"
        '
        'txtName
        '
        Me.txtName.EditValue = ""
        Me.txtName.Location = New System.Drawing.Point(144, 24)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(151, 20)
        Me.txtName.TabIndex = 1
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Location = New System.Drawing.Point(12, 50)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(347, 481)
        Me.XtraTabControl1.TabIndex = 85
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2, Me.XtraTabPage3})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.GroupControl4)
        Me.XtraTabPage1.Controls.Add(Me.grpTel1)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl1)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(341, 453)
        Me.XtraTabPage1.Text = "Dahili Bilgileri"
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.lblGsmByTcCount)
        Me.GroupControl4.Controls.Add(Me.txtGsmByTcLimit)
        Me.GroupControl4.Controls.Add(Me.Label49)
        Me.GroupControl4.Controls.Add(Me.lblTcknSmsCount)
        Me.GroupControl4.Controls.Add(Me.txtTcknSmsLimit)
        Me.GroupControl4.Controls.Add(Me.Label46)
        Me.GroupControl4.Controls.Add(Me.lblQueryCount)
        Me.GroupControl4.Controls.Add(Me.lblSmsCount)
        Me.GroupControl4.Controls.Add(Me.txtQueryLimit)
        Me.GroupControl4.Controls.Add(Me.Label10)
        Me.GroupControl4.Controls.Add(Me.txtSmsLimit)
        Me.GroupControl4.Controls.Add(Me.Label9)
        Me.GroupControl4.Location = New System.Drawing.Point(3, 297)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(335, 151)
        Me.GroupControl4.TabIndex = 103
        Me.GroupControl4.Text = "Diğer"
        '
        'lblGsmByTcCount
        '
        Me.lblGsmByTcCount.AutoSize = True
        Me.lblGsmByTcCount.Location = New System.Drawing.Point(226, 104)
        Me.lblGsmByTcCount.Name = "lblGsmByTcCount"
        Me.lblGsmByTcCount.Size = New System.Drawing.Size(67, 13)
        Me.lblGsmByTcCount.TabIndex = 108
        Me.lblGsmByTcCount.Text = "Kullanılan : 0"
        '
        'txtGsmByTcLimit
        '
        Me.txtGsmByTcLimit.EditValue = ""
        Me.txtGsmByTcLimit.Location = New System.Drawing.Point(151, 101)
        Me.txtGsmByTcLimit.Name = "txtGsmByTcLimit"
        Me.txtGsmByTcLimit.Size = New System.Drawing.Size(70, 20)
        Me.txtGsmByTcLimit.TabIndex = 106
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(6, 104)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(140, 13)
        Me.Label49.TabIndex = 107
        Me.Label49.Text = "Günlük Tckn'den Gsm Limiti :"
        '
        'lblTcknSmsCount
        '
        Me.lblTcknSmsCount.AutoSize = True
        Me.lblTcknSmsCount.Location = New System.Drawing.Point(226, 52)
        Me.lblTcknSmsCount.Name = "lblTcknSmsCount"
        Me.lblTcknSmsCount.Size = New System.Drawing.Size(67, 13)
        Me.lblTcknSmsCount.TabIndex = 105
        Me.lblTcknSmsCount.Text = "Kullanılan : 0"
        '
        'txtTcknSmsLimit
        '
        Me.txtTcknSmsLimit.EditValue = ""
        Me.txtTcknSmsLimit.Location = New System.Drawing.Point(151, 49)
        Me.txtTcknSmsLimit.Name = "txtTcknSmsLimit"
        Me.txtTcknSmsLimit.Size = New System.Drawing.Size(70, 20)
        Me.txtTcknSmsLimit.TabIndex = 103
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(23, 52)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(123, 13)
        Me.Label46.TabIndex = 104
        Me.Label46.Text = "Günlük TCKN Sms Limiti :"
        '
        'lblQueryCount
        '
        Me.lblQueryCount.AutoSize = True
        Me.lblQueryCount.Location = New System.Drawing.Point(226, 78)
        Me.lblQueryCount.Name = "lblQueryCount"
        Me.lblQueryCount.Size = New System.Drawing.Size(67, 13)
        Me.lblQueryCount.TabIndex = 102
        Me.lblQueryCount.Text = "Kullanılan : 0"
        '
        'lblSmsCount
        '
        Me.lblSmsCount.AutoSize = True
        Me.lblSmsCount.Location = New System.Drawing.Point(226, 26)
        Me.lblSmsCount.Name = "lblSmsCount"
        Me.lblSmsCount.Size = New System.Drawing.Size(67, 13)
        Me.lblSmsCount.TabIndex = 101
        Me.lblSmsCount.Text = "Kullanılan : 0"
        '
        'txtQueryLimit
        '
        Me.txtQueryLimit.EditValue = ""
        Me.txtQueryLimit.Location = New System.Drawing.Point(151, 75)
        Me.txtQueryLimit.Name = "txtQueryLimit"
        Me.txtQueryLimit.Size = New System.Drawing.Size(70, 20)
        Me.txtQueryLimit.TabIndex = 99
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(53, 78)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(93, 13)
        Me.Label10.TabIndex = 100
        Me.Label10.Text = "Günlük 118 Limiti :"
        '
        'txtSmsLimit
        '
        Me.txtSmsLimit.EditValue = ""
        Me.txtSmsLimit.Location = New System.Drawing.Point(151, 23)
        Me.txtSmsLimit.Name = "txtSmsLimit"
        Me.txtSmsLimit.Size = New System.Drawing.Size(70, 20)
        Me.txtSmsLimit.TabIndex = 97
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(52, 26)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(94, 13)
        Me.Label9.TabIndex = 98
        Me.Label9.Text = "Günlük Sms Limiti :"
        '
        'grpTel1
        '
        Me.grpTel1.Controls.Add(Me.SimpleButton1)
        Me.grpTel1.Controls.Add(Me.txtGroup)
        Me.grpTel1.Controls.Add(Me.txtSecret)
        Me.grpTel1.Controls.Add(Me.Label5)
        Me.grpTel1.Controls.Add(Me.Label7)
        Me.grpTel1.Controls.Add(Me.txtFollowme)
        Me.grpTel1.Controls.Add(Me.Label8)
        Me.grpTel1.Controls.Add(Me.ddlRecord)
        Me.grpTel1.Controls.Add(Me.Label2)
        Me.grpTel1.Location = New System.Drawing.Point(3, 159)
        Me.grpTel1.Name = "grpTel1"
        Me.grpTel1.Size = New System.Drawing.Size(335, 133)
        Me.grpTel1.TabIndex = 102
        Me.grpTel1.Text = "Telefon Bilgileri"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Location = New System.Drawing.Point(239, 101)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(48, 20)
        Me.SimpleButton1.TabIndex = 95
        Me.SimpleButton1.Text = "Değiştir"
        '
        'txtGroup
        '
        Me.txtGroup.EditValue = ""
        Me.txtGroup.Location = New System.Drawing.Point(136, 23)
        Me.txtGroup.Name = "txtGroup"
        Me.txtGroup.Size = New System.Drawing.Size(123, 20)
        Me.txtGroup.TabIndex = 97
        '
        'txtSecret
        '
        Me.txtSecret.EditValue = ""
        Me.txtSecret.Location = New System.Drawing.Point(136, 101)
        Me.txtSecret.Name = "txtSecret"
        Me.txtSecret.Size = New System.Drawing.Size(102, 20)
        Me.txtSecret.TabIndex = 93
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(62, 104)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 13)
        Me.Label5.TabIndex = 94
        Me.Label5.Text = "Sip Parolası :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(5, 26)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(125, 13)
        Me.Label7.TabIndex = 98
        Me.Label7.Text = "Çağrı Yakalama Gurubu :"
        '
        'txtFollowme
        '
        Me.txtFollowme.EditValue = ""
        Me.txtFollowme.Location = New System.Drawing.Point(136, 49)
        Me.txtFollowme.Name = "txtFollowme"
        Me.txtFollowme.Size = New System.Drawing.Size(123, 20)
        Me.txtFollowme.TabIndex = 99
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(28, 42)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(102, 31)
        Me.Label8.TabIndex = 100
        Me.Label8.Text = "Çağrı Yönlendirme (Meşgul/Cevapsız) :"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.btnChangePass)
        Me.GroupControl1.Controls.Add(Me.chkShowOnlist)
        Me.GroupControl1.Controls.Add(Me.Label51)
        Me.GroupControl1.Controls.Add(Me.chkIsPhoneActive)
        Me.GroupControl1.Controls.Add(Me.Label44)
        Me.GroupControl1.Controls.Add(Me.Label3)
        Me.GroupControl1.Controls.Add(Me.txtName)
        Me.GroupControl1.Controls.Add(Me.txtExtension)
        Me.GroupControl1.Controls.Add(Me.Label4)
        Me.GroupControl1.Controls.Add(Me.txtPassword)
        Me.GroupControl1.Controls.Add(Me.Label6)
        Me.GroupControl1.Location = New System.Drawing.Point(3, 3)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(335, 150)
        Me.GroupControl1.TabIndex = 101
        Me.GroupControl1.Text = "Kullanıcı Bilgileri"
        '
        'chkShowOnlist
        '
        Me.chkShowOnlist.EditValue = True
        Me.chkShowOnlist.Location = New System.Drawing.Point(144, 127)
        Me.chkShowOnlist.Name = "chkShowOnlist"
        Me.chkShowOnlist.Properties.Caption = ""
        Me.chkShowOnlist.Size = New System.Drawing.Size(24, 19)
        Me.chkShowOnlist.TabIndex = 113
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(0, 128)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(138, 13)
        Me.Label51.TabIndex = 112
        Me.Label51.Text = "Dahili Listesinde Görünsün :"
        '
        'chkIsPhoneActive
        '
        Me.chkIsPhoneActive.EditValue = True
        Me.chkIsPhoneActive.Location = New System.Drawing.Point(144, 102)
        Me.chkIsPhoneActive.Name = "chkIsPhoneActive"
        Me.chkIsPhoneActive.Properties.Caption = ""
        Me.chkIsPhoneActive.Size = New System.Drawing.Size(24, 19)
        Me.chkIsPhoneActive.TabIndex = 111
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(63, 105)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(75, 13)
        Me.Label44.TabIndex = 110
        Me.Label44.Text = "Telefon Aktif :"
        '
        'txtExtension
        '
        Me.txtExtension.EditValue = ""
        Me.txtExtension.Location = New System.Drawing.Point(144, 50)
        Me.txtExtension.Name = "txtExtension"
        Me.txtExtension.Size = New System.Drawing.Size(151, 20)
        Me.txtExtension.TabIndex = 91
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(72, 52)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 13)
        Me.Label4.TabIndex = 92
        Me.Label4.Text = "Telefon No :"
        '
        'txtPassword
        '
        Me.txtPassword.EditValue = ""
        Me.txtPassword.Location = New System.Drawing.Point(144, 76)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(97, 20)
        Me.txtPassword.TabIndex = 95
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(94, 78)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(44, 13)
        Me.Label6.TabIndex = 96
        Me.Label6.Text = "Parola :"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.grpTel2)
        Me.XtraTabPage2.Controls.Add(Me.grpTel3)
        Me.XtraTabPage2.Controls.Add(Me.GroupControl7)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(341, 453)
        Me.XtraTabPage2.Text = "Crm Ayarları"
        '
        'grpTel2
        '
        Me.grpTel2.Controls.Add(Me.Label11)
        Me.grpTel2.Controls.Add(Me.txtCrmApplicationPath)
        Me.grpTel2.Location = New System.Drawing.Point(3, 211)
        Me.grpTel2.Name = "grpTel2"
        Me.grpTel2.Size = New System.Drawing.Size(335, 61)
        Me.grpTel2.TabIndex = 95
        Me.grpTel2.Text = "Hukuk Otomasyon Programı"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(40, 29)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(77, 13)
        Me.Label11.TabIndex = 73
        Me.Label11.Text = "Program Yolu :"
        '
        'txtCrmApplicationPath
        '
        Me.txtCrmApplicationPath.EditValue = ""
        Me.txtCrmApplicationPath.Location = New System.Drawing.Point(123, 26)
        Me.txtCrmApplicationPath.Name = "txtCrmApplicationPath"
        Me.txtCrmApplicationPath.Size = New System.Drawing.Size(151, 20)
        Me.txtCrmApplicationPath.TabIndex = 74
        '
        'grpTel3
        '
        Me.grpTel3.Controls.Add(Me.chkCrmOutgoingStartEvent)
        Me.grpTel3.Controls.Add(Me.Label12)
        Me.grpTel3.Controls.Add(Me.chkCrmOutgoingEndEvent)
        Me.grpTel3.Controls.Add(Me.Label14)
        Me.grpTel3.Controls.Add(Me.chkCrmOutgoingCanceledEvent)
        Me.grpTel3.Controls.Add(Me.Label15)
        Me.grpTel3.Controls.Add(Me.chkCrmOutgoingBusyEvent)
        Me.grpTel3.Controls.Add(Me.Label16)
        Me.grpTel3.Controls.Add(Me.chkCrmOutgoingErrorEvent)
        Me.grpTel3.Controls.Add(Me.Label18)
        Me.grpTel3.Controls.Add(Me.chkCrmOutgoingRingingEvent)
        Me.grpTel3.Controls.Add(Me.Label19)
        Me.grpTel3.Controls.Add(Me.chkCrmIncomingStartEvent)
        Me.grpTel3.Controls.Add(Me.Label22)
        Me.grpTel3.Controls.Add(Me.chkCrmIncomingEndEvent)
        Me.grpTel3.Controls.Add(Me.Label23)
        Me.grpTel3.Controls.Add(Me.chkCrmIncomingCanceledEvent)
        Me.grpTel3.Controls.Add(Me.Label24)
        Me.grpTel3.Controls.Add(Me.chkCrmIncomingBusyEvent)
        Me.grpTel3.Controls.Add(Me.Label26)
        Me.grpTel3.Controls.Add(Me.chkCrmIncomingErrorEvent)
        Me.grpTel3.Controls.Add(Me.Label27)
        Me.grpTel3.Controls.Add(Me.chkCrmIncomingRingingEvent)
        Me.grpTel3.Controls.Add(Me.Label28)
        Me.grpTel3.Location = New System.Drawing.Point(3, 276)
        Me.grpTel3.Name = "grpTel3"
        Me.grpTel3.Size = New System.Drawing.Size(335, 172)
        Me.grpTel3.TabIndex = 94
        Me.grpTel3.Text = "Telefon Çağrı Entegrasyonu(Crm/H. Otomasyonu)"
        '
        'chkCrmOutgoingStartEvent
        '
        Me.chkCrmOutgoingStartEvent.Location = New System.Drawing.Point(266, 54)
        Me.chkCrmOutgoingStartEvent.Name = "chkCrmOutgoingStartEvent"
        Me.chkCrmOutgoingStartEvent.Properties.Caption = ""
        Me.chkCrmOutgoingStartEvent.Size = New System.Drawing.Size(28, 19)
        Me.chkCrmOutgoingStartEvent.TabIndex = 128
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(155, 56)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(105, 13)
        Me.Label12.TabIndex = 127
        Me.Label12.Text = "Giden Çağrı Başladı :"
        '
        'chkCrmOutgoingEndEvent
        '
        Me.chkCrmOutgoingEndEvent.Location = New System.Drawing.Point(266, 76)
        Me.chkCrmOutgoingEndEvent.Name = "chkCrmOutgoingEndEvent"
        Me.chkCrmOutgoingEndEvent.Properties.Caption = ""
        Me.chkCrmOutgoingEndEvent.Size = New System.Drawing.Size(28, 19)
        Me.chkCrmOutgoingEndEvent.TabIndex = 126
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(170, 78)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(90, 13)
        Me.Label14.TabIndex = 125
        Me.Label14.Text = "Giden Çağrı Bitti :"
        '
        'chkCrmOutgoingCanceledEvent
        '
        Me.chkCrmOutgoingCanceledEvent.Location = New System.Drawing.Point(266, 99)
        Me.chkCrmOutgoingCanceledEvent.Name = "chkCrmOutgoingCanceledEvent"
        Me.chkCrmOutgoingCanceledEvent.Properties.Caption = ""
        Me.chkCrmOutgoingCanceledEvent.Size = New System.Drawing.Size(28, 19)
        Me.chkCrmOutgoingCanceledEvent.TabIndex = 124
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(166, 101)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(94, 13)
        Me.Label15.TabIndex = 123
        Me.Label15.Text = "Giden Çağrı İptal :"
        '
        'chkCrmOutgoingBusyEvent
        '
        Me.chkCrmOutgoingBusyEvent.Location = New System.Drawing.Point(266, 121)
        Me.chkCrmOutgoingBusyEvent.Name = "chkCrmOutgoingBusyEvent"
        Me.chkCrmOutgoingBusyEvent.Properties.Caption = ""
        Me.chkCrmOutgoingBusyEvent.Size = New System.Drawing.Size(28, 19)
        Me.chkCrmOutgoingBusyEvent.TabIndex = 122
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(155, 123)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(105, 13)
        Me.Label16.TabIndex = 121
        Me.Label16.Text = "Giden Çağrı Meşgul :"
        '
        'chkCrmOutgoingErrorEvent
        '
        Me.chkCrmOutgoingErrorEvent.Location = New System.Drawing.Point(266, 146)
        Me.chkCrmOutgoingErrorEvent.Name = "chkCrmOutgoingErrorEvent"
        Me.chkCrmOutgoingErrorEvent.Properties.Caption = ""
        Me.chkCrmOutgoingErrorEvent.Size = New System.Drawing.Size(28, 19)
        Me.chkCrmOutgoingErrorEvent.TabIndex = 120
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(165, 148)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(95, 13)
        Me.Label18.TabIndex = 119
        Me.Label18.Text = "Giden Çağrı Hata :"
        '
        'chkCrmOutgoingRingingEvent
        '
        Me.chkCrmOutgoingRingingEvent.Location = New System.Drawing.Point(266, 29)
        Me.chkCrmOutgoingRingingEvent.Name = "chkCrmOutgoingRingingEvent"
        Me.chkCrmOutgoingRingingEvent.Properties.Caption = ""
        Me.chkCrmOutgoingRingingEvent.Size = New System.Drawing.Size(28, 19)
        Me.chkCrmOutgoingRingingEvent.TabIndex = 118
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(155, 31)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(105, 13)
        Me.Label19.TabIndex = 117
        Me.Label19.Text = "Giden Çağrı Çalıyor :"
        '
        'chkCrmIncomingStartEvent
        '
        Me.chkCrmIncomingStartEvent.Location = New System.Drawing.Point(123, 54)
        Me.chkCrmIncomingStartEvent.Name = "chkCrmIncomingStartEvent"
        Me.chkCrmIncomingStartEvent.Properties.Caption = ""
        Me.chkCrmIncomingStartEvent.Size = New System.Drawing.Size(26, 19)
        Me.chkCrmIncomingStartEvent.TabIndex = 116
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(12, 56)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(105, 13)
        Me.Label22.TabIndex = 115
        Me.Label22.Text = "Gelen Çağrı Başladı :"
        '
        'chkCrmIncomingEndEvent
        '
        Me.chkCrmIncomingEndEvent.Location = New System.Drawing.Point(123, 76)
        Me.chkCrmIncomingEndEvent.Name = "chkCrmIncomingEndEvent"
        Me.chkCrmIncomingEndEvent.Properties.Caption = ""
        Me.chkCrmIncomingEndEvent.Size = New System.Drawing.Size(26, 19)
        Me.chkCrmIncomingEndEvent.TabIndex = 114
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(27, 78)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(90, 13)
        Me.Label23.TabIndex = 113
        Me.Label23.Text = "Gelen Çağrı Bitti :"
        '
        'chkCrmIncomingCanceledEvent
        '
        Me.chkCrmIncomingCanceledEvent.Location = New System.Drawing.Point(123, 99)
        Me.chkCrmIncomingCanceledEvent.Name = "chkCrmIncomingCanceledEvent"
        Me.chkCrmIncomingCanceledEvent.Properties.Caption = ""
        Me.chkCrmIncomingCanceledEvent.Size = New System.Drawing.Size(26, 19)
        Me.chkCrmIncomingCanceledEvent.TabIndex = 112
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(23, 101)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(94, 13)
        Me.Label24.TabIndex = 111
        Me.Label24.Text = "Gelen Çağrı İptal :"
        '
        'chkCrmIncomingBusyEvent
        '
        Me.chkCrmIncomingBusyEvent.Location = New System.Drawing.Point(123, 121)
        Me.chkCrmIncomingBusyEvent.Name = "chkCrmIncomingBusyEvent"
        Me.chkCrmIncomingBusyEvent.Properties.Caption = ""
        Me.chkCrmIncomingBusyEvent.Size = New System.Drawing.Size(26, 19)
        Me.chkCrmIncomingBusyEvent.TabIndex = 110
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(12, 123)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(105, 13)
        Me.Label26.TabIndex = 109
        Me.Label26.Text = "Gelen Çağrı Meşgul :"
        '
        'chkCrmIncomingErrorEvent
        '
        Me.chkCrmIncomingErrorEvent.Location = New System.Drawing.Point(123, 146)
        Me.chkCrmIncomingErrorEvent.Name = "chkCrmIncomingErrorEvent"
        Me.chkCrmIncomingErrorEvent.Properties.Caption = ""
        Me.chkCrmIncomingErrorEvent.Size = New System.Drawing.Size(26, 19)
        Me.chkCrmIncomingErrorEvent.TabIndex = 108
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(22, 148)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(95, 13)
        Me.Label27.TabIndex = 107
        Me.Label27.Text = "Gelen Çağrı Hata :"
        '
        'chkCrmIncomingRingingEvent
        '
        Me.chkCrmIncomingRingingEvent.Location = New System.Drawing.Point(123, 29)
        Me.chkCrmIncomingRingingEvent.Name = "chkCrmIncomingRingingEvent"
        Me.chkCrmIncomingRingingEvent.Properties.Caption = ""
        Me.chkCrmIncomingRingingEvent.Size = New System.Drawing.Size(26, 19)
        Me.chkCrmIncomingRingingEvent.TabIndex = 106
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(12, 31)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(105, 13)
        Me.Label28.TabIndex = 73
        Me.Label28.Text = "Gelen Çağrı Çalıyor :"
        '
        'GroupControl7
        '
        Me.GroupControl7.Controls.Add(Me.ddlFiles)
        Me.GroupControl7.Controls.Add(Me.Label52)
        Me.GroupControl7.Controls.Add(Me.chkAutoFilter)
        Me.GroupControl7.Controls.Add(Me.Label45)
        Me.GroupControl7.Controls.Add(Me.chkCanSpy)
        Me.GroupControl7.Controls.Add(Me.lblCanSpy)
        Me.GroupControl7.Controls.Add(Me.chkIsEditor)
        Me.GroupControl7.Controls.Add(Me.Label32)
        Me.GroupControl7.Controls.Add(Me.chkPromiseAgent)
        Me.GroupControl7.Controls.Add(Me.Label29)
        Me.GroupControl7.Controls.Add(Me.chkForceNotes)
        Me.GroupControl7.Controls.Add(Me.Label30)
        Me.GroupControl7.Controls.Add(Me.Label31)
        Me.GroupControl7.Controls.Add(Me.txtFormVersion)
        Me.GroupControl7.Location = New System.Drawing.Point(3, 3)
        Me.GroupControl7.Name = "GroupControl7"
        Me.GroupControl7.Size = New System.Drawing.Size(335, 202)
        Me.GroupControl7.TabIndex = 93
        Me.GroupControl7.Text = "Selviren Crm Ayarları"
        '
        'ddlFiles
        '
        Me.ddlFiles.Location = New System.Drawing.Point(225, 175)
        Me.ddlFiles.Name = "ddlFiles"
        Me.ddlFiles.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ddlFiles.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ddlFiles.Size = New System.Drawing.Size(88, 20)
        Me.ddlFiles.TabIndex = 114
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(152, 178)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(65, 13)
        Me.Label52.TabIndex = 115
        Me.Label52.Text = "Föy Yetkisi :"
        '
        'chkAutoFilter
        '
        Me.chkAutoFilter.Location = New System.Drawing.Point(225, 50)
        Me.chkAutoFilter.Name = "chkAutoFilter"
        Me.chkAutoFilter.Properties.Caption = ""
        Me.chkAutoFilter.Size = New System.Drawing.Size(24, 19)
        Me.chkAutoFilter.TabIndex = 113
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(44, 53)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(175, 13)
        Me.Label45.TabIndex = 112
        Me.Label45.Text = "Açılışta Bugün Aranacakları Listele :"
        '
        'chkCanSpy
        '
        Me.chkCanSpy.Location = New System.Drawing.Point(225, 150)
        Me.chkCanSpy.Name = "chkCanSpy"
        Me.chkCanSpy.Properties.Caption = ""
        Me.chkCanSpy.Size = New System.Drawing.Size(24, 19)
        Me.chkCanSpy.TabIndex = 111
        '
        'lblCanSpy
        '
        Me.lblCanSpy.AutoSize = True
        Me.lblCanSpy.Location = New System.Drawing.Point(148, 153)
        Me.lblCanSpy.Name = "lblCanSpy"
        Me.lblCanSpy.Size = New System.Drawing.Size(71, 13)
        Me.lblCanSpy.TabIndex = 110
        Me.lblCanSpy.Text = "Sufle Yetkisi :"
        '
        'chkIsEditor
        '
        Me.chkIsEditor.Location = New System.Drawing.Point(225, 125)
        Me.chkIsEditor.Name = "chkIsEditor"
        Me.chkIsEditor.Properties.Caption = ""
        Me.chkIsEditor.Size = New System.Drawing.Size(24, 19)
        Me.chkIsEditor.TabIndex = 109
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(121, 128)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(99, 13)
        Me.Label32.TabIndex = 108
        Me.Label32.Text = "Düzenleme Yetkisi :"
        '
        'chkPromiseAgent
        '
        Me.chkPromiseAgent.Location = New System.Drawing.Point(225, 100)
        Me.chkPromiseAgent.Name = "chkPromiseAgent"
        Me.chkPromiseAgent.Properties.Caption = ""
        Me.chkPromiseAgent.Size = New System.Drawing.Size(24, 19)
        Me.chkPromiseAgent.TabIndex = 107
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(5, 103)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(214, 13)
        Me.Label29.TabIndex = 106
        Me.Label29.Text = "Ödeme Sözünü Alan Agent'a Föy'ü Göster :"
        '
        'chkForceNotes
        '
        Me.chkForceNotes.Location = New System.Drawing.Point(225, 75)
        Me.chkForceNotes.Name = "chkForceNotes"
        Me.chkForceNotes.Properties.Caption = ""
        Me.chkForceNotes.Size = New System.Drawing.Size(24, 19)
        Me.chkForceNotes.TabIndex = 105
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(124, 78)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(96, 13)
        Me.Label30.TabIndex = 75
        Me.Label30.Text = "Not Almaya Zorla :"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(131, 25)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(88, 13)
        Me.Label31.TabIndex = 73
        Me.Label31.Text = "Form Versiyonu :"
        '
        'txtFormVersion
        '
        Me.txtFormVersion.EditValue = ""
        Me.txtFormVersion.Location = New System.Drawing.Point(225, 24)
        Me.txtFormVersion.Name = "txtFormVersion"
        Me.txtFormVersion.Size = New System.Drawing.Size(35, 20)
        Me.txtFormVersion.TabIndex = 74
        '
        'XtraTabPage3
        '
        Me.XtraTabPage3.Controls.Add(Me.GroupControl10)
        Me.XtraTabPage3.Controls.Add(Me.GroupControl9)
        Me.XtraTabPage3.Name = "XtraTabPage3"
        Me.XtraTabPage3.Size = New System.Drawing.Size(341, 453)
        Me.XtraTabPage3.Text = "Yönetici Ayarları"
        '
        'GroupControl10
        '
        Me.GroupControl10.Controls.Add(Me.chkTab77)
        Me.GroupControl10.Controls.Add(Me.Label50)
        Me.GroupControl10.Controls.Add(Me.chkTab11)
        Me.GroupControl10.Controls.Add(Me.Label48)
        Me.GroupControl10.Controls.Add(Me.chkTab10)
        Me.GroupControl10.Controls.Add(Me.Label47)
        Me.GroupControl10.Controls.Add(Me.chkTab9)
        Me.GroupControl10.Controls.Add(Me.Label43)
        Me.GroupControl10.Controls.Add(Me.chkTab8)
        Me.GroupControl10.Controls.Add(Me.Label42)
        Me.GroupControl10.Controls.Add(Me.chkTab7)
        Me.GroupControl10.Controls.Add(Me.Label41)
        Me.GroupControl10.Controls.Add(Me.chkTab6)
        Me.GroupControl10.Controls.Add(Me.Label40)
        Me.GroupControl10.Controls.Add(Me.chkTab5)
        Me.GroupControl10.Controls.Add(Me.Label39)
        Me.GroupControl10.Controls.Add(Me.chkTab4)
        Me.GroupControl10.Controls.Add(Me.Label38)
        Me.GroupControl10.Controls.Add(Me.chkTab3)
        Me.GroupControl10.Controls.Add(Me.Label37)
        Me.GroupControl10.Controls.Add(Me.chkTab2)
        Me.GroupControl10.Controls.Add(Me.Label36)
        Me.GroupControl10.Controls.Add(Me.chkTab1)
        Me.GroupControl10.Controls.Add(Me.Label35)
        Me.GroupControl10.Controls.Add(Me.chkTab0)
        Me.GroupControl10.Controls.Add(Me.Label34)
        Me.GroupControl10.Location = New System.Drawing.Point(2, 63)
        Me.GroupControl10.Name = "GroupControl10"
        Me.GroupControl10.Size = New System.Drawing.Size(336, 363)
        Me.GroupControl10.TabIndex = 95
        Me.GroupControl10.Text = "Selviren Yönetim Sekmeleri"
        '
        'chkTab77
        '
        Me.chkTab77.Location = New System.Drawing.Point(227, 318)
        Me.chkTab77.Name = "chkTab77"
        Me.chkTab77.Properties.Caption = ""
        Me.chkTab77.Size = New System.Drawing.Size(24, 19)
        Me.chkTab77.TabIndex = 133
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(96, 320)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(125, 13)
        Me.Label50.TabIndex = 132
        Me.Label50.Text = "Spark Kayıtlarını Göster :"
        '
        'chkTab11
        '
        Me.chkTab11.Location = New System.Drawing.Point(227, 168)
        Me.chkTab11.Name = "chkTab11"
        Me.chkTab11.Properties.Caption = ""
        Me.chkTab11.Size = New System.Drawing.Size(24, 19)
        Me.chkTab11.TabIndex = 131
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(5, 170)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(216, 13)
        Me.Label48.TabIndex = 130
        Me.Label48.Text = "Tckn'den Gsm Sorgulama Sekmesini Göster :"
        '
        'chkTab10
        '
        Me.chkTab10.Location = New System.Drawing.Point(227, 44)
        Me.chkTab10.Name = "chkTab10"
        Me.chkTab10.Properties.Caption = ""
        Me.chkTab10.Size = New System.Drawing.Size(24, 19)
        Me.chkTab10.TabIndex = 129
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(61, 46)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(160, 13)
        Me.Label47.TabIndex = 128
        Me.Label47.Text = "Kurum Listesi Sekmesini Göster :"
        '
        'chkTab9
        '
        Me.chkTab9.Location = New System.Drawing.Point(227, 117)
        Me.chkTab9.Name = "chkTab9"
        Me.chkTab9.Properties.Caption = ""
        Me.chkTab9.Size = New System.Drawing.Size(24, 19)
        Me.chkTab9.TabIndex = 127
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(31, 119)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(190, 13)
        Me.Label43.TabIndex = 126
        Me.Label43.Text = "Tckn Sms Gönderim Sekmesini Göster :"
        '
        'chkTab8
        '
        Me.chkTab8.Location = New System.Drawing.Point(227, 293)
        Me.chkTab8.Name = "chkTab8"
        Me.chkTab8.Properties.Caption = ""
        Me.chkTab8.Size = New System.Drawing.Size(24, 19)
        Me.chkTab8.TabIndex = 125
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(65, 295)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(156, 13)
        Me.Label42.TabIndex = 124
        Me.Label42.Text = "Ses Kayıtları Sekmesini Göster :"
        '
        'chkTab7
        '
        Me.chkTab7.Location = New System.Drawing.Point(227, 268)
        Me.chkTab7.Name = "chkTab7"
        Me.chkTab7.Properties.Caption = ""
        Me.chkTab7.Size = New System.Drawing.Size(24, 19)
        Me.chkTab7.TabIndex = 123
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(58, 270)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(163, 13)
        Me.Label41.TabIndex = 122
        Me.Label41.Text = "Arama Detayı Sekmesini Göster :"
        '
        'chkTab6
        '
        Me.chkTab6.Location = New System.Drawing.Point(227, 243)
        Me.chkTab6.Name = "chkTab6"
        Me.chkTab6.Properties.Caption = ""
        Me.chkTab6.Size = New System.Drawing.Size(24, 19)
        Me.chkTab6.TabIndex = 121
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(82, 245)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(139, 13)
        Me.Label40.TabIndex = 120
        Me.Label40.Text = "Raporlar Sekmesini Göster :"
        '
        'chkTab5
        '
        Me.chkTab5.Location = New System.Drawing.Point(227, 218)
        Me.chkTab5.Name = "chkTab5"
        Me.chkTab5.Properties.Caption = ""
        Me.chkTab5.Size = New System.Drawing.Size(24, 19)
        Me.chkTab5.TabIndex = 119
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(46, 220)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(175, 13)
        Me.Label39.TabIndex = 118
        Me.Label39.Text = "Otomatik Arama Sekmesini Göster :"
        '
        'chkTab4
        '
        Me.chkTab4.Location = New System.Drawing.Point(227, 193)
        Me.chkTab4.Name = "chkTab4"
        Me.chkTab4.Properties.Caption = ""
        Me.chkTab4.Size = New System.Drawing.Size(24, 19)
        Me.chkTab4.TabIndex = 117
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(27, 195)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(194, 13)
        Me.Label38.TabIndex = 116
        Me.Label38.Text = "Sesli Mesaj Dinletme Sekmesini Göster :"
        '
        'chkTab3
        '
        Me.chkTab3.Location = New System.Drawing.Point(227, 143)
        Me.chkTab3.Name = "chkTab3"
        Me.chkTab3.Properties.Caption = ""
        Me.chkTab3.Size = New System.Drawing.Size(24, 19)
        Me.chkTab3.TabIndex = 115
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(52, 145)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(169, 13)
        Me.Label37.TabIndex = 114
        Me.Label37.Text = "118 Sorgulama Sekmesini Göster :"
        '
        'chkTab2
        '
        Me.chkTab2.Location = New System.Drawing.Point(227, 92)
        Me.chkTab2.Name = "chkTab2"
        Me.chkTab2.Properties.Caption = ""
        Me.chkTab2.Size = New System.Drawing.Size(24, 19)
        Me.chkTab2.TabIndex = 113
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(56, 94)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(165, 13)
        Me.Label36.TabIndex = 112
        Me.Label36.Text = "Sms Gönderim Sekmesini Göster :"
        '
        'chkTab1
        '
        Me.chkTab1.Location = New System.Drawing.Point(227, 67)
        Me.chkTab1.Name = "chkTab1"
        Me.chkTab1.Properties.Caption = ""
        Me.chkTab1.Size = New System.Drawing.Size(24, 19)
        Me.chkTab1.TabIndex = 111
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(73, 69)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(148, 13)
        Me.Label35.TabIndex = 110
        Me.Label35.Text = "Föy Listesi Sekmesini Göster :"
        '
        'chkTab0
        '
        Me.chkTab0.Location = New System.Drawing.Point(227, 20)
        Me.chkTab0.Name = "chkTab0"
        Me.chkTab0.Properties.Caption = ""
        Me.chkTab0.Size = New System.Drawing.Size(24, 19)
        Me.chkTab0.TabIndex = 109
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(98, 22)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(123, 13)
        Me.Label34.TabIndex = 108
        Me.Label34.Text = "Dahili Sekmesini Göster :"
        '
        'GroupControl9
        '
        Me.GroupControl9.Controls.Add(Me.chkIsAdmin)
        Me.GroupControl9.Controls.Add(Me.Label33)
        Me.GroupControl9.Location = New System.Drawing.Point(3, 12)
        Me.GroupControl9.Name = "GroupControl9"
        Me.GroupControl9.Size = New System.Drawing.Size(335, 45)
        Me.GroupControl9.TabIndex = 94
        Me.GroupControl9.Text = "Selviren Yönetim Ayarları"
        '
        'chkIsAdmin
        '
        Me.chkIsAdmin.Location = New System.Drawing.Point(226, 24)
        Me.chkIsAdmin.Name = "chkIsAdmin"
        Me.chkIsAdmin.Properties.Caption = ""
        Me.chkIsAdmin.Size = New System.Drawing.Size(24, 19)
        Me.chkIsAdmin.TabIndex = 109
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(117, 26)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(103, 13)
        Me.Label33.TabIndex = 108
        Me.Label33.Text = "Yönetici Yetkisi Var :"
        '
        'btnChangePass
        '
        Me.btnChangePass.Location = New System.Drawing.Point(247, 76)
        Me.btnChangePass.Name = "btnChangePass"
        Me.btnChangePass.Size = New System.Drawing.Size(48, 20)
        Me.btnChangePass.TabIndex = 114
        Me.btnChangePass.Text = "Değiştir"
        '
        'EditExtension
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(368, 570)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.SimpleLabel8)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EditExtension"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dahili Düzenle"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ddlRecord.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.GroupControl4.PerformLayout()
        CType(Me.txtGsmByTcLimit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTcknSmsLimit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQueryLimit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSmsLimit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpTel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpTel1.ResumeLayout(False)
        Me.grpTel1.PerformLayout()
        CType(Me.txtGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSecret.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFollowme.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.chkShowOnlist.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsPhoneActive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExtension.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage2.ResumeLayout(False)
        CType(Me.grpTel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpTel2.ResumeLayout(False)
        Me.grpTel2.PerformLayout()
        CType(Me.txtCrmApplicationPath.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpTel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpTel3.ResumeLayout(False)
        Me.grpTel3.PerformLayout()
        CType(Me.chkCrmOutgoingStartEvent.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCrmOutgoingEndEvent.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCrmOutgoingCanceledEvent.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCrmOutgoingBusyEvent.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCrmOutgoingErrorEvent.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCrmOutgoingRingingEvent.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCrmIncomingStartEvent.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCrmIncomingEndEvent.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCrmIncomingCanceledEvent.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCrmIncomingBusyEvent.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCrmIncomingErrorEvent.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCrmIncomingRingingEvent.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl7.ResumeLayout(False)
        Me.GroupControl7.PerformLayout()
        CType(Me.ddlFiles.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAutoFilter.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCanSpy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsEditor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPromiseAgent.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkForceNotes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFormVersion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage3.ResumeLayout(False)
        CType(Me.GroupControl10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl10.ResumeLayout(False)
        Me.GroupControl10.PerformLayout()
        CType(Me.chkTab77.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTab11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTab10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTab9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTab8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTab7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTab6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTab5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTab4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTab3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTab2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTab1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTab0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl9.ResumeLayout(False)
        Me.GroupControl9.PerformLayout()
        CType(Me.chkIsAdmin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
