<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EditGsmByTcSettings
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
        btnOk = New DevExpress.XtraEditors.SimpleButton()
        GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Label1 = New Label()
        CheckEdit1 = New DevExpress.XtraEditors.CheckEdit()
        SpinEdit1 = New DevExpress.XtraEditors.SpinEdit()
        Label13 = New Label()
        Label17 = New Label()
        Label20 = New Label()
        Label21 = New Label()
        Label25 = New Label()
        GroupControl5 = New DevExpress.XtraEditors.GroupControl()
        txtPassword = New DevExpress.XtraEditors.TextEdit()
        Label2 = New Label()
        txtUserName = New DevExpress.XtraEditors.TextEdit()
        Label9 = New Label()
        CType(GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        GroupControl3.SuspendLayout()
        CType(CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SpinEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        GroupControl5.SuspendLayout()
        CType(txtPassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(txtUserName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        '
        ' btnOk
        '
        btnOk.Location = New Point(233, 163)
        btnOk.Name = "btnOk"
        btnOk.Size = New Size(75, 23)
        btnOk.TabIndex = 4
        btnOk.Text = "Kaydet"
        '
        ' GroupControl3
        '
        GroupControl3.Controls.Add(Label1)
        GroupControl3.Controls.Add(CheckEdit1)
        GroupControl3.Controls.Add(SpinEdit1)
        GroupControl3.Controls.Add(Label13)
        GroupControl3.Controls.Add(Label17)
        GroupControl3.Controls.Add(Label20)
        GroupControl3.Controls.Add(Label21)
        GroupControl3.Controls.Add(Label25)
        GroupControl3.Location = New Point(3, 3)
        GroupControl3.Name = "GroupControl3"
        GroupControl3.Size = New Size(591, 321)
        GroupControl3.TabIndex = 42
        '
        ' Label1
        '
        Label1.AutoSize = True
        Label1.Location = New Point(50, 31)
        Label1.Name = "Label1"
        Label1.Size = New Size(108, 13)
        Label1.TabIndex = 53
        Label1.Text = "Durumu (Aktif/Pasif) :"
        '
        ' CheckEdit1
        '
        CheckEdit1.Location = New Point(167, 29)
        CheckEdit1.Name = "CheckEdit1"
        CheckEdit1.Properties.Caption = ""
        CheckEdit1.Size = New Size(28, 19)
        CheckEdit1.TabIndex = 52
        '
        ' SpinEdit1
        '
        SpinEdit1.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        SpinEdit1.Location = New Point(167, 54)
        SpinEdit1.Name = "SpinEdit1"
        SpinEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        SpinEdit1.Properties.MaxValue = New Decimal(New Integer() {60, 0, 0, 0})
        SpinEdit1.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        SpinEdit1.Size = New Size(55, 20)
        SpinEdit1.TabIndex = 49
        '
        ' Label13
        '
        Label13.Location = New Point(29, 234)
        Label13.Name = "Label13"
        Label13.Size = New Size(543, 36)
        Label13.TabIndex = 47
        Label13.Text = "2- Ürün Kartına ait Birim tanımları kontrol edilir, Birimler açılmamış ise açılır. Açılmış ise güncel veriler kullanılarak güncellenir."
        '
        ' Label17
        '
        Label17.Location = New Point(29, 190)
        Label17.Name = "Label17"
        Label17.Size = New Size(543, 36)
        Label17.TabIndex = 46
        Label17.Text = "1- Stok Kodları Referans alınarak Yeni açılan ve Güncellenen her Ürün Kartını(Stok Kartını) kontrol eder. Kart açılmamış ise açılır. Açılmış ise güncel veriler kullanılarak güncellenir."
        '
        ' Label20
        '
        Label20.Font = New Font("Tahoma", 8.25F, FontStyle.Bold)
        Label20.Location = New Point(29, 174)
        Label20.Name = "Label20"
        Label20.Size = New Size(400, 16)
        Label20.TabIndex = 45
        Label20.Text = "Entegrasyon Adımları"
        '
        ' Label21
        '
        Label21.Font = New Font("Tahoma", 8.25F, FontStyle.Bold)
        Label21.Location = New Point(10, 122)
        Label21.Name = "Label21"
        Label21.Size = New Size(562, 44)
        Label21.TabIndex = 44
        Label21.Text = """Ürünleri Otomatik Entegre Et"" Seçeneği seçildiğinde, Sitenize Entegre edilmemiş ürünleri her bir ""Entegrasyon Peryodu"" aralığında çekilerek entegre edilir."
        '
        ' Label25
        '
        Label25.AutoSize = True
        Label25.Location = New Point(5, 61)
        Label25.Name = "Label25"
        Label25.Size = New Size(152, 13)
        Label25.TabIndex = 42
        Label25.Text = "Entegrasyon Peryodu(dakika) :"
        '
        ' GroupControl5
        '
        GroupControl5.Controls.Add(txtPassword)
        GroupControl5.Controls.Add(Label2)
        GroupControl5.Controls.Add(txtUserName)
        GroupControl5.Controls.Add(Label9)
        GroupControl5.Location = New Point(12, 12)
        GroupControl5.Name = "GroupControl5"
        GroupControl5.Size = New Size(296, 145)
        GroupControl5.TabIndex = 90
        GroupControl5.Text = "Kullanıcı Bilgileri"
        '
        ' txtPassword
        '
        txtPassword.EditValue = ""
        txtPassword.Location = New Point(107, 78)
        txtPassword.Name = "txtPassword"
        txtPassword.Size = New Size(151, 20)
        txtPassword.TabIndex = 3
        '
        ' Label2
        '
        Label2.AutoSize = True
        Label2.Location = New Point(57, 82)
        Label2.Name = "Label2"
        Label2.Size = New Size(44, 13)
        Label2.TabIndex = 75
        Label2.Text = "Parola :"
        '
        ' txtUserName
        '
        txtUserName.EditValue = ""
        txtUserName.Location = New Point(107, 52)
        txtUserName.Name = "txtUserName"
        txtUserName.Size = New Size(151, 20)
        txtUserName.TabIndex = 2
        '
        ' Label9
        '
        Label9.AutoSize = True
        Label9.Location = New Point(32, 56)
        Label9.Name = "Label9"
        Label9.Size = New Size(69, 13)
        Label9.TabIndex = 70
        Label9.Text = "Kullanıcı Adı :"
        '
        ' EditGsmByTcSettings
        '
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(325, 202)
        Controls.Add(btnOk)
        Controls.Add(GroupControl5)
        FormBorderStyle = FormBorderStyle.FixedSingle
        MaximizeBox = False
        MinimizeBox = False
        Name = "EditGsmByTcSettings"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Tckn'den Gsm Ayarları"
        CType(GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl3.ResumeLayout(False)
        GroupControl3.PerformLayout()
        CType(CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SpinEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl5.ResumeLayout(False)
        GroupControl5.PerformLayout()
        CType(txtPassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(txtUserName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub

    Friend WithEvents btnOk As DevExpress.XtraEditors.SimpleButton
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
    Friend WithEvents txtUserName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label9 As Label
    Friend WithEvents txtPassword As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label2 As Label
End Class
