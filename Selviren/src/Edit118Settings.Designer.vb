<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Edit118Settings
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
        GroupControl5 = New DevExpress.XtraEditors.GroupControl()
        txtPassword = New DevExpress.XtraEditors.TextEdit()
        Label2 = New Label()
        txtUserName = New DevExpress.XtraEditors.TextEdit()
        Label9 = New Label()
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
        ' Edit118Settings
        '
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(325, 202)
        Controls.Add(btnOk)
        Controls.Add(GroupControl5)
        FormBorderStyle = FormBorderStyle.FixedSingle
        MaximizeBox = False
        MinimizeBox = False
        Name = "Edit118Settings"
        StartPosition = FormStartPosition.CenterScreen
        Text = "118 Ayarları"
        CType(GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        GroupControl5.ResumeLayout(False)
        GroupControl5.PerformLayout()
        CType(txtPassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(txtUserName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub

    Friend WithEvents btnOk As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtUserName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label9 As Label
    Friend WithEvents txtPassword As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label2 As Label
End Class
