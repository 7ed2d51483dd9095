<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EditSmsSettings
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
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtSmsHeader3 = New DevExpress.XtraEditors.TextEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtSmsHeader2 = New DevExpress.XtraEditors.TextEdit()
        Me.ddlEncoding = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtSmsPassword = New DevExpress.XtraEditors.TextEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSmsUserName = New DevExpress.XtraEditors.TextEdit()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtSmsHeader = New DevExpress.XtraEditors.TextEdit()
        Me.Label9 = New System.Windows.Forms.Label()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.txtSmsHeader3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSmsHeader2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ddlEncoding.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSmsPassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSmsUserName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSmsHeader.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(241, 237)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 4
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
        Me.Label21.Text = """Ürünleri Otomatik Entegre Et"" Seçeneği seçildiğinde, Sitenize Entegre edilme" &
    "miş ürünleri her bir ""Entegrasyon Peryodu"" aralığında çekilerek entegre edilir."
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
        Me.GroupControl5.Controls.Add(Me.Label5)
        Me.GroupControl5.Controls.Add(Me.txtSmsHeader3)
        Me.GroupControl5.Controls.Add(Me.Label3)
        Me.GroupControl5.Controls.Add(Me.txtSmsHeader2)
        Me.GroupControl5.Controls.Add(Me.ddlEncoding)
        Me.GroupControl5.Controls.Add(Me.Label4)
        Me.GroupControl5.Controls.Add(Me.txtSmsPassword)
        Me.GroupControl5.Controls.Add(Me.Label2)
        Me.GroupControl5.Controls.Add(Me.txtSmsUserName)
        Me.GroupControl5.Controls.Add(Me.Label7)
        Me.GroupControl5.Controls.Add(Me.txtSmsHeader)
        Me.GroupControl5.Controls.Add(Me.Label9)
        Me.GroupControl5.Location = New System.Drawing.Point(12, 12)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(296, 208)
        Me.GroupControl5.TabIndex = 90
        Me.GroupControl5.Text = "Sms Bilgileri"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(27, 161)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(74, 13)
        Me.Label5.TabIndex = 97
        Me.Label5.Text = "Sms Başlığı 3 :"
        '
        'txtSmsHeader3
        '
        Me.txtSmsHeader3.EditValue = ""
        Me.txtSmsHeader3.Location = New System.Drawing.Point(107, 158)
        Me.txtSmsHeader3.Name = "txtSmsHeader3"
        Me.txtSmsHeader3.Size = New System.Drawing.Size(151, 20)
        Me.txtSmsHeader3.TabIndex = 96
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(27, 135)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(74, 13)
        Me.Label3.TabIndex = 95
        Me.Label3.Text = "Sms Başlığı 2 :"
        '
        'txtSmsHeader2
        '
        Me.txtSmsHeader2.EditValue = ""
        Me.txtSmsHeader2.Location = New System.Drawing.Point(107, 132)
        Me.txtSmsHeader2.Name = "txtSmsHeader2"
        Me.txtSmsHeader2.Size = New System.Drawing.Size(151, 20)
        Me.txtSmsHeader2.TabIndex = 94
        '
        'ddlEncoding
        '
        Me.ddlEncoding.Location = New System.Drawing.Point(107, 83)
        Me.ddlEncoding.Name = "ddlEncoding"
        Me.ddlEncoding.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ddlEncoding.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ddlEncoding.Size = New System.Drawing.Size(99, 20)
        Me.ddlEncoding.TabIndex = 93
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 86)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(98, 13)
        Me.Label4.TabIndex = 92
        Me.Label4.Text = "Gönderim Formatı :"
        '
        'txtSmsPassword
        '
        Me.txtSmsPassword.EditValue = ""
        Me.txtSmsPassword.Location = New System.Drawing.Point(107, 57)
        Me.txtSmsPassword.Name = "txtSmsPassword"
        Me.txtSmsPassword.Size = New System.Drawing.Size(151, 20)
        Me.txtSmsPassword.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(57, 61)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 75
        Me.Label2.Text = "Parola :"
        '
        'txtSmsUserName
        '
        Me.txtSmsUserName.EditValue = ""
        Me.txtSmsUserName.Location = New System.Drawing.Point(107, 31)
        Me.txtSmsUserName.Name = "txtSmsUserName"
        Me.txtSmsUserName.Size = New System.Drawing.Size(151, 20)
        Me.txtSmsUserName.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(27, 112)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(74, 13)
        Me.Label7.TabIndex = 73
        Me.Label7.Text = "Sms Başlığı 1 :"
        '
        'txtSmsHeader
        '
        Me.txtSmsHeader.EditValue = ""
        Me.txtSmsHeader.Location = New System.Drawing.Point(107, 109)
        Me.txtSmsHeader.Name = "txtSmsHeader"
        Me.txtSmsHeader.Size = New System.Drawing.Size(151, 20)
        Me.txtSmsHeader.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(32, 35)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(69, 13)
        Me.Label9.TabIndex = 70
        Me.Label9.Text = "Kullanıcı Adı :"
        '
        'EditSmsSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(328, 263)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.GroupControl5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EditSmsSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sms Ayarları"
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        Me.GroupControl5.PerformLayout()
        CType(Me.txtSmsHeader3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSmsHeader2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ddlEncoding.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSmsPassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSmsUserName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSmsHeader.Properties, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents txtSmsUserName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtSmsHeader As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtSmsPassword As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ddlEncoding As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label5 As Label
    Friend WithEvents txtSmsHeader3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label3 As Label
    Friend WithEvents txtSmsHeader2 As DevExpress.XtraEditors.TextEdit
End Class
