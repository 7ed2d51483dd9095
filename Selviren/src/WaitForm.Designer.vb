Imports DevExpress.XtraEditors
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WaitForm
    Inherits XtraForm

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
        Me.lblmsg = New System.Windows.Forms.Label()
        Me.lblTop = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblmsg
        '
        Me.lblmsg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblmsg.Location = New System.Drawing.Point(0, 23)
        Me.lblmsg.Name = "lblmsg"
        Me.lblmsg.Size = New System.Drawing.Size(288, 38)
        Me.lblmsg.TabIndex = 0
        Me.lblmsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTop
        '
        Me.lblTop.BackColor = System.Drawing.Color.FromArgb(CType(CType(34, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.lblTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTop.ForeColor = System.Drawing.Color.White
        Me.lblTop.Location = New System.Drawing.Point(0, 0)
        Me.lblTop.Name = "lblTop"
        Me.lblTop.Size = New System.Drawing.Size(288, 23)
        Me.lblTop.TabIndex = 1
        Me.lblTop.Text = "     Lütfen Bekleyiniz..."
        Me.lblTop.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'WaitForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(288, 61)
        Me.Controls.Add(Me.lblmsg)
        Me.Controls.Add(Me.lblTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "WaitForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Yükleniyor"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblmsg As System.Windows.Forms.Label
    Friend WithEvents lblTop As System.Windows.Forms.Label
End Class
