<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EditCrmSettings
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnOk = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CheckEdit1 = New DevExpress.XtraEditors.CheckEdit()
        Me.SpinEdit1 = New DevExpress.XtraEditors.SpinEdit()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtCompanyName = New DevExpress.XtraEditors.TextEdit()
        Me.chkPromiseAgent = New DevExpress.XtraEditors.CheckEdit()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.chkForceNotes = New DevExpress.XtraEditors.CheckEdit()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtFormVersion = New DevExpress.XtraEditors.TextEdit()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.chkCrmOutgoingStartEvent = New DevExpress.XtraEditors.CheckEdit()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.chkCrmOutgoingEndEvent = New DevExpress.XtraEditors.CheckEdit()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.chkCrmOutgoingCanceledEvent = New DevExpress.XtraEditors.CheckEdit()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.chkCrmOutgoingBusyEvent = New DevExpress.XtraEditors.CheckEdit()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.chkCrmOutgoingErrorEvent = New DevExpress.XtraEditors.CheckEdit()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.chkCrmOutgoingRingingEvent = New DevExpress.XtraEditors.CheckEdit()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.chkCrmIncomingStartEvent = New DevExpress.XtraEditors.CheckEdit()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.chkCrmIncomingEndEvent = New DevExpress.XtraEditors.CheckEdit()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.chkCrmIncomingCanceledEvent = New DevExpress.XtraEditors.CheckEdit()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.chkCrmIncomingBusyEvent = New DevExpress.XtraEditors.CheckEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chkCrmIncomingErrorEvent = New DevExpress.XtraEditors.CheckEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkCrmIncomingRingingEvent = New DevExpress.XtraEditors.CheckEdit()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCrmApplicationPath = New DevExpress.XtraEditors.TextEdit()
        Me.ddlFiles = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label52 = New System.Windows.Forms.Label()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.txtCompanyName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPromiseAgent.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkForceNotes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFormVersion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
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
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.txtCrmApplicationPath.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ddlFiles.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(322, 440)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 2
        Me.btnOk.Text = "Kaydet"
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
        Me.Label17.Text = "1- Stok Kodları Referans alınarak Yeni açılan ve Güncellenen her Ürün Kartını(Stok" &
    " Kartını) kontrol eder. Kart açılmamış ise açılır. Açılmış ise güncel veriler kull" &
    "anılarak güncellenir."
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
        Me.Label21.Text = """Ürünleri Otomatik Entegre Et"" Seçeneği seçildiğinde, Sitenize Entegre edilmemiş ürün" &
    "leri her bir ""Entegrasyon Peryodu"" aralığında çekilerek entegre edilir."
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
        'GroupControl5
        '
        Me.GroupControl5.Controls.Add(Me.ddlFiles)
        Me.GroupControl5.Controls.Add(Me.Label52)
        Me.GroupControl5.Controls.Add(Me.Label22)
        Me.GroupControl5.Controls.Add(Me.txtCompanyName)
        Me.GroupControl5.Controls.Add(Me.chkPromiseAgent)
        Me.GroupControl5.Controls.Add(Me.Label19)
        Me.GroupControl5.Controls.Add(Me.chkForceNotes)
        Me.GroupControl5.Controls.Add(Me.Label6)
        Me.GroupControl5.Controls.Add(Me.Label7)
        Me.GroupControl5.Controls.Add(Me.txtFormVersion)
        Me.GroupControl5.Location = New System.Drawing.Point(12, 12)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(383, 166)
        Me.GroupControl5.TabIndex = 90
        Me.GroupControl5.Text = "Selviren Crm Ayarları"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(124, 26)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(90, 13)
        Me.Label22.TabIndex = 108
        Me.Label22.Text = "Firma Lisans Adı :"
        '
        'txtCompanyName
        '
        Me.txtCompanyName.EditValue = ""
        Me.txtCompanyName.Location = New System.Drawing.Point(220, 23)
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.txtCompanyName.Size = New System.Drawing.Size(107, 20)
        Me.txtCompanyName.TabIndex = 109
        '
        'chkPromiseAgent
        '
        Me.chkPromiseAgent.Location = New System.Drawing.Point(220, 93)
        Me.chkPromiseAgent.Name = "chkPromiseAgent"
        Me.chkPromiseAgent.Properties.Caption = ""
        Me.chkPromiseAgent.Size = New System.Drawing.Size(24, 19)
        Me.chkPromiseAgent.TabIndex = 107
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(0, 96)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(214, 13)
        Me.Label19.TabIndex = 106
        Me.Label19.Text = "Ödeme Sözünü Alan Agent'a Föy'ü Göster :"
        '
        'chkForceNotes
        '
        Me.chkForceNotes.Location = New System.Drawing.Point(220, 69)
        Me.chkForceNotes.Name = "chkForceNotes"
        Me.chkForceNotes.Properties.Caption = ""
        Me.chkForceNotes.Size = New System.Drawing.Size(24, 19)
        Me.chkForceNotes.TabIndex = 105
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(118, 72)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 13)
        Me.Label6.TabIndex = 75
        Me.Label6.Text = "Not Almaya Zorla :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(126, 51)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(88, 13)
        Me.Label7.TabIndex = 73
        Me.Label7.Text = "Form Versiyonu :"
        '
        'txtFormVersion
        '
        Me.txtFormVersion.EditValue = ""
        Me.txtFormVersion.Location = New System.Drawing.Point(220, 49)
        Me.txtFormVersion.Name = "txtFormVersion"
        Me.txtFormVersion.Size = New System.Drawing.Size(50, 20)
        Me.txtFormVersion.TabIndex = 74
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.chkCrmOutgoingStartEvent)
        Me.GroupControl1.Controls.Add(Me.Label11)
        Me.GroupControl1.Controls.Add(Me.chkCrmOutgoingEndEvent)
        Me.GroupControl1.Controls.Add(Me.Label12)
        Me.GroupControl1.Controls.Add(Me.chkCrmOutgoingCanceledEvent)
        Me.GroupControl1.Controls.Add(Me.Label14)
        Me.GroupControl1.Controls.Add(Me.chkCrmOutgoingBusyEvent)
        Me.GroupControl1.Controls.Add(Me.Label15)
        Me.GroupControl1.Controls.Add(Me.chkCrmOutgoingErrorEvent)
        Me.GroupControl1.Controls.Add(Me.Label16)
        Me.GroupControl1.Controls.Add(Me.chkCrmOutgoingRingingEvent)
        Me.GroupControl1.Controls.Add(Me.Label18)
        Me.GroupControl1.Controls.Add(Me.chkCrmIncomingStartEvent)
        Me.GroupControl1.Controls.Add(Me.Label10)
        Me.GroupControl1.Controls.Add(Me.chkCrmIncomingEndEvent)
        Me.GroupControl1.Controls.Add(Me.Label9)
        Me.GroupControl1.Controls.Add(Me.chkCrmIncomingCanceledEvent)
        Me.GroupControl1.Controls.Add(Me.Label8)
        Me.GroupControl1.Controls.Add(Me.chkCrmIncomingBusyEvent)
        Me.GroupControl1.Controls.Add(Me.Label5)
        Me.GroupControl1.Controls.Add(Me.chkCrmIncomingErrorEvent)
        Me.GroupControl1.Controls.Add(Me.Label3)
        Me.GroupControl1.Controls.Add(Me.chkCrmIncomingRingingEvent)
        Me.GroupControl1.Controls.Add(Me.Label4)
        Me.GroupControl1.Location = New System.Drawing.Point(12, 251)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(385, 183)
        Me.GroupControl1.TabIndex = 91
        Me.GroupControl1.Text = "Telefon Çağrı Entegrasyonu(Crm/H. Otomasyonu)"
        '
        'chkCrmOutgoingStartEvent
        '
        Me.chkCrmOutgoingStartEvent.Location = New System.Drawing.Point(266, 54)
        Me.chkCrmOutgoingStartEvent.Name = "chkCrmOutgoingStartEvent"
        Me.chkCrmOutgoingStartEvent.Properties.Caption = ""
        Me.chkCrmOutgoingStartEvent.Size = New System.Drawing.Size(28, 19)
        Me.chkCrmOutgoingStartEvent.TabIndex = 128
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(155, 56)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(105, 13)
        Me.Label11.TabIndex = 127
        Me.Label11.Text = "Giden Çağrı Başladı :"
        '
        'chkCrmOutgoingEndEvent
        '
        Me.chkCrmOutgoingEndEvent.Location = New System.Drawing.Point(266, 76)
        Me.chkCrmOutgoingEndEvent.Name = "chkCrmOutgoingEndEvent"
        Me.chkCrmOutgoingEndEvent.Properties.Caption = ""
        Me.chkCrmOutgoingEndEvent.Size = New System.Drawing.Size(28, 19)
        Me.chkCrmOutgoingEndEvent.TabIndex = 126
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(170, 78)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(90, 13)
        Me.Label12.TabIndex = 125
        Me.Label12.Text = "Giden Çağrı Bitti :"
        '
        'chkCrmOutgoingCanceledEvent
        '
        Me.chkCrmOutgoingCanceledEvent.Location = New System.Drawing.Point(266, 99)
        Me.chkCrmOutgoingCanceledEvent.Name = "chkCrmOutgoingCanceledEvent"
        Me.chkCrmOutgoingCanceledEvent.Properties.Caption = ""
        Me.chkCrmOutgoingCanceledEvent.Size = New System.Drawing.Size(28, 19)
        Me.chkCrmOutgoingCanceledEvent.TabIndex = 124
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(166, 101)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(94, 13)
        Me.Label14.TabIndex = 123
        Me.Label14.Text = "Giden Çağrı İptal :"
        '
        'chkCrmOutgoingBusyEvent
        '
        Me.chkCrmOutgoingBusyEvent.Location = New System.Drawing.Point(266, 121)
        Me.chkCrmOutgoingBusyEvent.Name = "chkCrmOutgoingBusyEvent"
        Me.chkCrmOutgoingBusyEvent.Properties.Caption = ""
        Me.chkCrmOutgoingBusyEvent.Size = New System.Drawing.Size(28, 19)
        Me.chkCrmOutgoingBusyEvent.TabIndex = 122
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(155, 123)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(105, 13)
        Me.Label15.TabIndex = 121
        Me.Label15.Text = "Giden Çağrı Meşgul :"
        '
        'chkCrmOutgoingErrorEvent
        '
        Me.chkCrmOutgoingErrorEvent.Location = New System.Drawing.Point(266, 146)
        Me.chkCrmOutgoingErrorEvent.Name = "chkCrmOutgoingErrorEvent"
        Me.chkCrmOutgoingErrorEvent.Properties.Caption = ""
        Me.chkCrmOutgoingErrorEvent.Size = New System.Drawing.Size(28, 19)
        Me.chkCrmOutgoingErrorEvent.TabIndex = 120
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(165, 148)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(95, 13)
        Me.Label16.TabIndex = 119
        Me.Label16.Text = "Giden Çağrı Hata :"
        '
        'chkCrmOutgoingRingingEvent
        '
        Me.chkCrmOutgoingRingingEvent.Location = New System.Drawing.Point(266, 29)
        Me.chkCrmOutgoingRingingEvent.Name = "chkCrmOutgoingRingingEvent"
        Me.chkCrmOutgoingRingingEvent.Properties.Caption = ""
        Me.chkCrmOutgoingRingingEvent.Size = New System.Drawing.Size(28, 19)
        Me.chkCrmOutgoingRingingEvent.TabIndex = 118
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(155, 31)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(105, 13)
        Me.Label18.TabIndex = 117
        Me.Label18.Text = "Giden Çağrı Çalıyor :"
        '
        'chkCrmIncomingStartEvent
        '
        Me.chkCrmIncomingStartEvent.Location = New System.Drawing.Point(123, 54)
        Me.chkCrmIncomingStartEvent.Name = "chkCrmIncomingStartEvent"
        Me.chkCrmIncomingStartEvent.Properties.Caption = ""
        Me.chkCrmIncomingStartEvent.Size = New System.Drawing.Size(26, 19)
        Me.chkCrmIncomingStartEvent.TabIndex = 116
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 56)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(105, 13)
        Me.Label10.TabIndex = 115
        Me.Label10.Text = "Gelen Çağrı Başladı :"
        '
        'chkCrmIncomingEndEvent
        '
        Me.chkCrmIncomingEndEvent.Location = New System.Drawing.Point(123, 76)
        Me.chkCrmIncomingEndEvent.Name = "chkCrmIncomingEndEvent"
        Me.chkCrmIncomingEndEvent.Properties.Caption = ""
        Me.chkCrmIncomingEndEvent.Size = New System.Drawing.Size(26, 19)
        Me.chkCrmIncomingEndEvent.TabIndex = 114
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(27, 78)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(90, 13)
        Me.Label9.TabIndex = 113
        Me.Label9.Text = "Gelen Çağrı Bitti :"
        '
        'chkCrmIncomingCanceledEvent
        '
        Me.chkCrmIncomingCanceledEvent.Location = New System.Drawing.Point(123, 99)
        Me.chkCrmIncomingCanceledEvent.Name = "chkCrmIncomingCanceledEvent"
        Me.chkCrmIncomingCanceledEvent.Properties.Caption = ""
        Me.chkCrmIncomingCanceledEvent.Size = New System.Drawing.Size(26, 19)
        Me.chkCrmIncomingCanceledEvent.TabIndex = 112
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(23, 101)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(94, 13)
        Me.Label8.TabIndex = 111
        Me.Label8.Text = "Gelen Çağrı İptal :"
        '
        'chkCrmIncomingBusyEvent
        '
        Me.chkCrmIncomingBusyEvent.Location = New System.Drawing.Point(123, 121)
        Me.chkCrmIncomingBusyEvent.Name = "chkCrmIncomingBusyEvent"
        Me.chkCrmIncomingBusyEvent.Properties.Caption = ""
        Me.chkCrmIncomingBusyEvent.Size = New System.Drawing.Size(26, 19)
        Me.chkCrmIncomingBusyEvent.TabIndex = 110
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 123)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(105, 13)
        Me.Label5.TabIndex = 109
        Me.Label5.Text = "Gelen Çağrı Meşgul :"
        '
        'chkCrmIncomingErrorEvent
        '
        Me.chkCrmIncomingErrorEvent.Location = New System.Drawing.Point(123, 146)
        Me.chkCrmIncomingErrorEvent.Name = "chkCrmIncomingErrorEvent"
        Me.chkCrmIncomingErrorEvent.Properties.Caption = ""
        Me.chkCrmIncomingErrorEvent.Size = New System.Drawing.Size(26, 19)
        Me.chkCrmIncomingErrorEvent.TabIndex = 108
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(22, 148)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(95, 13)
        Me.Label3.TabIndex = 107
        Me.Label3.Text = "Gelen Çağrı Hata :"
        '
        'chkCrmIncomingRingingEvent
        '
        Me.chkCrmIncomingRingingEvent.Location = New System.Drawing.Point(123, 29)
        Me.chkCrmIncomingRingingEvent.Name = "chkCrmIncomingRingingEvent"
        Me.chkCrmIncomingRingingEvent.Properties.Caption = ""
        Me.chkCrmIncomingRingingEvent.Size = New System.Drawing.Size(26, 19)
        Me.chkCrmIncomingRingingEvent.TabIndex = 106
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(105, 13)
        Me.Label4.TabIndex = 73
        Me.Label4.Text = "Gelen Çağrı Çalıyor :"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.Label2)
        Me.GroupControl2.Controls.Add(Me.txtCrmApplicationPath)
        Me.GroupControl2.Location = New System.Drawing.Point(12, 184)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(385, 61)
        Me.GroupControl2.TabIndex = 92
        Me.GroupControl2.Text = "Hukuk Otomasyon Programı"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(40, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 13)
        Me.Label2.TabIndex = 73
        Me.Label2.Text = "Program Yolu :"
        '
        'txtCrmApplicationPath
        '
        Me.txtCrmApplicationPath.EditValue = ""
        Me.txtCrmApplicationPath.Location = New System.Drawing.Point(123, 26)
        Me.txtCrmApplicationPath.Name = "txtCrmApplicationPath"
        Me.txtCrmApplicationPath.Size = New System.Drawing.Size(241, 20)
        Me.txtCrmApplicationPath.TabIndex = 74
        '
        'ddlFiles
        '
        Me.ddlFiles.Location = New System.Drawing.Point(220, 113)
        Me.ddlFiles.Name = "ddlFiles"
        Me.ddlFiles.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ddlFiles.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ddlFiles.Size = New System.Drawing.Size(88, 20)
        Me.ddlFiles.TabIndex = 116
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(147, 116)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(65, 13)
        Me.Label52.TabIndex = 117
        Me.Label52.Text = "Föy Yetkisi :"
        '
        'EditCrmSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(409, 477)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.GroupControl5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EditCrmSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Crm Ayarları"
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        Me.GroupControl5.PerformLayout()
        CType(Me.txtCompanyName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPromiseAgent.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkForceNotes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFormVersion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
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
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.txtCrmApplicationPath.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ddlFiles.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnOk As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CheckEdit1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents SpinEdit1 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtFormVersion As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCrmApplicationPath As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkForceNotes As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkCrmIncomingRingingEvent As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkCrmIncomingStartEvent As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents chkCrmIncomingEndEvent As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents chkCrmIncomingCanceledEvent As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents chkCrmIncomingBusyEvent As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkCrmIncomingErrorEvent As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkCrmOutgoingStartEvent As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents chkCrmOutgoingEndEvent As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents chkCrmOutgoingCanceledEvent As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents chkCrmOutgoingBusyEvent As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents chkCrmOutgoingErrorEvent As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents chkCrmOutgoingRingingEvent As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents chkPromiseAgent As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label22 As Label
    Friend WithEvents txtCompanyName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ddlFiles As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label52 As Label
End Class
