<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SendGsmByTc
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.chkTurkcell = New DevExpress.XtraEditors.CheckEdit()
        Me.chkVodafone = New DevExpress.XtraEditors.CheckEdit()
        Me.chkAvea = New DevExpress.XtraEditors.CheckEdit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.chkTurkcell.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkVodafone.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAvea.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(146, 131)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 1
        Me.btnOk.Text = "Sorgula"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(227, 131)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Vazgeç"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.Label1)
        Me.PanelControl1.Controls.Add(Me.lblMsg)
        Me.PanelControl1.Controls.Add(Me.GroupControl1)
        Me.PanelControl1.Location = New System.Drawing.Point(5, 5)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(297, 120)
        Me.PanelControl1.TabIndex = 87
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(280, 28)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Listedeki kayıtlar için seçilen operatörlerde Tckn'den Gsm sorgusu yapılacak."
        '
        'lblMsg
        '
        Me.lblMsg.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblMsg.Location = New System.Drawing.Point(10, 8)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(280, 16)
        Me.lblMsg.TabIndex = 1
        Me.lblMsg.Text = "Toplam : 0 Tckn Sorgusu yapılacak."
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.chkTurkcell)
        Me.GroupControl1.Controls.Add(Me.chkVodafone)
        Me.GroupControl1.Controls.Add(Me.chkAvea)
        Me.GroupControl1.Location = New System.Drawing.Point(10, 62)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(280, 50)
        Me.GroupControl1.TabIndex = 3
        Me.GroupControl1.Text = "Operatörler"
        '
        'chkTurkcell
        '
        Me.chkTurkcell.EditValue = True
        Me.chkTurkcell.Location = New System.Drawing.Point(10, 25)
        Me.chkTurkcell.Name = "chkTurkcell"
        Me.chkTurkcell.Properties.Caption = "Turkcell"
        Me.chkTurkcell.Size = New System.Drawing.Size(80, 19)
        Me.chkTurkcell.TabIndex = 1
        '
        'chkVodafone
        '
        Me.chkVodafone.EditValue = True
        Me.chkVodafone.Location = New System.Drawing.Point(100, 25)
        Me.chkVodafone.Name = "chkVodafone"
        Me.chkVodafone.Properties.Caption = "Vodafone"
        Me.chkVodafone.Size = New System.Drawing.Size(80, 19)
        Me.chkVodafone.TabIndex = 2
        '
        'chkAvea
        '
        Me.chkAvea.EditValue = True
        Me.chkAvea.Location = New System.Drawing.Point(190, 25)
        Me.chkAvea.Name = "chkAvea"
        Me.chkAvea.Properties.Caption = "Avea"
        Me.chkAvea.Size = New System.Drawing.Size(80, 19)
        Me.chkAvea.TabIndex = 3
        '
        'SendGsmByTc
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(307, 160)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SendGsmByTc"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Toplu Tckn'den Gsm Sorgulama"
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.chkTurkcell.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkVodafone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAvea.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnOk As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents chkTurkcell As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkVodafone As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkAvea As DevExpress.XtraEditors.CheckEdit
End Class
