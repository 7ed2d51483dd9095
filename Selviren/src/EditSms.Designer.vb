<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EditSms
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
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.ddlHeaders = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.lblKreditInfo = New System.Windows.Forms.Label()
        Me.lblLenInfo = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtName = New DevExpress.XtraEditors.TextEdit()
        Me.ddlfixed = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtMessage = New DevExpress.XtraEditors.MemoEdit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.ddlHeaders.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ddlfixed.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMessage.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(226, 360)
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
        Me.Label13.Text = "2- Ürün Kartına ait Birim tanımları kontrol edilir, Birimler açılmamış ise açıları" & _
    "r. Açılmış ise güncel veriler kullanılarak güncellenir."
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
        Me.Label21.Text = """Ürünleri Otomatik Entegre Et"" Seçeneği seçildiğinde, Sitenize Entegre edilmemiş ü" & _
    "rünleri her bir ""Entegrasyon Peryodu"" aralığında çekilerek entegre edilir."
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
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(307, 360)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 83
        Me.btnCancel.Text = "Kapat"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(31, 89)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 13)
        Me.Label2.TabIndex = 85
        Me.Label2.Text = "Mesaj :"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.ddlHeaders)
        Me.PanelControl1.Controls.Add(Me.Label52)
        Me.PanelControl1.Controls.Add(Me.lblKreditInfo)
        Me.PanelControl1.Controls.Add(Me.lblLenInfo)
        Me.PanelControl1.Controls.Add(Me.Label5)
        Me.PanelControl1.Controls.Add(Me.Label4)
        Me.PanelControl1.Controls.Add(Me.txtName)
        Me.PanelControl1.Controls.Add(Me.ddlfixed)
        Me.PanelControl1.Controls.Add(Me.Label3)
        Me.PanelControl1.Controls.Add(Me.txtMessage)
        Me.PanelControl1.Controls.Add(Me.Label2)
        Me.PanelControl1.Location = New System.Drawing.Point(5, 5)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(377, 349)
        Me.PanelControl1.TabIndex = 87
        '
        'ddlHeaders
        '
        Me.ddlHeaders.Location = New System.Drawing.Point(79, 63)
        Me.ddlHeaders.Name = "ddlHeaders"
        Me.ddlHeaders.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ddlHeaders.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ddlHeaders.Size = New System.Drawing.Size(149, 20)
        Me.ddlHeaders.TabIndex = 116
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(34, 66)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(40, 13)
        Me.Label52.TabIndex = 117
        Me.Label52.Text = "Başlık :"
        '
        'lblKreditInfo
        '
        Me.lblKreditInfo.AutoSize = True
        Me.lblKreditInfo.Location = New System.Drawing.Point(145, 282)
        Me.lblKreditInfo.Name = "lblKreditInfo"
        Me.lblKreditInfo.Size = New System.Drawing.Size(85, 13)
        Me.lblKreditInfo.TabIndex = 93
        Me.lblKreditInfo.Text = "Mesaj Kredisi : 0"
        '
        'lblLenInfo
        '
        Me.lblLenInfo.AutoSize = True
        Me.lblLenInfo.Location = New System.Drawing.Point(249, 282)
        Me.lblLenInfo.Name = "lblLenInfo"
        Me.lblLenInfo.Size = New System.Drawing.Size(98, 13)
        Me.lblLenInfo.TabIndex = 92
        Me.lblLenInfo.Text = "Mesaj Uzunluğu : 0"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(5, 321)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(154, 13)
        Me.Label5.TabIndex = 91
        Me.Label5.Text = "Değişkenler : [FileNo] , [Name]"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(37, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(36, 13)
        Me.Label4.TabIndex = 90
        Me.Label4.Text = "Kilitliı :"
        '
        'txtName
        '
        Me.txtName.EditValue = ""
        Me.txtName.Location = New System.Drawing.Point(79, 11)
        Me.txtName.Name = "txtName"
        Me.txtName.Properties.MaxLength = 45
        Me.txtName.Size = New System.Drawing.Size(151, 20)
        Me.txtName.TabIndex = 1
        '
        'ddlfixed
        '
        Me.ddlfixed.Location = New System.Drawing.Point(79, 37)
        Me.ddlfixed.Name = "ddlfixed"
        Me.ddlfixed.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ddlfixed.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ddlfixed.Size = New System.Drawing.Size(100, 20)
        Me.ddlfixed.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        Me.Label3.TabIndex = 87
        Me.Label3.Text = "Mesaj Adı :"
        '
        'txtMessage
        '
        Me.txtMessage.EditValue = ""
        Me.txtMessage.Location = New System.Drawing.Point(78, 89)
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.Properties.MaxLength = 480
        Me.txtMessage.Properties.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtMessage.Size = New System.Drawing.Size(293, 183)
        Me.txtMessage.TabIndex = 3
        '
        'EditSms
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(394, 389)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EditSms"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sms Mesajı Düzenle"
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.ddlHeaders.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ddlfixed.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMessage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents txtMessage As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ddlfixed As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblKreditInfo As System.Windows.Forms.Label
    Friend WithEvents lblLenInfo As System.Windows.Forms.Label
    Friend WithEvents ddlHeaders As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label52 As System.Windows.Forms.Label
End Class
