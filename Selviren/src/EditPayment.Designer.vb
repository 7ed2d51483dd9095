<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class EditPayment
    Inherits System.Windows.Forms.Form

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
        Me.components = New System.ComponentModel.Container()
        Me.GroupControl3 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CheckEdit1 = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtPaymentTotal = New DevExpress.XtraEditors.TextEdit()
        Me.LookAndFeel = New DevExpress.XtraEditors.StyleController(Me.components)
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPromiseDate = New DevExpress.XtraEditors.DateEdit()
        Me.chkPayed = New DevExpress.XtraEditors.CheckEdit()
        Me.btnCancel = New Selviren.CustomButton()
        Me.btnOk = New Selviren.CustomButton()
        Me.GroupControl3.SuspendLayout()
        CType(Me.txtPaymentTotal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LookAndFeel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPromiseDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPromiseDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPayed.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.Label1)
        Me.GroupControl3.Controls.Add(Me.CheckEdit1)
        Me.GroupControl3.Controls.Add(Me.Label13)
        Me.GroupControl3.Controls.Add(Me.Label17)
        Me.GroupControl3.Controls.Add(Me.Label20)
        Me.GroupControl3.Controls.Add(Me.Label21)
        Me.GroupControl3.Controls.Add(Me.Label25)
        Me.GroupControl3.Location = New System.Drawing.Point(3, 3)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(591, 321)
        Me.GroupControl3.TabIndex = 42
        Me.GroupControl3.TabStop = False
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
        Me.CheckEdit1.Size = New System.Drawing.Size(28, 19)
        Me.CheckEdit1.TabIndex = 52
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(0, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(100, 23)
        Me.Label13.TabIndex = 54
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(0, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(100, 23)
        Me.Label17.TabIndex = 55
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(0, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(100, 23)
        Me.Label20.TabIndex = 56
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(0, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(100, 23)
        Me.Label21.TabIndex = 57
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(0, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(100, 23)
        Me.Label25.TabIndex = 58
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(31, 63)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(77, 13)
        Me.Label18.TabIndex = 52
        Me.Label18.Text = "Ödeme Tutarı :"
        '
        'txtPaymentTotal
        '
        Me.txtPaymentTotal.Location = New System.Drawing.Point(114, 60)
        Me.txtPaymentTotal.Name = "txtPaymentTotal"
        Me.txtPaymentTotal.Size = New System.Drawing.Size(86, 20)
        Me.txtPaymentTotal.StyleController = Me.LookAndFeel
        Me.txtPaymentTotal.TabIndex = 84
        '
        'LookAndFeel
        '
        Me.LookAndFeel.LookAndFeel.SkinName = "Caramel"
        Me.LookAndFeel.LookAndFeel.UseDefaultLookAndFeel = False
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(12, 9)
        Me.Label33.Name = "Label33"
        Me.Label33.Padding = New System.Windows.Forms.Padding(3, 3, 0, 0)
        Me.Label33.Size = New System.Drawing.Size(96, 16)
        Me.Label33.TabIndex = 101
        Me.Label33.Text = "Ödeme Sözü Tar :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(21, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 13)
        Me.Label2.TabIndex = 85
        Me.Label2.Text = "Ödeme Durumu :"
        '
        'txtPromiseDate
        '
        Me.txtPromiseDate.EditValue = Nothing
        Me.txtPromiseDate.Location = New System.Drawing.Point(114, 9)
        Me.txtPromiseDate.Name = "txtPromiseDate"
        Me.txtPromiseDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtPromiseDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtPromiseDate.Properties.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.txtPromiseDate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtPromiseDate.Properties.EditFormat.FormatString = "dd.MM.yyyy"
        Me.txtPromiseDate.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtPromiseDate.Properties.Mask.EditMask = "dd.MM.yyyy"
        Me.txtPromiseDate.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtPromiseDate.Size = New System.Drawing.Size(86, 20)
        Me.txtPromiseDate.StyleController = Me.LookAndFeel
        Me.txtPromiseDate.TabIndex = 138
        '
        'chkPayed
        '
        Me.chkPayed.Location = New System.Drawing.Point(114, 36)
        Me.chkPayed.Name = "chkPayed"
        Me.chkPayed.Properties.Caption = "Ödendi"
        Me.chkPayed.Properties.DisplayValueChecked = "1"
        Me.chkPayed.Properties.DisplayValueUnchecked = "0"
        Me.chkPayed.Size = New System.Drawing.Size(75, 19)
        Me.chkPayed.StyleController = Me.LookAndFeel
        Me.chkPayed.TabIndex = 139
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(167, 104)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RoundCorners = Selviren.Corners.All
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 83
        Me.btnCancel.Text = "Kapat"
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(86, 104)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.RoundCorners = Selviren.Corners.All
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 2
        Me.btnOk.Text = "Kaydet"
        '
        'EditPayment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(254, 139)
        Me.Controls.Add(Me.chkPayed)
        Me.Controls.Add(Me.txtPromiseDate)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtPaymentTotal)
        Me.Controls.Add(Me.Label18)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EditPayment"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ödeme Düzenle"
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.txtPaymentTotal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LookAndFeel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPromiseDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPromiseDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPayed.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOk As CustomButton
    Friend WithEvents GroupControl3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CheckEdit1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents txtPaymentTotal As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label2 As Label
    Friend WithEvents btnCancel As CustomButton
    Friend WithEvents Label33 As Label
    Friend WithEvents txtPromiseDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LookAndFeel As DevExpress.XtraEditors.StyleController
    Friend WithEvents chkPayed As DevExpress.XtraEditors.CheckEdit
End Class
