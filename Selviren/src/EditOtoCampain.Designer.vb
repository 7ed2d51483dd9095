<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EditOtoCampain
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
        Me.btnSelectCustomers = New DevExpress.XtraEditors.SimpleButton()
        Me.lblRecordCount = New System.Windows.Forms.Label()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCampainName = New DevExpress.XtraEditors.TextEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ddlStatus = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtStartDate = New DevExpress.XtraEditors.DateEdit()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtEndDate = New DevExpress.XtraEditors.DateEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtStartHour = New DevExpress.XtraEditors.TextEdit()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtEndHour = New DevExpress.XtraEditors.TextEdit()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ddlTrunk = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ddlQueue = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtMaxChannel = New DevExpress.XtraEditors.SpinEdit()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtMaxRetry = New DevExpress.XtraEditors.SpinEdit()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ddlCallOwnList = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.chkCallParents = New DevExpress.XtraEditors.CheckEdit()
        Me.chkCallAgentsFirst = New DevExpress.XtraEditors.CheckEdit()
        Me.chkTransferToAgent = New DevExpress.XtraEditors.CheckEdit()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.dgCampainItems = New DevExpress.XtraGrid.GridControl()
        Me.dgvCampainItems = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn13 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn14 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn15 = New DevExpress.XtraGrid.Columns.GridColumn()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.txtCampainName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ddlStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStartDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStartDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEndDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEndDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStartHour.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEndHour.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ddlTrunk.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ddlQueue.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaxChannel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaxRetry.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ddlCallOwnList.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCallParents.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCallAgentsFirst.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTransferToAgent.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.dgCampainItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvCampainItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOk
        '
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOk.Location = New System.Drawing.Point(738, 606)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 1
        Me.btnOk.Text = "Kaydet"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(819, 606)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "İptal"
        '
        'btnSelectCustomers
        '
        Me.btnSelectCustomers.Location = New System.Drawing.Point(6, 224)
        Me.btnSelectCustomers.Name = "btnSelectCustomers"
        Me.btnSelectCustomers.Size = New System.Drawing.Size(100, 23)
        Me.btnSelectCustomers.TabIndex = 3
        Me.btnSelectCustomers.Text = "Föy Seç"
        '
        'lblRecordCount
        '
        Me.lblRecordCount.AutoSize = True
        Me.lblRecordCount.Location = New System.Drawing.Point(120, 229)
        Me.lblRecordCount.Name = "lblRecordCount"
        Me.lblRecordCount.Size = New System.Drawing.Size(85, 13)
        Me.lblRecordCount.TabIndex = 4
        Me.lblRecordCount.Text = "Kayıt Sayısı : 0"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.Label1)
        Me.GroupControl1.Controls.Add(Me.txtCampainName)
        Me.GroupControl1.Controls.Add(Me.Label2)
        Me.GroupControl1.Controls.Add(Me.ddlStatus)
        Me.GroupControl1.Controls.Add(Me.Label3)
        Me.GroupControl1.Controls.Add(Me.txtStartDate)
        Me.GroupControl1.Controls.Add(Me.Label4)
        Me.GroupControl1.Controls.Add(Me.txtEndDate)
        Me.GroupControl1.Controls.Add(Me.Label5)
        Me.GroupControl1.Controls.Add(Me.txtStartHour)
        Me.GroupControl1.Controls.Add(Me.Label6)
        Me.GroupControl1.Controls.Add(Me.txtEndHour)
        Me.GroupControl1.Controls.Add(Me.Label7)
        Me.GroupControl1.Controls.Add(Me.ddlTrunk)
        Me.GroupControl1.Controls.Add(Me.Label8)
        Me.GroupControl1.Controls.Add(Me.ddlQueue)
        Me.GroupControl1.Controls.Add(Me.Label9)
        Me.GroupControl1.Controls.Add(Me.txtMaxChannel)
        Me.GroupControl1.Controls.Add(Me.Label10)
        Me.GroupControl1.Controls.Add(Me.txtMaxRetry)
        Me.GroupControl1.Controls.Add(Me.Label11)
        Me.GroupControl1.Controls.Add(Me.ddlCallOwnList)
        Me.GroupControl1.Controls.Add(Me.chkCallParents)
        Me.GroupControl1.Controls.Add(Me.chkCallAgentsFirst)
        Me.GroupControl1.Controls.Add(Me.chkTransferToAgent)
        Me.GroupControl1.Location = New System.Drawing.Point(3, 3)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(894, 215)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = "Kampanya Bilgileri"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Kampanya Adı :"
        '
        'txtCampainName
        '
        Me.txtCampainName.Location = New System.Drawing.Point(160, 31)
        Me.txtCampainName.Name = "txtCampainName"
        Me.txtCampainName.Properties.MaxLength = 45
        Me.txtCampainName.Size = New System.Drawing.Size(250, 20)
        Me.txtCampainName.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 13)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Durumu :"
        '
        'ddlStatus
        '
        Me.ddlStatus.Location = New System.Drawing.Point(160, 57)
        Me.ddlStatus.Name = "ddlStatus"
        Me.ddlStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ddlStatus.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ddlStatus.Size = New System.Drawing.Size(200, 20)
        Me.ddlStatus.TabIndex = 13
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 86)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(108, 13)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Başlangıç Tarihi :"
        '
        'txtStartDate
        '
        Me.txtStartDate.EditValue = Nothing
        Me.txtStartDate.Location = New System.Drawing.Point(160, 83)
        Me.txtStartDate.Name = "txtStartDate"
        Me.txtStartDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtStartDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtStartDate.Properties.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.txtStartDate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtStartDate.Properties.EditFormat.FormatString = "dd.MM.yyyy"
        Me.txtStartDate.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtStartDate.Properties.Mask.EditMask = "dd.MM.yyyy"
        Me.txtStartDate.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtStartDate.Size = New System.Drawing.Size(100, 20)
        Me.txtStartDate.TabIndex = 15
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 112)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 13)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Bitiş Tarihi :"
        '
        'txtEndDate
        '
        Me.txtEndDate.EditValue = Nothing
        Me.txtEndDate.Location = New System.Drawing.Point(160, 109)
        Me.txtEndDate.Name = "txtEndDate"
        Me.txtEndDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtEndDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtEndDate.Properties.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.txtEndDate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtEndDate.Properties.EditFormat.FormatString = "dd.MM.yyyy"
        Me.txtEndDate.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtEndDate.Properties.Mask.EditMask = "dd.MM.yyyy"
        Me.txtEndDate.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtEndDate.Size = New System.Drawing.Size(100, 20)
        Me.txtEndDate.TabIndex = 17
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 138)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(144, 13)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "Başlangıç Saati (SSdd) :"
        '
        'txtStartHour
        '
        Me.txtStartHour.Location = New System.Drawing.Point(160, 135)
        Me.txtStartHour.Name = "txtStartHour"
        Me.txtStartHour.Properties.MaxLength = 4
        Me.txtStartHour.Size = New System.Drawing.Size(60, 20)
        Me.txtStartHour.TabIndex = 19
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 164)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(120, 13)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "Bitiş Saati (SSdd) :"
        '
        'txtEndHour
        '
        Me.txtEndHour.Location = New System.Drawing.Point(160, 161)
        Me.txtEndHour.Name = "txtEndHour"
        Me.txtEndHour.Properties.MaxLength = 4
        Me.txtEndHour.Size = New System.Drawing.Size(60, 20)
        Me.txtEndHour.TabIndex = 21
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(450, 34)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(78, 13)
        Me.Label7.TabIndex = 22
        Me.Label7.Text = "Hat (Trunk) :"
        '
        'ddlTrunk
        '
        Me.ddlTrunk.Location = New System.Drawing.Point(600, 31)
        Me.ddlTrunk.Name = "ddlTrunk"
        Me.ddlTrunk.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ddlTrunk.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ddlTrunk.Size = New System.Drawing.Size(200, 20)
        Me.ddlTrunk.TabIndex = 23
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(450, 60)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 13)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "Kuyruk :"
        '
        'ddlQueue
        '
        Me.ddlQueue.Location = New System.Drawing.Point(600, 57)
        Me.ddlQueue.Name = "ddlQueue"
        Me.ddlQueue.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ddlQueue.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ddlQueue.Size = New System.Drawing.Size(200, 20)
        Me.ddlQueue.TabIndex = 25
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(450, 86)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(84, 13)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = "Kanal Sayısı :"
        '
        'txtMaxChannel
        '
        Me.txtMaxChannel.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtMaxChannel.Location = New System.Drawing.Point(600, 83)
        Me.txtMaxChannel.Name = "txtMaxChannel"
        Me.txtMaxChannel.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtMaxChannel.Properties.MaxValue = New Decimal(New Integer() {60, 0, 0, 0})
        Me.txtMaxChannel.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtMaxChannel.Size = New System.Drawing.Size(60, 20)
        Me.txtMaxChannel.TabIndex = 27
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(450, 112)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(90, 13)
        Me.Label10.TabIndex = 28
        Me.Label10.Text = "Deneme Sayısı :"
        '
        'txtMaxRetry
        '
        Me.txtMaxRetry.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtMaxRetry.Location = New System.Drawing.Point(600, 109)
        Me.txtMaxRetry.Name = "txtMaxRetry"
        Me.txtMaxRetry.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtMaxRetry.Properties.MaxValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtMaxRetry.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtMaxRetry.Size = New System.Drawing.Size(60, 20)
        Me.txtMaxRetry.TabIndex = 29
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(450, 138)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(108, 13)
        Me.Label11.TabIndex = 30
        Me.Label11.Text = "Aranacak Telefon :"
        '
        'ddlCallOwnList
        '
        Me.ddlCallOwnList.Location = New System.Drawing.Point(600, 135)
        Me.ddlCallOwnList.Name = "ddlCallOwnList"
        Me.ddlCallOwnList.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ddlCallOwnList.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ddlCallOwnList.Size = New System.Drawing.Size(200, 20)
        Me.ddlCallOwnList.TabIndex = 31
        '
        'chkCallParents
        '
        Me.chkCallParents.Location = New System.Drawing.Point(10, 187)
        Me.chkCallParents.Name = "chkCallParents"
        Me.chkCallParents.Properties.Caption = "Yakınları da ara"
        Me.chkCallParents.Size = New System.Drawing.Size(200, 19)
        Me.chkCallParents.TabIndex = 32
        '
        'chkCallAgentsFirst
        '
        Me.chkCallAgentsFirst.Location = New System.Drawing.Point(230, 187)
        Me.chkCallAgentsFirst.Name = "chkCallAgentsFirst"
        Me.chkCallAgentsFirst.Properties.Caption = "Önce agent'ı ara"
        Me.chkCallAgentsFirst.Size = New System.Drawing.Size(200, 19)
        Me.chkCallAgentsFirst.TabIndex = 33
        '
        'chkTransferToAgent
        '
        Me.chkTransferToAgent.Location = New System.Drawing.Point(450, 187)
        Me.chkTransferToAgent.Name = "chkTransferToAgent"
        Me.chkTransferToAgent.Properties.Caption = "Föyün agent'ına aktar"
        Me.chkTransferToAgent.Size = New System.Drawing.Size(200, 19)
        Me.chkTransferToAgent.TabIndex = 34
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XtraTabControl1.Location = New System.Drawing.Point(3, 253)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(894, 347)
        Me.XtraTabControl1.TabIndex = 5
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.dgCampainItems)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(892, 322)
        Me.XtraTabPage1.Text = "Kampanyadaki Föyler"
        '
        'dgCampainItems
        '
        Me.dgCampainItems.Cursor = System.Windows.Forms.Cursors.Default
        Me.dgCampainItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgCampainItems.Location = New System.Drawing.Point(0, 0)
        Me.dgCampainItems.MainView = Me.dgvCampainItems
        Me.dgCampainItems.Name = "dgCampainItems"
        Me.dgCampainItems.Size = New System.Drawing.Size(892, 322)
        Me.dgCampainItems.TabIndex = 9
        Me.dgCampainItems.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.dgvCampainItems})
        '
        'dgvCampainItems
        '
        Me.dgvCampainItems.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn4, Me.GridColumn5, Me.GridColumn6, Me.GridColumn7, Me.GridColumn8, Me.GridColumn9, Me.GridColumn10, Me.GridColumn11, Me.GridColumn12, Me.GridColumn13, Me.GridColumn14, Me.GridColumn15})
        Me.dgvCampainItems.GridControl = Me.dgCampainItems
        Me.dgvCampainItems.Name = "dgvCampainItems"
        Me.dgvCampainItems.OptionsView.EnableAppearanceEvenRow = True
        Me.dgvCampainItems.OptionsView.EnableAppearanceOddRow = True
        Me.dgvCampainItems.OptionsView.ShowFooter = True
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Kurum Adı"
        Me.GridColumn1.FieldName = "GroupName"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.AllowEdit = False
        Me.GridColumn1.OptionsColumn.ReadOnly = True
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Föy No"
        Me.GridColumn2.FieldName = "FileNo"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.AllowEdit = False
        Me.GridColumn2.OptionsColumn.ReadOnly = True
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Adı Soyadı"
        Me.GridColumn3.FieldName = "Name0"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.AllowEdit = False
        Me.GridColumn3.OptionsColumn.ReadOnly = True
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 2
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Cep Telefonu"
        Me.GridColumn4.FieldName = "Phone0"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.AllowEdit = False
        Me.GridColumn4.OptionsColumn.ReadOnly = True
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 3
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "İş Telefonu"
        Me.GridColumn5.FieldName = "Phone1"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.OptionsColumn.AllowEdit = False
        Me.GridColumn5.OptionsColumn.ReadOnly = True
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 4
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "Ev Telefonu"
        Me.GridColumn6.FieldName = "Phone2"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.OptionsColumn.AllowEdit = False
        Me.GridColumn6.OptionsColumn.ReadOnly = True
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 5
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "1. Yakını"
        Me.GridColumn7.FieldName = "Name3"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.OptionsColumn.AllowEdit = False
        Me.GridColumn7.OptionsColumn.ReadOnly = True
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 6
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "1. Yakını Telefon"
        Me.GridColumn8.FieldName = "Phone3"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.OptionsColumn.AllowEdit = False
        Me.GridColumn8.OptionsColumn.ReadOnly = True
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 7
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "2. Yakını"
        Me.GridColumn9.FieldName = "Name4"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.OptionsColumn.AllowEdit = False
        Me.GridColumn9.OptionsColumn.ReadOnly = True
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 8
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "2. Yakını Telefon"
        Me.GridColumn10.FieldName = "Phone4"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.OptionsColumn.AllowEdit = False
        Me.GridColumn10.OptionsColumn.ReadOnly = True
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 9
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "3. Yakını"
        Me.GridColumn11.FieldName = "Name5"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.OptionsColumn.AllowEdit = False
        Me.GridColumn11.OptionsColumn.ReadOnly = True
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 10
        '
        'GridColumn12
        '
        Me.GridColumn12.Caption = "3. Yakını Telefon"
        Me.GridColumn12.FieldName = "Phone5"
        Me.GridColumn12.Name = "GridColumn12"
        Me.GridColumn12.OptionsColumn.AllowEdit = False
        Me.GridColumn12.OptionsColumn.ReadOnly = True
        Me.GridColumn12.Visible = True
        Me.GridColumn12.VisibleIndex = 11
        '
        'GridColumn13
        '
        Me.GridColumn13.Caption = "Borç Tutarı"
        Me.GridColumn13.FieldName = "Total"
        Me.GridColumn13.Name = "GridColumn13"
        Me.GridColumn13.OptionsColumn.AllowEdit = False
        Me.GridColumn13.OptionsColumn.ReadOnly = True
        Me.GridColumn13.Visible = True
        Me.GridColumn13.VisibleIndex = 12
        '
        'GridColumn14
        '
        Me.GridColumn14.Caption = "Agent"
        Me.GridColumn14.FieldName = "Agent"
        Me.GridColumn14.Name = "GridColumn14"
        Me.GridColumn14.OptionsColumn.AllowEdit = False
        Me.GridColumn14.OptionsColumn.ReadOnly = True
        Me.GridColumn14.Visible = True
        Me.GridColumn14.VisibleIndex = 13
        '
        'GridColumn15
        '
        Me.GridColumn15.Caption = "Sonuç"
        Me.GridColumn15.FieldName = "Result"
        Me.GridColumn15.Name = "GridColumn15"
        Me.GridColumn15.OptionsColumn.AllowEdit = False
        Me.GridColumn15.OptionsColumn.ReadOnly = True
        Me.GridColumn15.Visible = True
        Me.GridColumn15.VisibleIndex = 14
        '
        'EditOtoCampain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 641)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.lblRecordCount)
        Me.Controls.Add(Me.btnSelectCustomers)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnCancel)
        Me.MinimizeBox = False
        Me.Name = "EditOtoCampain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Otomatik Arama Kampanyası"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.txtCampainName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ddlStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStartDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStartDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEndDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEndDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStartHour.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEndHour.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ddlTrunk.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ddlQueue.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaxChannel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaxRetry.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ddlCallOwnList.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCallParents.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCallAgentsFirst.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTransferToAgent.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        CType(Me.dgCampainItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvCampainItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOk As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSelectCustomers As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblRecordCount As System.Windows.Forms.Label
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCampainName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ddlStatus As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtStartDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtEndDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtStartHour As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtEndHour As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ddlTrunk As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ddlQueue As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtMaxChannel As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtMaxRetry As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ddlCallOwnList As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents chkCallParents As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkCallAgentsFirst As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkTransferToAgent As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents dgCampainItems As DevExpress.XtraGrid.GridControl
    Friend WithEvents dgvCampainItems As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn12 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn13 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn14 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn15 As DevExpress.XtraGrid.Columns.GridColumn
End Class
