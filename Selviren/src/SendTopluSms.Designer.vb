<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SendTopluSms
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
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.txtHeader = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.lblKreditInfo = New System.Windows.Forms.Label()
        Me.lblLenInfo = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ddlSms = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtMessage = New DevExpress.XtraEditors.MemoEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.txtHeader.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ddlSms.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMessage.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(226, 360)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 4
        Me.btnOk.Text = "Gönder"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(307, 360)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Vazgeç"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.lblMsg)
        Me.PanelControl1.Controls.Add(Me.txtHeader)
        Me.PanelControl1.Controls.Add(Me.Label52)
        Me.PanelControl1.Controls.Add(Me.lblKreditInfo)
        Me.PanelControl1.Controls.Add(Me.lblLenInfo)
        Me.PanelControl1.Controls.Add(Me.Label5)
        Me.PanelControl1.Controls.Add(Me.ddlSms)
        Me.PanelControl1.Controls.Add(Me.Label3)
        Me.PanelControl1.Controls.Add(Me.txtMessage)
        Me.PanelControl1.Controls.Add(Me.Label2)
        Me.PanelControl1.Location = New System.Drawing.Point(5, 5)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(377, 349)
        Me.PanelControl1.TabIndex = 87
        '
        'lblMsg
        '
        Me.lblMsg.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblMsg.Location = New System.Drawing.Point(10, 8)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(360, 16)
        Me.lblMsg.TabIndex = 118
        Me.lblMsg.Text = "Toplam : 0 SMS gönderilecek."
        '
        'txtHeader
        '
        Me.txtHeader.Location = New System.Drawing.Point(79, 63)
        Me.txtHeader.Name = "txtHeader"
        Me.txtHeader.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtHeader.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtHeader.Size = New System.Drawing.Size(149, 20)
        Me.txtHeader.TabIndex = 2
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
        'ddlSms
        '
        Me.ddlSms.Location = New System.Drawing.Point(79, 37)
        Me.ddlSms.Name = "ddlSms"
        Me.ddlSms.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ddlSms.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ddlSms.Size = New System.Drawing.Size(292, 20)
        Me.ddlSms.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(24, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 13)
        Me.Label3.TabIndex = 87
        Me.Label3.Text = "Şablon :"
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
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(31, 89)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 13)
        Me.Label2.TabIndex = 85
        Me.Label2.Text = "Mesaj :"
        '
        'SendTopluSms
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(394, 389)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SendTopluSms"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Toplu Sms Gönder"
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.txtHeader.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ddlSms.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMessage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnOk As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents txtHeader As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents lblKreditInfo As System.Windows.Forms.Label
    Friend WithEvents lblLenInfo As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ddlSms As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtMessage As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
