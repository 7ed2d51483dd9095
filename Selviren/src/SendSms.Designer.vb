<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SendSms
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CustomTabControl1 = New Selviren.CustomTabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtHeader = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtMessage = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtNumber = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ddlSms = New System.Windows.Forms.ComboBox()
        Me.btnOk = New Selviren.CustomButton()
        Me.btnCancel = New Selviren.CustomButton()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTcknMessage = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtTcknNumber = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ddlTcknSms = New System.Windows.Forms.ComboBox()
        Me.btnOkTckn = New Selviren.CustomButton()
        Me.btnCancel4 = New Selviren.CustomButton()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ddlType = New System.Windows.Forms.ComboBox()
        Me.btnExportE2 = New Selviren.CustomButton()
        Me.CustomPanel1 = New Selviren.CustomPanel()
        Me.dgResult2 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnExport2 = New Selviren.CustomButton()
        Me.lblResult2 = New System.Windows.Forms.Label()
        Me.btnOk2 = New Selviren.CustomButton()
        Me.btnCancel2 = New Selviren.CustomButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ddlSehir = New System.Windows.Forms.ComboBox()
        Me.lblSurname = New System.Windows.Forms.Label()
        Me.txtSurname = New System.Windows.Forms.TextBox()
        Me.lblName = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.btnExportE3 = New Selviren.CustomButton()
        Me.CustomPanel2 = New Selviren.CustomPanel()
        Me.dgResult3 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnExport3 = New Selviren.CustomButton()
        Me.lblResult3 = New System.Windows.Forms.Label()
        Me.btnOk3 = New Selviren.CustomButton()
        Me.btnCancel3 = New Selviren.CustomButton()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtNumber3 = New System.Windows.Forms.TextBox()
        Me.CustomTabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.CustomPanel1.SuspendLayout()
        CType(Me.dgResult2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.CustomPanel2.SuspendLayout()
        CType(Me.dgResult3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CustomTabControl1
        '
        Me.CustomTabControl1.BackColorGradient1 = System.Drawing.SystemColors.ControlLightLight
        Me.CustomTabControl1.BackColorGradient2 = System.Drawing.SystemColors.ControlLight
        Me.CustomTabControl1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.CustomTabControl1.Controls.Add(Me.TabPage1)
        Me.CustomTabControl1.Controls.Add(Me.TabPage4)
        Me.CustomTabControl1.Controls.Add(Me.TabPage2)
        Me.CustomTabControl1.Controls.Add(Me.TabPage3)
        Me.CustomTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CustomTabControl1.ItemSize = New System.Drawing.Size(0, 23)
        Me.CustomTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.CustomTabControl1.Name = "CustomTabControl1"
        Me.CustomTabControl1.Padding = New System.Drawing.Point(9, 0)
        Me.CustomTabControl1.SelectedIndex = 0
        Me.CustomTabControl1.Size = New System.Drawing.Size(594, 398)
        Me.CustomTabControl1.TabActiveBackColorGradient1 = System.Drawing.SystemColors.ControlLightLight
        Me.CustomTabControl1.TabActiveBackColorGradient2 = System.Drawing.SystemColors.ControlLightLight
        Me.CustomTabControl1.TabActiveBorderColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.CustomTabControl1.TabBackColorGradient1 = System.Drawing.SystemColors.Control
        Me.CustomTabControl1.TabBackColorGradient2 = System.Drawing.SystemColors.Control
        Me.CustomTabControl1.TabBorderColor = System.Drawing.SystemColors.ControlDark
        Me.CustomTabControl1.TabDisabledForeColor = System.Drawing.SystemColors.ControlLight
        Me.CustomTabControl1.TabEnabledForeColor = System.Drawing.SystemColors.ControlText
        Me.CustomTabControl1.TabHeightIncrementor = 10
        Me.CustomTabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.txtHeader)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.txtMessage)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.txtNumber)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.ddlSms)
        Me.TabPage1.Controls.Add(Me.btnOk)
        Me.TabPage1.Controls.Add(Me.btnCancel)
        Me.TabPage1.Location = New System.Drawing.Point(4, 27)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(586, 367)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Sms Gönder     "
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(243, 51)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(41, 13)
        Me.Label9.TabIndex = 37
        Me.Label9.Text = "Başlık :"
        '
        'txtHeader
        '
        Me.txtHeader.Enabled = False
        Me.txtHeader.Location = New System.Drawing.Point(289, 48)
        Me.txtHeader.Name = "txtHeader"
        Me.txtHeader.Size = New System.Drawing.Size(112, 20)
        Me.txtHeader.TabIndex = 38
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(243, 77)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 13)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "Mesaj :"
        '
        'txtMessage
        '
        Me.txtMessage.Location = New System.Drawing.Point(289, 74)
        Me.txtMessage.Multiline = True
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.Size = New System.Drawing.Size(288, 230)
        Me.txtMessage.TabIndex = 30
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(11, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 13)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "Numaralar :"
        '
        'txtNumber
        '
        Me.txtNumber.Location = New System.Drawing.Point(74, 21)
        Me.txtNumber.Multiline = True
        Me.txtNumber.Name = "txtNumber"
        Me.txtNumber.Size = New System.Drawing.Size(127, 283)
        Me.txtNumber.TabIndex = 28
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(207, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 13)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "Taslak Mesaj :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ddlSms
        '
        Me.ddlSms.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlSms.Location = New System.Drawing.Point(289, 21)
        Me.ddlSms.Name = "ddlSms"
        Me.ddlSms.Size = New System.Drawing.Size(288, 21)
        Me.ddlSms.TabIndex = 25
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(415, 321)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.RoundCorners = Selviren.Corners.All
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 24
        Me.btnOk.Text = "Gönder"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(496, 321)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RoundCorners = Selviren.Corners.All
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 23
        Me.btnCancel.Text = "Kapat"
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPage4.Controls.Add(Me.Label4)
        Me.TabPage4.Controls.Add(Me.txtTcknMessage)
        Me.TabPage4.Controls.Add(Me.Label5)
        Me.TabPage4.Controls.Add(Me.txtTcknNumber)
        Me.TabPage4.Controls.Add(Me.Label8)
        Me.TabPage4.Controls.Add(Me.ddlTcknSms)
        Me.TabPage4.Controls.Add(Me.btnOkTckn)
        Me.TabPage4.Controls.Add(Me.btnCancel4)
        Me.TabPage4.Location = New System.Drawing.Point(4, 27)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(586, 367)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "TCKN Sms Gönder "
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(241, 53)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 13)
        Me.Label4.TabIndex = 37
        Me.Label4.Text = "Mesaj :"
        '
        'txtTcknMessage
        '
        Me.txtTcknMessage.Location = New System.Drawing.Point(288, 49)
        Me.txtTcknMessage.Multiline = True
        Me.txtTcknMessage.Name = "txtTcknMessage"
        Me.txtTcknMessage.Size = New System.Drawing.Size(288, 256)
        Me.txtTcknMessage.TabIndex = 38
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(10, 25)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 13)
        Me.Label5.TabIndex = 35
        Me.Label5.Text = "Tc Kimlik No :"
        '
        'txtTcknNumber
        '
        Me.txtTcknNumber.Location = New System.Drawing.Point(88, 22)
        Me.txtTcknNumber.Name = "txtTcknNumber"
        Me.txtTcknNumber.Size = New System.Drawing.Size(112, 20)
        Me.txtTcknNumber.TabIndex = 36
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(206, 26)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(76, 13)
        Me.Label8.TabIndex = 34
        Me.Label8.Text = "Taslak Mesaj :"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ddlTcknSms
        '
        Me.ddlTcknSms.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlTcknSms.Location = New System.Drawing.Point(288, 22)
        Me.ddlTcknSms.Name = "ddlTcknSms"
        Me.ddlTcknSms.Size = New System.Drawing.Size(288, 21)
        Me.ddlTcknSms.TabIndex = 33
        '
        'btnOkTckn
        '
        Me.btnOkTckn.Location = New System.Drawing.Point(414, 322)
        Me.btnOkTckn.Name = "btnOkTckn"
        Me.btnOkTckn.RoundCorners = Selviren.Corners.All
        Me.btnOkTckn.Size = New System.Drawing.Size(75, 23)
        Me.btnOkTckn.TabIndex = 32
        Me.btnOkTckn.Text = "Gönder"
        '
        'btnCancel4
        '
        Me.btnCancel4.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel4.Location = New System.Drawing.Point(495, 322)
        Me.btnCancel4.Name = "btnCancel4"
        Me.btnCancel4.RoundCorners = Selviren.Corners.All
        Me.btnCancel4.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel4.TabIndex = 31
        Me.btnCancel4.Text = "Kapat"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.ddlType)
        Me.TabPage2.Controls.Add(Me.btnExportE2)
        Me.TabPage2.Controls.Add(Me.CustomPanel1)
        Me.TabPage2.Controls.Add(Me.btnExport2)
        Me.TabPage2.Controls.Add(Me.lblResult2)
        Me.TabPage2.Controls.Add(Me.btnOk2)
        Me.TabPage2.Controls.Add(Me.btnCancel2)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.ddlSehir)
        Me.TabPage2.Controls.Add(Me.lblSurname)
        Me.TabPage2.Controls.Add(Me.txtSurname)
        Me.TabPage2.Controls.Add(Me.lblName)
        Me.TabPage2.Controls.Add(Me.txtName)
        Me.TabPage2.Location = New System.Drawing.Point(4, 27)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(586, 367)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Rehberden Sorgulama     "
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(195, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(64, 13)
        Me.Label7.TabIndex = 109
        Me.Label7.Text = "Kişi/Kurum :"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ddlType
        '
        Me.ddlType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlType.Location = New System.Drawing.Point(265, 16)
        Me.ddlType.Name = "ddlType"
        Me.ddlType.Size = New System.Drawing.Size(105, 21)
        Me.ddlType.TabIndex = 108
        '
        'btnExportE2
        '
        Me.btnExportE2.Location = New System.Drawing.Point(407, 81)
        Me.btnExportE2.Name = "btnExportE2"
        Me.btnExportE2.RoundCorners = Selviren.Corners.All
        Me.btnExportE2.Size = New System.Drawing.Size(75, 20)
        Me.btnExportE2.TabIndex = 107
        Me.btnExportE2.Text = "Excell ->"
        '
        'CustomPanel1
        '
        Me.CustomPanel1.Controls.Add(Me.dgResult2)
        Me.CustomPanel1.Location = New System.Drawing.Point(16, 107)
        Me.CustomPanel1.Name = "CustomPanel1"
        Me.CustomPanel1.Size = New System.Drawing.Size(547, 221)
        Me.CustomPanel1.TabIndex = 106
        '
        'dgResult2
        '
        Me.dgResult2.AllowUserToAddRows = False
        Me.dgResult2.AllowUserToDeleteRows = False
        Me.dgResult2.AllowUserToResizeRows = False
        Me.dgResult2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgResult2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgResult2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11})
        Me.dgResult2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgResult2.Location = New System.Drawing.Point(0, 0)
        Me.dgResult2.Name = "dgResult2"
        Me.dgResult2.RowHeadersVisible = False
        Me.dgResult2.Size = New System.Drawing.Size(547, 221)
        Me.dgResult2.TabIndex = 1
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "FullName"
        Me.DataGridViewTextBoxColumn6.FillWeight = 82.99594!
        Me.DataGridViewTextBoxColumn6.HeaderText = "Adı Soyadı"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Width = 82
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "Number"
        Me.DataGridViewTextBoxColumn7.FillWeight = 90.02261!
        Me.DataGridViewTextBoxColumn7.HeaderText = "Telefon"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Width = 89
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "Operator"
        Me.DataGridViewTextBoxColumn8.FillWeight = 118.3589!
        Me.DataGridViewTextBoxColumn8.HeaderText = "Operator"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Width = 117
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "City"
        Me.DataGridViewTextBoxColumn9.FillWeight = 104.2432!
        Me.DataGridViewTextBoxColumn9.HeaderText = "Şehir"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Width = 103
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "District"
        Me.DataGridViewTextBoxColumn10.FillWeight = 104.3794!
        Me.DataGridViewTextBoxColumn10.HeaderText = "İlçe"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Width = 103
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "LastUpdate"
        Me.DataGridViewTextBoxColumn11.HeaderText = "Son Güncelleme"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.Visible = False
        '
        'btnExport2
        '
        Me.btnExport2.Location = New System.Drawing.Point(488, 81)
        Me.btnExport2.Name = "btnExport2"
        Me.btnExport2.RoundCorners = Selviren.Corners.All
        Me.btnExport2.Size = New System.Drawing.Size(75, 20)
        Me.btnExport2.TabIndex = 105
        Me.btnExport2.Text = "Notepad ->"
        '
        'lblResult2
        '
        Me.lblResult2.AutoSize = True
        Me.lblResult2.Location = New System.Drawing.Point(392, 46)
        Me.lblResult2.Name = "lblResult2"
        Me.lblResult2.Size = New System.Drawing.Size(0, 13)
        Me.lblResult2.TabIndex = 104
        '
        'btnOk2
        '
        Me.btnOk2.Location = New System.Drawing.Point(388, 17)
        Me.btnOk2.Name = "btnOk2"
        Me.btnOk2.RoundCorners = Selviren.Corners.All
        Me.btnOk2.Size = New System.Drawing.Size(75, 23)
        Me.btnOk2.TabIndex = 38
        Me.btnOk2.Text = "Sorgula"
        '
        'btnCancel2
        '
        Me.btnCancel2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel2.Location = New System.Drawing.Point(488, 334)
        Me.btnCancel2.Name = "btnCancel2"
        Me.btnCancel2.RoundCorners = Selviren.Corners.All
        Me.btnCancel2.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel2.TabIndex = 37
        Me.btnCancel2.Text = "Kapat"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(212, 46)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(37, 13)
        Me.Label6.TabIndex = 34
        Me.Label6.Text = "Şehir :"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ddlSehir
        '
        Me.ddlSehir.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ddlSehir.Location = New System.Drawing.Point(265, 43)
        Me.ddlSehir.Name = "ddlSehir"
        Me.ddlSehir.Size = New System.Drawing.Size(105, 21)
        Me.ddlSehir.TabIndex = 33
        '
        'lblSurname
        '
        Me.lblSurname.AutoSize = True
        Me.lblSurname.BackColor = System.Drawing.Color.Transparent
        Me.lblSurname.Location = New System.Drawing.Point(19, 46)
        Me.lblSurname.Name = "lblSurname"
        Me.lblSurname.Size = New System.Drawing.Size(45, 13)
        Me.lblSurname.TabIndex = 31
        Me.lblSurname.Text = "Soyadı :"
        '
        'txtSurname
        '
        Me.txtSurname.Location = New System.Drawing.Point(67, 43)
        Me.txtSurname.Name = "txtSurname"
        Me.txtSurname.Size = New System.Drawing.Size(127, 20)
        Me.txtSurname.TabIndex = 32
        '
        'lblName
        '
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Location = New System.Drawing.Point(0, 17)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(64, 16)
        Me.lblName.TabIndex = 29
        Me.lblName.Text = "Kurum Adı :"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(67, 17)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(127, 20)
        Me.txtName.TabIndex = 30
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.btnExportE3)
        Me.TabPage3.Controls.Add(Me.CustomPanel2)
        Me.TabPage3.Controls.Add(Me.btnExport3)
        Me.TabPage3.Controls.Add(Me.lblResult3)
        Me.TabPage3.Controls.Add(Me.btnOk3)
        Me.TabPage3.Controls.Add(Me.btnCancel3)
        Me.TabPage3.Controls.Add(Me.Label12)
        Me.TabPage3.Controls.Add(Me.txtNumber3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 27)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(586, 367)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Numaradan Sorgulama     "
        '
        'btnExportE3
        '
        Me.btnExportE3.Location = New System.Drawing.Point(407, 81)
        Me.btnExportE3.Name = "btnExportE3"
        Me.btnExportE3.RoundCorners = Selviren.Corners.All
        Me.btnExportE3.Size = New System.Drawing.Size(75, 20)
        Me.btnExportE3.TabIndex = 120
        Me.btnExportE3.Text = "Excell ->"
        '
        'CustomPanel2
        '
        Me.CustomPanel2.Controls.Add(Me.dgResult3)
        Me.CustomPanel2.Location = New System.Drawing.Point(16, 107)
        Me.CustomPanel2.Name = "CustomPanel2"
        Me.CustomPanel2.Size = New System.Drawing.Size(547, 221)
        Me.CustomPanel2.TabIndex = 119
        '
        'dgResult3
        '
        Me.dgResult3.AllowUserToAddRows = False
        Me.dgResult3.AllowUserToDeleteRows = False
        Me.dgResult3.AllowUserToResizeRows = False
        Me.dgResult3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgResult3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgResult3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.Column1})
        Me.dgResult3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgResult3.Location = New System.Drawing.Point(0, 0)
        Me.dgResult3.Name = "dgResult3"
        Me.dgResult3.RowHeadersVisible = False
        Me.dgResult3.Size = New System.Drawing.Size(547, 221)
        Me.dgResult3.TabIndex = 0
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "FullName"
        Me.DataGridViewTextBoxColumn1.FillWeight = 82.99594!
        Me.DataGridViewTextBoxColumn1.HeaderText = "Adı Soyadı"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 82
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Number"
        Me.DataGridViewTextBoxColumn2.FillWeight = 90.02261!
        Me.DataGridViewTextBoxColumn2.HeaderText = "Telefon"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 89
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Operator"
        Me.DataGridViewTextBoxColumn3.FillWeight = 118.3589!
        Me.DataGridViewTextBoxColumn3.HeaderText = "Operator"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 117
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "City"
        Me.DataGridViewTextBoxColumn4.FillWeight = 104.2432!
        Me.DataGridViewTextBoxColumn4.HeaderText = "Şehir"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 103
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "District"
        Me.DataGridViewTextBoxColumn5.FillWeight = 104.3794!
        Me.DataGridViewTextBoxColumn5.HeaderText = "İlçe"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 103
        '
        'Column1
        '
        Me.Column1.DataPropertyName = "LastUpdate"
        Me.Column1.HeaderText = "Son Güncelleme"
        Me.Column1.Name = "Column1"
        Me.Column1.Visible = False
        '
        'btnExport3
        '
        Me.btnExport3.Location = New System.Drawing.Point(488, 81)
        Me.btnExport3.Name = "btnExport3"
        Me.btnExport3.RoundCorners = Selviren.Corners.All
        Me.btnExport3.Size = New System.Drawing.Size(75, 20)
        Me.btnExport3.TabIndex = 118
        Me.btnExport3.Text = "Notepad ->"
        '
        'lblResult3
        '
        Me.lblResult3.AutoSize = True
        Me.lblResult3.Location = New System.Drawing.Point(223, 47)
        Me.lblResult3.Name = "lblResult3"
        Me.lblResult3.Size = New System.Drawing.Size(0, 13)
        Me.lblResult3.TabIndex = 117
        '
        'btnOk3
        '
        Me.btnOk3.Location = New System.Drawing.Point(232, 18)
        Me.btnOk3.Name = "btnOk3"
        Me.btnOk3.RoundCorners = Selviren.Corners.All
        Me.btnOk3.Size = New System.Drawing.Size(75, 23)
        Me.btnOk3.TabIndex = 116
        Me.btnOk3.Text = "Sorgula"
        '
        'btnCancel3
        '
        Me.btnCancel3.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel3.Location = New System.Drawing.Point(488, 334)
        Me.btnCancel3.Name = "btnCancel3"
        Me.btnCancel3.RoundCorners = Selviren.Corners.All
        Me.btnCancel3.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel3.TabIndex = 115
        Me.btnCancel3.Text = "Kapat"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(43, 24)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(50, 13)
        Me.Label12.TabIndex = 107
        Me.Label12.Text = "Numara :"
        '
        'txtNumber3
        '
        Me.txtNumber3.Location = New System.Drawing.Point(99, 21)
        Me.txtNumber3.Name = "txtNumber3"
        Me.txtNumber3.Size = New System.Drawing.Size(127, 20)
        Me.txtNumber3.TabIndex = 108
        '
        'SendSms
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(594, 398)
        Me.Controls.Add(Me.CustomTabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SendSms"
        Me.Text = "Sms Gönder"
        Me.CustomTabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.CustomPanel1.ResumeLayout(False)
        CType(Me.dgResult2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.CustomPanel2.ResumeLayout(False)
        CType(Me.dgResult3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CustomTabControl1 As CustomTabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents btnOk As CustomButton
    Friend WithEvents btnCancel As CustomButton
    Friend WithEvents ddlSms As ComboBox
    Private WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents txtNumber As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtMessage As TextBox
    Friend WithEvents btnOk2 As CustomButton
    Friend WithEvents btnCancel2 As CustomButton
    Private WithEvents Label6 As Label
    Friend WithEvents ddlSehir As ComboBox
    Friend WithEvents lblSurname As Label
    Friend WithEvents txtSurname As TextBox
    Friend WithEvents lblName As Label
    Friend WithEvents txtName As TextBox
    Friend WithEvents lblResult2 As Label
    Friend WithEvents btnExport2 As CustomButton
    Friend WithEvents CustomPanel1 As CustomPanel
    Friend WithEvents CustomPanel2 As CustomPanel
    Friend WithEvents dgResult3 As DataGridView
    Friend WithEvents btnExport3 As CustomButton
    Friend WithEvents lblResult3 As Label
    Friend WithEvents btnOk3 As CustomButton
    Friend WithEvents btnCancel3 As CustomButton
    Friend WithEvents Label12 As Label
    Friend WithEvents txtNumber3 As TextBox
    Friend WithEvents dgResult2 As DataGridView
    Friend WithEvents btnExportE2 As CustomButton
    Friend WithEvents btnExportE3 As CustomButton
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Private WithEvents Label7 As Label
    Friend WithEvents ddlType As ComboBox
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents Label4 As Label
    Friend WithEvents txtTcknMessage As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txtTcknNumber As TextBox
    Private WithEvents Label8 As Label
    Friend WithEvents ddlTcknSms As ComboBox
    Friend WithEvents btnOkTckn As CustomButton
    Friend WithEvents btnCancel4 As CustomButton
    Friend WithEvents Label9 As Label
    Friend WithEvents txtHeader As TextBox
End Class
