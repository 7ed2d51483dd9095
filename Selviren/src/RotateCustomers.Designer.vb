<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RotateCustomers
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
        Me.SimpleLabel8 = New System.Windows.Forms.Label
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.Label1 = New System.Windows.Forms.Label
        Me.CheckEdit1 = New DevExpress.XtraEditors.CheckEdit
        Me.SpinEdit1 = New DevExpress.XtraEditors.SpinEdit
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.GroupStep1 = New DevExpress.XtraEditors.GroupControl
        Me.chkTCNo = New DevExpress.XtraEditors.CheckEdit
        Me.chkMusteriNo = New DevExpress.XtraEditors.CheckEdit
        Me.lstAgents = New DevExpress.XtraEditors.CheckedListBoxControl
        Me.btnRotate = New DevExpress.XtraEditors.SimpleButton
        Me.lblStatus = New System.Windows.Forms.Label
        Me.lnkErrors = New DevExpress.XtraEditors.HyperLinkEdit
        Me.Label2 = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.lblFileCount = New System.Windows.Forms.Label
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.txtAgent = New DevExpress.XtraEditors.TextEdit
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnRotate2 = New DevExpress.XtraEditors.SimpleButton
        Me.lblStatus2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupStep1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupStep1.SuspendLayout()
        CType(Me.chkTCNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMusteriNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstAgents, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lnkErrors.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.txtAgent.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SimpleLabel8
        '
        Me.SimpleLabel8.Location = New System.Drawing.Point(5, 9)
        Me.SimpleLabel8.Name = "SimpleLabel8"
        Me.SimpleLabel8.Size = New System.Drawing.Size(355, 18)
        Me.SimpleLabel8.TabIndex = 40
        Me.SimpleLabel8.Text = "Toplu olarak föyleri agentlara atayabileceğiniz yardımcı ekrandır."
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
        Me.SpinEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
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
        Me.Label21.Text = """Ürünleri Otomatik Entegre Et"" " & _
            "Seçeneği seçildiğinde, Sitenize Entegre edilmemiş ürünleri her bir ""Entegrasyon " & _
            "Peryodu"" aralığında çekilerek entegre edilir."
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
        'GroupStep1
        '
        Me.GroupStep1.Controls.Add(Me.chkTCNo)
        Me.GroupStep1.Controls.Add(Me.chkMusteriNo)
        Me.GroupStep1.Controls.Add(Me.lstAgents)
        Me.GroupStep1.Controls.Add(Me.btnRotate)
        Me.GroupStep1.Controls.Add(Me.lblStatus)
        Me.GroupStep1.Controls.Add(Me.lnkErrors)
        Me.GroupStep1.Controls.Add(Me.Label2)
        Me.GroupStep1.Location = New System.Drawing.Point(3, 3)
        Me.GroupStep1.Name = "GroupStep1"
        Me.GroupStep1.Size = New System.Drawing.Size(340, 377)
        Me.GroupStep1.TabIndex = 82
        Me.GroupStep1.Text = "Atama Bilgileri"
        '
        'chkTCNo
        '
        Me.chkTCNo.Location = New System.Drawing.Point(11, 301)
        Me.chkTCNo.Name = "chkTCNo"
        Me.chkTCNo.Properties.Caption = "T.C. numarası aynı olan föyleri aynı agenta ata"
        Me.chkTCNo.Size = New System.Drawing.Size(260, 19)
        Me.chkTCNo.TabIndex = 120
        '
        'chkMusteriNo
        '
        Me.chkMusteriNo.Location = New System.Drawing.Point(11, 276)
        Me.chkMusteriNo.Name = "chkMusteriNo"
        Me.chkMusteriNo.Properties.Caption = "Müşteri numarası aynı olan föyleri aynı agenta ata"
        Me.chkMusteriNo.Size = New System.Drawing.Size(260, 19)
        Me.chkMusteriNo.TabIndex = 119
        '
        'lstAgents
        '
        Me.lstAgents.CheckOnClick = True
        Me.lstAgents.Location = New System.Drawing.Point(8, 57)
        Me.lstAgents.Name = "lstAgents"
        Me.lstAgents.Size = New System.Drawing.Size(300, 213)
        Me.lstAgents.TabIndex = 85
        '
        'btnRotate
        '
        Me.btnRotate.Enabled = False
        Me.btnRotate.Location = New System.Drawing.Point(215, 349)
        Me.btnRotate.Name = "btnRotate"
        Me.btnRotate.Size = New System.Drawing.Size(93, 23)
        Me.btnRotate.TabIndex = 74
        Me.btnRotate.Text = "Dosyaları Ata"
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(8, 325)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(300, 21)
        Me.lblStatus.TabIndex = 84
        '
        'lnkErrors
        '
        Me.lnkErrors.EditValue = ""
        Me.lnkErrors.Location = New System.Drawing.Point(103, 151)
        Me.lnkErrors.Name = "lnkErrors"
        Me.lnkErrors.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lnkErrors.Properties.Appearance.Options.UseBackColor = True
        Me.lnkErrors.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lnkErrors.Size = New System.Drawing.Size(293, 18)
        Me.lnkErrors.TabIndex = 71
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(5, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(291, 21)
        Me.Label2.TabIndex = 70
        Me.Label2.Text = "Atama Yapılacak Agentları Seçiniz"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.DefaultExt = "xlsx"
        Me.OpenFileDialog1.Filter = "Excel Files|*.xlsx"
        '
        'lblFileCount
        '
        Me.lblFileCount.Location = New System.Drawing.Point(5, 27)
        Me.lblFileCount.Name = "lblFileCount"
        Me.lblFileCount.Size = New System.Drawing.Size(355, 21)
        Me.lblFileCount.TabIndex = 83
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Location = New System.Drawing.Point(8, 68)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(352, 413)
        Me.XtraTabControl1.TabIndex = 84
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.GroupStep1)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(346, 385)
        Me.XtraTabPage1.Text = "Agent"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.GroupControl1)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(346, 385)
        Me.XtraTabPage2.Text = "Diğer"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.txtAgent)
        Me.GroupControl1.Controls.Add(Me.Label5)
        Me.GroupControl1.Controls.Add(Me.btnRotate2)
        Me.GroupControl1.Controls.Add(Me.lblStatus2)
        Me.GroupControl1.Controls.Add(Me.Label4)
        Me.GroupControl1.Location = New System.Drawing.Point(7, 4)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(333, 376)
        Me.GroupControl1.TabIndex = 83
        Me.GroupControl1.Text = "Atama Bilgileri"
        '
        'txtAgent
        '
        Me.txtAgent.EditValue = ""
        Me.txtAgent.Location = New System.Drawing.Point(67, 56)
        Me.txtAgent.Name = "txtAgent"
        Me.txtAgent.Size = New System.Drawing.Size(64, 20)
        Me.txtAgent.TabIndex = 86
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(18, 59)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 13)
        Me.Label5.TabIndex = 85
        Me.Label5.Text = "Agent :"
        '
        'btnRotate2
        '
        Me.btnRotate2.Enabled = False
        Me.btnRotate2.Location = New System.Drawing.Point(217, 348)
        Me.btnRotate2.Name = "btnRotate2"
        Me.btnRotate2.Size = New System.Drawing.Size(93, 23)
        Me.btnRotate2.TabIndex = 74
        Me.btnRotate2.Text = "Dosyaları Ata"
        '
        'lblStatus2
        '
        Me.lblStatus2.Location = New System.Drawing.Point(18, 324)
        Me.lblStatus2.Name = "lblStatus2"
        Me.lblStatus2.Size = New System.Drawing.Size(292, 21)
        Me.lblStatus2.TabIndex = 84
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(5, 28)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(291, 21)
        Me.Label4.TabIndex = 70
        Me.Label4.Text = "Atama yapılacak Agent numarasını yazınız"
        '
        'RotateCustomers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(370, 493)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.lblFileCount)
        Me.Controls.Add(Me.SimpleLabel8)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RotateCustomers"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Föy Atama Sihirbazı"
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupStep1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupStep1.ResumeLayout(False)
        CType(Me.chkTCNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMusteriNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstAgents, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lnkErrors.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        Me.XtraTabPage2.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.txtAgent.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SimpleLabel8 As System.Windows.Forms.Label
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CheckEdit1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents SpinEdit1 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents GroupStep1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lnkErrors As DevExpress.XtraEditors.HyperLinkEdit
    Friend WithEvents btnRotate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblFileCount As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lstAgents As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents btnRotate2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblStatus2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtAgent As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkMusteriNo As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkTCNo As DevExpress.XtraEditors.CheckEdit
End Class
