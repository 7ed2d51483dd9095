Partial Class ImportPayment
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ImportPayment))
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
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPage4 = New DevExpress.XtraTab.XtraTabPage()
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
        Me.XtraTabPage5 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtFilePathAys4 = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtFilePathAys2 = New DevExpress.XtraEditors.ButtonEdit()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtFilePathAys3 = New DevExpress.XtraEditors.ButtonEdit()
        Me.lblRecordsAysInfo = New System.Windows.Forms.Label()
        Me.ddlGroupAys = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lblRecordsAys = New System.Windows.Forms.Label()
        Me.lnkErrorsAys = New DevExpress.XtraEditors.HyperLinkEdit()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtFilePathAys1 = New DevExpress.XtraEditors.ButtonEdit()
        Me.btnOkAys = New DevExpress.XtraEditors.SimpleButton()
        Me.Label27 = New System.Windows.Forms.Label()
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
        Me.XtraTabPage9 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl10 = New DevExpress.XtraEditors.GroupControl()
        Me.txtFilePath3Yts6 = New DevExpress.XtraEditors.ButtonEdit()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtFilePath2Yts6 = New DevExpress.XtraEditors.ButtonEdit()
        Me.lblRecordsYtsInfo6 = New System.Windows.Forms.Label()
        Me.ddlGroupYts6 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.lblRecordsYts6 = New System.Windows.Forms.Label()
        Me.lnkErrorsyts6 = New DevExpress.XtraEditors.HyperLinkEdit()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.txtFilePath1Yts6 = New DevExpress.XtraEditors.ButtonEdit()
        Me.btnOkYts6 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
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
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog()
        Me.OpenFileDialog3 = New System.Windows.Forms.OpenFileDialog()
        Me.OpenFileDialog4 = New System.Windows.Forms.OpenFileDialog()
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
        Me.XtraTabPage1.SuspendLayout()
        Me.XtraTabPage4.SuspendLayout()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.ddlGroupHts.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lnkErrorsHts.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFilePathHts.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage5.SuspendLayout()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl6.SuspendLayout()
        CType(Me.txtFilePathAys4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFilePathAys2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFilePathAys3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ddlGroupAys.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lnkErrorsAys.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFilePathAys1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.XtraTabPage9.SuspendLayout()
        CType(Me.GroupControl10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl10.SuspendLayout()
        CType(Me.txtFilePath3Yts6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFilePath2Yts6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ddlGroupYts6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lnkErrorsyts6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFilePath1Yts6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(718, 485)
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
        Me.SimpleLabel8.Text = "Toplu olarak ödeme sözlerini sisteme aktarabileceğiniz ve düzenleyebileceğiniz ya" &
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
        Me.Label21.Text = """Ürünleri Otomatik Entegre Et"" Seçeneği seçildiğinde, Sitenize Entegre edilmemiş ürünler" &
    "i her bir ""Entegrasyon Peryodu"" aralığında çekilerek entegre edilir."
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
        Me.GroupControl1.Size = New System.Drawing.Size(780, 396)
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
        Me.Label2.Text = "Toplu olarak içeriye alma işlemi için veriyi belirli formatta hazırlamanız gerekme" &
    "ktedir."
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
        Me.PictureBox1.Image = Global.Selviren.My.Resources.Resources._1358020664_document_graph
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 30
        Me.PictureBox1.TabStop = False
        '
        'XtraTabPages1
        '
        Me.XtraTabPages1.Location = New System.Drawing.Point(12, 60)
        Me.XtraTabPages1.Name = "XtraTabPages1"
        Me.XtraTabPages1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabPages1.Size = New System.Drawing.Size(786, 424)
        Me.XtraTabPages1.TabIndex = 83
        Me.XtraTabPages1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage4, Me.XtraTabPage5, Me.XtraTabPage2, Me.XtraTabPage3, Me.XtraTabPage6, Me.XtraTabPage7, Me.XtraTabPage8, Me.XtraTabPage9, Me.XtraTabPage11, Me.XtraTabPage12, Me.XtraTabPage10})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.GroupControl1)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.PageVisible = False
        Me.XtraTabPage1.Size = New System.Drawing.Size(780, 396)
        Me.XtraTabPage1.Text = "Asistan Formatı"
        '
        'XtraTabPage4
        '
        Me.XtraTabPage4.Controls.Add(Me.GroupControl5)
        Me.XtraTabPage4.Name = "XtraTabPage4"
        Me.XtraTabPage4.PageVisible = False
        Me.XtraTabPage4.Size = New System.Drawing.Size(780, 396)
        Me.XtraTabPage4.Text = "Garanti"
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
        Me.GroupControl5.Size = New System.Drawing.Size(780, 396)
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
        Me.ddlGroupHts.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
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
        Me.Label16.Text = "Excel formatı için Hts Toplu Sorgulama programından aldığınız raporunu kullanınız" &
    "." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Benzersiz kayıtlar için rapordaki ""BuroFoyNo"" alanı kullanılacak."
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
        Me.Label22.Text = "Toplu olarak içeriye alma işlemi için veriyi belirli formatta hazırlamanız gerekme" &
    "ktedir."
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
        Me.btnOkHts.Location = New System.Drawing.Point(380, 188)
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
        'XtraTabPage5
        '
        Me.XtraTabPage5.Controls.Add(Me.GroupControl6)
        Me.XtraTabPage5.Name = "XtraTabPage5"
        Me.XtraTabPage5.PageVisible = False
        Me.XtraTabPage5.Size = New System.Drawing.Size(780, 396)
        Me.XtraTabPage5.Text = "Hsbc"
        '
        'GroupControl6
        '
        Me.GroupControl6.Controls.Add(Me.Label8)
        Me.GroupControl6.Controls.Add(Me.txtFilePathAys4)
        Me.GroupControl6.Controls.Add(Me.txtFilePathAys2)
        Me.GroupControl6.Controls.Add(Me.Label30)
        Me.GroupControl6.Controls.Add(Me.txtFilePathAys3)
        Me.GroupControl6.Controls.Add(Me.lblRecordsAysInfo)
        Me.GroupControl6.Controls.Add(Me.ddlGroupAys)
        Me.GroupControl6.Controls.Add(Me.Label19)
        Me.GroupControl6.Controls.Add(Me.lblRecordsAys)
        Me.GroupControl6.Controls.Add(Me.lnkErrorsAys)
        Me.GroupControl6.Controls.Add(Me.Label26)
        Me.GroupControl6.Controls.Add(Me.txtFilePathAys1)
        Me.GroupControl6.Controls.Add(Me.btnOkAys)
        Me.GroupControl6.Controls.Add(Me.Label27)
        Me.GroupControl6.Controls.Add(Me.Label28)
        Me.GroupControl6.Controls.Add(Me.Label29)
        Me.GroupControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl6.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(780, 396)
        Me.GroupControl6.TabIndex = 85
        Me.GroupControl6.Text = "AYS Dosya Bilgileri"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(9, 186)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(168, 13)
        Me.Label8.TabIndex = 154
        Me.Label8.Text = "Kimlik Bilgileri Raporu Dosya Yolu :"
        '
        'txtFilePathAys4
        '
        Me.txtFilePathAys4.Location = New System.Drawing.Point(183, 183)
        Me.txtFilePathAys4.Name = "txtFilePathAys4"
        Me.txtFilePathAys4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilePathAys4.Size = New System.Drawing.Size(296, 20)
        Me.txtFilePathAys4.TabIndex = 153
        '
        'txtFilePathAys2
        '
        Me.txtFilePathAys2.Location = New System.Drawing.Point(183, 131)
        Me.txtFilePathAys2.Name = "txtFilePathAys2"
        Me.txtFilePathAys2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilePathAys2.Size = New System.Drawing.Size(296, 20)
        Me.txtFilePathAys2.TabIndex = 152
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(41, 160)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(136, 13)
        Me.Label30.TabIndex = 151
        Me.Label30.Text = "Adres Raporu Dosya Yolu :"
        '
        'txtFilePathAys3
        '
        Me.txtFilePathAys3.Location = New System.Drawing.Point(183, 157)
        Me.txtFilePathAys3.Name = "txtFilePathAys3"
        Me.txtFilePathAys3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilePathAys3.Size = New System.Drawing.Size(296, 20)
        Me.txtFilePathAys3.TabIndex = 150
        '
        'lblRecordsAysInfo
        '
        Me.lblRecordsAysInfo.Location = New System.Drawing.Point(162, 300)
        Me.lblRecordsAysInfo.Name = "lblRecordsAysInfo"
        Me.lblRecordsAysInfo.Size = New System.Drawing.Size(293, 49)
        Me.lblRecordsAysInfo.TabIndex = 148
        '
        'ddlGroupAys
        '
        Me.ddlGroupAys.Location = New System.Drawing.Point(183, 209)
        Me.ddlGroupAys.Name = "ddlGroupAys"
        Me.ddlGroupAys.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ddlGroupAys.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.ddlGroupAys.Size = New System.Drawing.Size(158, 20)
        Me.ddlGroupAys.TabIndex = 96
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(17, 49)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(450, 40)
        Me.Label19.TabIndex = 73
        Me.Label19.Text = resources.GetString("Label19.Text")
        '
        'lblRecordsAys
        '
        Me.lblRecordsAys.Location = New System.Drawing.Point(162, 271)
        Me.lblRecordsAys.Name = "lblRecordsAys"
        Me.lblRecordsAys.Size = New System.Drawing.Size(293, 27)
        Me.lblRecordsAys.TabIndex = 72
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
        Me.Label26.Text = "Toplu olarak içeriye alma işlemi için veriyi belirli formatta hazırlamanız gerekme" &
    "ktedir."
        '
        'txtFilePathAys1
        '
        Me.txtFilePathAys1.Location = New System.Drawing.Point(183, 105)
        Me.txtFilePathAys1.Name = "txtFilePathAys1"
        Me.txtFilePathAys1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilePathAys1.Size = New System.Drawing.Size(296, 20)
        Me.txtFilePathAys1.TabIndex = 68
        '
        'btnOkAys
        '
        Me.btnOkAys.Location = New System.Drawing.Point(380, 238)
        Me.btnOkAys.Name = "btnOkAys"
        Me.btnOkAys.Size = New System.Drawing.Size(75, 23)
        Me.btnOkAys.TabIndex = 1
        Me.btnOkAys.Text = "İçeri Al"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(33, 134)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(144, 13)
        Me.Label27.TabIndex = 149
        Me.Label27.Text = "Telefon Raporu Dosya Yolu :"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(101, 212)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(76, 13)
        Me.Label28.TabIndex = 74
        Me.Label28.Text = "Hedef Kurum :"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(16, 108)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(161, 13)
        Me.Label29.TabIndex = 52
        Me.Label29.Text = "Yasal Takip Raporu Dosya Yolu :"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.GroupControl2)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(780, 396)
        Me.XtraTabPage2.Text = "YTS"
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
        Me.GroupControl2.Size = New System.Drawing.Size(780, 396)
        Me.GroupControl2.TabIndex = 83
        Me.GroupControl2.Text = "YTS Dosya Bilgileri(Tüm Kurumlar)"
        '
        'lblRecordsYtsInfo
        '
        Me.lblRecordsYtsInfo.Location = New System.Drawing.Point(162, 260)
        Me.lblRecordsYtsInfo.Name = "lblRecordsYtsInfo"
        Me.lblRecordsYtsInfo.Size = New System.Drawing.Size(293, 49)
        Me.lblRecordsYtsInfo.TabIndex = 148
        '
        'ddlGroupYts
        '
        Me.ddlGroupYts.Location = New System.Drawing.Point(130, 120)
        Me.ddlGroupYts.Name = "ddlGroupYts"
        Me.ddlGroupYts.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ddlGroupYts.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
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
        Me.Label4.Text = "Excel formatı için Yts'den Ödeme raporunu excele alınız." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Benzersiz kayıtlar için raporda" &
    "ki ""Takip ID"" ve ""Tahsilat Tarihi"" alanları kullanılacak."
        '
        'lblRecordsYts
        '
        Me.lblRecordsYts.Location = New System.Drawing.Point(162, 231)
        Me.lblRecordsYts.Name = "lblRecordsYts"
        Me.lblRecordsYts.Size = New System.Drawing.Size(293, 27)
        Me.lblRecordsYts.TabIndex = 72
        '
        'lnkErrorsyts
        '
        Me.lnkErrorsyts.EditValue = ""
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
        Me.Label6.Text = "Toplu olarak içeriye alma işlemi için veriyi belirli formatta hazırlamanız gerekme" &
    "ktedir."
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
        Me.btnOkYts.Location = New System.Drawing.Point(380, 188)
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
        Me.XtraTabPage3.PageVisible = False
        Me.XtraTabPage3.Size = New System.Drawing.Size(780, 396)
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
        Me.GroupControl4.Size = New System.Drawing.Size(780, 396)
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
        Me.ddlGroupYts2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.ddlGroupYts2.Size = New System.Drawing.Size(158, 20)
        Me.ddlGroupYts2.TabIndex = 96
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(17, 49)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(450, 29)
        Me.Label10.TabIndex = 73
        Me.Label10.Text = "Excel formatı için Yts'den 463 ve 898 nolu raporları excele alınız." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Benzersiz kayıtla" &
    "r için rapordaki ""Servis Dosya ID"" alanı kullanılacak."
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
        Me.Label12.Text = "Toplu olarak içeriye alma işlemi için veriyi belirli formatta hazırlamanız gerekme" &
    "ktedir."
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
        Me.btnOkYts2.Location = New System.Drawing.Point(380, 200)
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
        Me.XtraTabPage6.PageVisible = False
        Me.XtraTabPage6.Size = New System.Drawing.Size(780, 396)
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
        Me.GroupControl7.Size = New System.Drawing.Size(780, 396)
        Me.GroupControl7.TabIndex = 85
        Me.GroupControl7.Text = "YTS Dosya Bilgileri(İşbank)"
        '
        'txtFilePath2Yts3
        '
        Me.txtFilePath2Yts3.Location = New System.Drawing.Point(183, 118)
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
        Me.ddlGroupYts3.Location = New System.Drawing.Point(183, 144)
        Me.ddlGroupYts3.Name = "ddlGroupYts3"
        Me.ddlGroupYts3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ddlGroupYts3.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.ddlGroupYts3.Size = New System.Drawing.Size(158, 20)
        Me.ddlGroupYts3.TabIndex = 96
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(17, 49)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(450, 29)
        Me.Label31.TabIndex = 73
        Me.Label31.Text = "Excel formatı için Yts'den 16 ve 376 nolu raporları excele alınız." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Benzersiz kayıtla" &
    "r için rapordaki ""Servis Dosya ID"" alanı kullanılacak."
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
        Me.Label33.Text = "Toplu olarak içeriye alma işlemi için veriyi belirli formatta hazırlamanız gerekme" &
    "ktedir."
        '
        'txtFilePath1Yts3
        '
        Me.txtFilePath1Yts3.Location = New System.Drawing.Point(183, 92)
        Me.txtFilePath1Yts3.Name = "txtFilePath1Yts3"
        Me.txtFilePath1Yts3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilePath1Yts3.Size = New System.Drawing.Size(296, 20)
        Me.txtFilePath1Yts3.TabIndex = 68
        '
        'btnOkYts3
        '
        Me.btnOkYts3.Location = New System.Drawing.Point(380, 200)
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
        Me.Label34.Size = New System.Drawing.Size(161, 13)
        Me.Label34.TabIndex = 149
        Me.Label34.Text = "İletişim Rapor(376) Dosya Yolu :"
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
        Me.Label36.Size = New System.Drawing.Size(160, 13)
        Me.Label36.TabIndex = 52
        Me.Label36.Text = "Derdest Rapor(16) Dosya Yolu :"
        '
        'XtraTabPage7
        '
        Me.XtraTabPage7.Controls.Add(Me.GroupControl8)
        Me.XtraTabPage7.Name = "XtraTabPage7"
        Me.XtraTabPage7.PageVisible = False
        Me.XtraTabPage7.Size = New System.Drawing.Size(780, 396)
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
        Me.GroupControl8.Size = New System.Drawing.Size(780, 396)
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
        Me.ddlGroupYts4.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.ddlGroupYts4.Size = New System.Drawing.Size(158, 20)
        Me.ddlGroupYts4.TabIndex = 96
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(17, 49)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(450, 29)
        Me.Label32.TabIndex = 73
        Me.Label32.Text = "Excel formatı için Yts 3G'den 1387 ve 1366 nolu raporları excele alınız." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Benzersiz kayı" &
    "tlar için rapordaki ""Servis Dosya ID"" alanı kullanılacak."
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
        Me.Label38.Text = "Toplu olarak içeriye alma işlemi için veriyi belirli formatta hazırlamanız gerekme" &
    "ktedir."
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
        Me.btnOkYts4.Location = New System.Drawing.Point(380, 200)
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
        Me.Label41.Location = New System.Drawing.Point(5, 95)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(172, 13)
        Me.Label41.TabIndex = 52
        Me.Label41.Text = "Derdest Rapor(1387) Dosya Yolu :"
        '
        'XtraTabPage8
        '
        Me.XtraTabPage8.Controls.Add(Me.GroupControl9)
        Me.XtraTabPage8.Name = "XtraTabPage8"
        Me.XtraTabPage8.PageVisible = False
        Me.XtraTabPage8.Size = New System.Drawing.Size(780, 396)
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
        Me.GroupControl9.Size = New System.Drawing.Size(780, 396)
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
        Me.ddlGroupYts5.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.ddlGroupYts5.Size = New System.Drawing.Size(158, 20)
        Me.ddlGroupYts5.TabIndex = 96
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(17, 49)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(450, 29)
        Me.Label37.TabIndex = 73
        Me.Label37.Text = "Excel formatı için Yts'den 746 ve 726 nolu raporları excele alınız." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Benzersiz kayıtl" &
    "ar için rapordaki ""servis_dosya_id"" alanı kullanılacak."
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
        Me.Label43.Text = "Toplu olarak içeriye alma işlemi için veriyi belirli formatta hazırlamanız gerekme" &
    "ktedir."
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
        Me.btnOkYts5.Location = New System.Drawing.Point(380, 200)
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
        Me.Label44.Size = New System.Drawing.Size(161, 13)
        Me.Label44.TabIndex = 149
        Me.Label44.Text = "İletişim Rapor(726) Dosya Yolu :"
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
        Me.Label46.Size = New System.Drawing.Size(166, 13)
        Me.Label46.TabIndex = 52
        Me.Label46.Text = "Derdest Rapor(746) Dosya Yolu :"
        '
        'XtraTabPage9
        '
        Me.XtraTabPage9.Controls.Add(Me.GroupControl10)
        Me.XtraTabPage9.Name = "XtraTabPage9"
        Me.XtraTabPage9.PageVisible = False
        Me.XtraTabPage9.Size = New System.Drawing.Size(780, 396)
        Me.XtraTabPage9.Text = "Turkcell"
        '
        'GroupControl10
        '
        Me.GroupControl10.Controls.Add(Me.txtFilePath3Yts6)
        Me.GroupControl10.Controls.Add(Me.Label24)
        Me.GroupControl10.Controls.Add(Me.txtFilePath2Yts6)
        Me.GroupControl10.Controls.Add(Me.lblRecordsYtsInfo6)
        Me.GroupControl10.Controls.Add(Me.ddlGroupYts6)
        Me.GroupControl10.Controls.Add(Me.Label42)
        Me.GroupControl10.Controls.Add(Me.lblRecordsYts6)
        Me.GroupControl10.Controls.Add(Me.lnkErrorsyts6)
        Me.GroupControl10.Controls.Add(Me.Label48)
        Me.GroupControl10.Controls.Add(Me.txtFilePath1Yts6)
        Me.GroupControl10.Controls.Add(Me.btnOkYts6)
        Me.GroupControl10.Controls.Add(Me.Label49)
        Me.GroupControl10.Controls.Add(Me.Label50)
        Me.GroupControl10.Controls.Add(Me.Label51)
        Me.GroupControl10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl10.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl10.Name = "GroupControl10"
        Me.GroupControl10.Size = New System.Drawing.Size(780, 396)
        Me.GroupControl10.TabIndex = 88
        Me.GroupControl10.Text = "YTS Dosya Bilgileri(Turkcell)"
        '
        'txtFilePath3Yts6
        '
        Me.txtFilePath3Yts6.Location = New System.Drawing.Point(183, 144)
        Me.txtFilePath3Yts6.Name = "txtFilePath3Yts6"
        Me.txtFilePath3Yts6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilePath3Yts6.Size = New System.Drawing.Size(296, 20)
        Me.txtFilePath3Yts6.TabIndex = 152
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(24, 147)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(153, 13)
        Me.Label24.TabIndex = 151
        Me.Label24.Text = "Kimlik Rapor(210) Dosya Yolu :"
        '
        'txtFilePath2Yts6
        '
        Me.txtFilePath2Yts6.Location = New System.Drawing.Point(183, 118)
        Me.txtFilePath2Yts6.Name = "txtFilePath2Yts6"
        Me.txtFilePath2Yts6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilePath2Yts6.Size = New System.Drawing.Size(296, 20)
        Me.txtFilePath2Yts6.TabIndex = 150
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
        Me.ddlGroupYts6.Location = New System.Drawing.Point(183, 172)
        Me.ddlGroupYts6.Name = "ddlGroupYts6"
        Me.ddlGroupYts6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ddlGroupYts6.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.ddlGroupYts6.Size = New System.Drawing.Size(158, 20)
        Me.ddlGroupYts6.TabIndex = 96
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(17, 49)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(450, 29)
        Me.Label42.TabIndex = 73
        Me.Label42.Text = "Excel formatı için Yts'den 4508,3744 ve 210 nolu raporları excele alınız." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Benzersiz kayıt" &
    "lar için rapordaki ""Takip ID"" alanı kullanılacak."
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
        Me.Label48.Text = "Toplu olarak içeriye alma işlemi için veriyi belirli formatta hazırlamanız gerekme" &
    "ktedir."
        '
        'txtFilePath1Yts6
        '
        Me.txtFilePath1Yts6.Location = New System.Drawing.Point(183, 92)
        Me.txtFilePath1Yts6.Name = "txtFilePath1Yts6"
        Me.txtFilePath1Yts6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFilePath1Yts6.Size = New System.Drawing.Size(296, 20)
        Me.txtFilePath1Yts6.TabIndex = 68
        '
        'btnOkYts6
        '
        Me.btnOkYts6.Location = New System.Drawing.Point(380, 228)
        Me.btnOkYts6.Name = "btnOkYts6"
        Me.btnOkYts6.Size = New System.Drawing.Size(75, 23)
        Me.btnOkYts6.TabIndex = 1
        Me.btnOkYts6.Text = "İçeri Al"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(10, 121)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(167, 13)
        Me.Label49.TabIndex = 149
        Me.Label49.Text = "İletişim Rapor(3744) Dosya Yolu :"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(101, 175)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(76, 13)
        Me.Label50.TabIndex = 74
        Me.Label50.Text = "Hedef Kurum :"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(5, 95)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(172, 13)
        Me.Label51.TabIndex = 52
        Me.Label51.Text = "Derdest Rapor(4508) Dosya Yolu :"
        '
        'XtraTabPage11
        '
        Me.XtraTabPage11.Controls.Add(Me.GroupControl12)
        Me.XtraTabPage11.Name = "XtraTabPage11"
        Me.XtraTabPage11.PageVisible = False
        Me.XtraTabPage11.Size = New System.Drawing.Size(780, 396)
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
        Me.GroupControl12.Size = New System.Drawing.Size(780, 396)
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
        Me.ddlGroupYts7.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.ddlGroupYts7.Size = New System.Drawing.Size(158, 20)
        Me.ddlGroupYts7.TabIndex = 96
        '
        'Label53
        '
        Me.Label53.Location = New System.Drawing.Point(17, 49)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(450, 29)
        Me.Label53.TabIndex = 73
        Me.Label53.Text = "Excel formatı için Yts'den 51 ve 39 nolu raporları excele alınız." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Benzersiz kayıtla" &
    "r için rapordaki ""Servis Dosya ID"" alanı kullanılacak."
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
        Me.Label59.Text = "Toplu olarak içeriye alma işlemi için veriyi belirli formatta hazırlamanız gerekme" &
    "ktedir."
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
        Me.btnOkYts7.Location = New System.Drawing.Point(380, 200)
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
        Me.XtraTabPage12.PageVisible = False
        Me.XtraTabPage12.Size = New System.Drawing.Size(780, 396)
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
        Me.GroupControl13.Size = New System.Drawing.Size(780, 396)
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
        Me.ddlGroupYts8.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.ddlGroupYts8.Size = New System.Drawing.Size(158, 20)
        Me.ddlGroupYts8.TabIndex = 96
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(17, 49)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(450, 29)
        Me.Label58.TabIndex = 73
        Me.Label58.Text = "Excel formatı için Yts'den 3229 ve 3359 nolu raporları excele alınız." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Benzersiz kayıt" &
    "lar için rapordaki ""Servis Dosya ID"" alanı kullanılacak."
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
        Me.Label64.Text = "Toplu olarak içeriye alma işlemi için veriyi belirli formatta hazırlamanız gerekme" &
    "ktedir."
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
        Me.btnOkYts8.Location = New System.Drawing.Point(380, 200)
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
        Me.XtraTabPage10.PageVisible = False
        Me.XtraTabPage10.Size = New System.Drawing.Size(780, 396)
        Me.XtraTabPage10.Text = "Turkasset"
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
        Me.GroupControl11.Size = New System.Drawing.Size(780, 396)
        Me.GroupControl11.TabIndex = 85
        Me.GroupControl11.Text = "Turkaset Dosya Bilgileri"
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
        '
        'ddlGroupTurkaset
        '
        Me.ddlGroupTurkaset.Location = New System.Drawing.Point(183, 144)
        Me.ddlGroupTurkaset.Name = "ddlGroupTurkaset"
        Me.ddlGroupTurkaset.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ddlGroupTurkaset.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.ddlGroupTurkaset.Size = New System.Drawing.Size(158, 20)
        Me.ddlGroupTurkaset.TabIndex = 96
        '
        'Label52
        '
        Me.Label52.Location = New System.Drawing.Point(17, 49)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(450, 29)
        Me.Label52.TabIndex = 73
        Me.Label52.Text = "Excel formatı için Turkasset'den 1125 ve 1185 nolu raporları excele alınız." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Benzersiz ka" &
    "yıtlar için rapordaki ""MusteriNo"" alanı kullanılacak."
        '
        'lblRecordsTurkaset
        '
        Me.lblRecordsTurkaset.Location = New System.Drawing.Point(162, 243)
        Me.lblRecordsTurkaset.Name = "lblRecordsTurkaset"
        Me.lblRecordsTurkaset.Size = New System.Drawing.Size(293, 27)
        Me.lblRecordsTurkaset.TabIndex = 72
        '
        'lnkErrorsTurkaset
        '
        Me.lnkErrorsTurkaset.EditValue = ""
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
        Me.Label54.Text = "Toplu olarak içeriye alma işlemi için veriyi belirli formatta hazırlamanız gerekme" &
    "ktedir."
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
        Me.btnOkTurkaset.Location = New System.Drawing.Point(380, 200)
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
        'ImportPayment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(810, 523)
        Me.Controls.Add(Me.XtraTabPages1)
        Me.Controls.Add(Me.SimpleLabel8)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ImportPayment"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Toplu Ödeme Sözü Girişi"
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
        Me.XtraTabPage1.ResumeLayout(False)
        Me.XtraTabPage4.ResumeLayout(False)
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        Me.GroupControl5.PerformLayout()
        CType(Me.ddlGroupHts.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lnkErrorsHts.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFilePathHts.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage5.ResumeLayout(False)
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl6.ResumeLayout(False)
        Me.GroupControl6.PerformLayout()
        CType(Me.txtFilePathAys4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFilePathAys2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFilePathAys3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ddlGroupAys.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lnkErrorsAys.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFilePathAys1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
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
        Me.XtraTabPage9.ResumeLayout(False)
        CType(Me.GroupControl10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl10.ResumeLayout(False)
        Me.GroupControl10.PerformLayout()
        CType(Me.txtFilePath3Yts6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFilePath2Yts6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ddlGroupYts6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lnkErrorsyts6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFilePath1Yts6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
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
        Me.ResumeLayout(False)

    End Sub

End Class
