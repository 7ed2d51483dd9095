<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class EditTcknSmsSettings
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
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
        Me.ddlProvider = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtTcknSmsPassword = New DevExpress.XtraEditors.TextEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtTcknSmsUserName = New DevExpress.XtraEditors.TextEdit()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtVodafoneHeader = New DevExpress.XtraEditors.TextEdit()
        Me.GroupKampanya = New DevExpress.XtraEditors.GroupControl()
        Me.btnOk2 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCreateAvea = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCreateVodafone = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCreateTurkcell = New DevExpress.XtraEditors.SimpleButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtAveaHeader = New DevExpress.XtraEditors.TextEdit()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTurkcellHeader = New DevExpress.XtraEditors.TextEdit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.ddlProvider.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTcknSmsPassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTcknSmsUserName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVodafoneHeader.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupKampanya, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupKampanya.SuspendLayout()
        CType(Me.txtAveaHeader.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTurkcellHeader.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.Label1.Size = New System.Drawing.Size(108, 13)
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
        Me.Label21.Text = """Ürünleri Otomatik Entegre Et"" Seçeneği seçildiğinde, Sitenize Entegre edilmemiş ürü" &
    "nleri her bir ""Entegrasyon Peryodu"" aralığında çekilerek entegre edilir."
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(5, 61)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(152, 13)
        Me.Label25.TabIndex = 42
        Me.Label25.Text = "Entegrasyon Peryodu(dakika) :"
        '
        'GroupControl5
        '
        Me.GroupControl5.Controls.Add(Me.ddlProvider)
        Me.GroupControl5.Controls.Add(Me.Label5)
        Me.GroupControl5.Controls.Add(Me.txtTcknSmsPassword)
        Me.GroupControl5.Controls.Add(Me.Label2)
        Me.GroupControl5.Controls.Add(Me.txtTcknSmsUserName)
        Me.GroupControl5.Controls.Add(Me.Label9)
        Me.GroupControl5.Location = New System.Drawing.Point(12, 12)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(355, 173)
        Me.GroupControl5.TabIndex = 90
        Me.GroupControl5.Text = "Tckn Sms Bilgileri"
        '
        'ddlProvider
        '
        Me.ddlProvider.Location = New System.Drawing.Point(124, 35)
        Me.ddlProvider.Name = "ddlProvider"
        Me.ddlProvider.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ddlProvider.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.ddlProvider.Size = New System.Drawing.Size(114, 20)
        Me.ddlProvider.TabIndex = 95
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(31, 38)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 13)
        Me.Label5.TabIndex = 94
        Me.Label5.Text = "Servis Sağlayıcı :"
        '
        'txtTcknSmsPassword
        '
        Me.txtTcknSmsPassword.EditValue = ""
        Me.txtTcknSmsPassword.Location = New System.Drawing.Point(124, 87)
        Me.txtTcknSmsPassword.Name = "txtTcknSmsPassword"
        Me.txtTcknSmsPassword.Size = New System.Drawing.Size(114, 20)
        Me.txtTcknSmsPassword.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(74, 91)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 75
        Me.Label2.Text = "Parola :"
        '
        'txtTcknSmsUserName
        '
        Me.txtTcknSmsUserName.EditValue = ""
        Me.txtTcknSmsUserName.Location = New System.Drawing.Point(124, 61)
        Me.txtTcknSmsUserName.Name = "txtTcknSmsUserName"
        Me.txtTcknSmsUserName.Size = New System.Drawing.Size(114, 20)
        Me.txtTcknSmsUserName.TabIndex = 2
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(49, 65)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(69, 13)
        Me.Label9.TabIndex = 70
        Me.Label9.Text = "Kullanıcı Adı :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(4, 62)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(114, 13)
        Me.Label7.TabIndex = 73
        Me.Label7.Text = "Vodafone Sms Başlığı :"
        '
        'txtVodafoneHeader
        '
        Me.txtVodafoneHeader.EditValue = ""
        Me.txtVodafoneHeader.Location = New System.Drawing.Point(124, 59)
        Me.txtVodafoneHeader.Name = "txtVodafoneHeader"
        Me.txtVodafoneHeader.Properties.MaxLength = 11
        Me.txtVodafoneHeader.Size = New System.Drawing.Size(114, 20)
        Me.txtVodafoneHeader.TabIndex = 1
        '
        'GroupKampanya
        '
        Me.GroupKampanya.Controls.Add(Me.btnOk2)
        Me.GroupKampanya.Controls.Add(Me.btnCreateAvea)
        Me.GroupKampanya.Controls.Add(Me.btnCreateVodafone)
        Me.GroupKampanya.Controls.Add(Me.btnCreateTurkcell)
        Me.GroupKampanya.Controls.Add(Me.Label3)
        Me.GroupKampanya.Controls.Add(Me.txtAveaHeader)
        Me.GroupKampanya.Controls.Add(Me.Label4)
        Me.GroupKampanya.Controls.Add(Me.txtTurkcellHeader)
        Me.GroupKampanya.Controls.Add(Me.Label7)
        Me.GroupKampanya.Controls.Add(Me.txtVodafoneHeader)
        Me.GroupKampanya.Location = New System.Drawing.Point(12, 191)
        Me.GroupKampanya.Name = "GroupKampanya"
        Me.GroupKampanya.Size = New System.Drawing.Size(355, 153)
        Me.GroupKampanya.TabIndex = 91
        Me.GroupKampanya.Text = "Başlık Bilgileri"
        '
        'btnOk2
        '
        Me.btnOk2.Location = New System.Drawing.Point(163, 111)
        Me.btnOk2.Name = "btnOk2"
        Me.btnOk2.Size = New System.Drawing.Size(75, 23)
        Me.btnOk2.TabIndex = 79
        Me.btnOk2.Text = "Kaydet"
        '
        'btnCreateAvea
        '
        Me.btnCreateAvea.Location = New System.Drawing.Point(244, 84)
        Me.btnCreateAvea.Name = "btnCreateAvea"
        Me.btnCreateAvea.Size = New System.Drawing.Size(97, 22)
        Me.btnCreateAvea.TabIndex = 78
        Me.btnCreateAvea.Text = "Kampanya Oluştur"
        '
        'btnCreateVodafone
        '
        Me.btnCreateVodafone.Location = New System.Drawing.Point(244, 58)
        Me.btnCreateVodafone.Name = "btnCreateVodafone"
        Me.btnCreateVodafone.Size = New System.Drawing.Size(97, 22)
        Me.btnCreateVodafone.TabIndex = 77
        Me.btnCreateVodafone.Text = "Kampanya Oluştur"
        '
        'btnCreateTurkcell
        '
        Me.btnCreateTurkcell.Location = New System.Drawing.Point(244, 32)
        Me.btnCreateTurkcell.Name = "btnCreateTurkcell"
        Me.btnCreateTurkcell.Size = New System.Drawing.Size(97, 22)
        Me.btnCreateTurkcell.TabIndex = 76
        Me.btnCreateTurkcell.Text = "Kampanya Oluştur"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(25, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(93, 13)
        Me.Label3.TabIndex = 75
        Me.Label3.Text = "Avea Sms Başlığı :"
        '
        'txtAveaHeader
        '
        Me.txtAveaHeader.EditValue = ""
        Me.txtAveaHeader.Location = New System.Drawing.Point(124, 85)
        Me.txtAveaHeader.Name = "txtAveaHeader"
        Me.txtAveaHeader.Properties.MaxLength = 11
        Me.txtAveaHeader.Size = New System.Drawing.Size(114, 20)
        Me.txtAveaHeader.TabIndex = 74
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(14, 36)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 13)
        Me.Label4.TabIndex = 73
        Me.Label4.Text = "Turkcell Sms Başlığı :"
        '
        'txtTurkcellHeader
        '
        Me.txtTurkcellHeader.EditValue = ""
        Me.txtTurkcellHeader.Location = New System.Drawing.Point(124, 33)
        Me.txtTurkcellHeader.Name = "txtTurkcellHeader"
        Me.txtTurkcellHeader.Properties.MaxLength = 11
        Me.txtTurkcellHeader.Size = New System.Drawing.Size(114, 20)
        Me.txtTurkcellHeader.TabIndex = 1
        '
        'EditTcknSmsSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(382, 356)
        Me.Controls.Add(Me.GroupKampanya)
        Me.Controls.Add(Me.GroupControl5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EditTcknSmsSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tckn Sms Ayarları"
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        Me.GroupControl5.PerformLayout()
        CType(Me.ddlProvider.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTcknSmsPassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTcknSmsUserName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVodafoneHeader.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupKampanya, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupKampanya.ResumeLayout(False)
        Me.GroupKampanya.PerformLayout()
        CType(Me.txtAveaHeader.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTurkcellHeader.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label1 As Label
    Friend WithEvents CheckEdit1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents SpinEdit1 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Label13 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtTcknSmsUserName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label7 As Label
    Friend WithEvents txtVodafoneHeader As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label9 As Label
    Friend WithEvents txtTcknSmsPassword As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label2 As Label
    Friend WithEvents GroupKampanya As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label3 As Label
    Friend WithEvents txtAveaHeader As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label4 As Label
    Friend WithEvents txtTurkcellHeader As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnCreateAvea As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCreateVodafone As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCreateTurkcell As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnOk2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ddlProvider As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label5 As Label
End Class
