Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Localization
Imports LibVLCSharp.Shared

Partial Class frmMain
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim EditorButtonImageOptions11 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject41 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject42 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject43 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject44 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions12 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject45 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject46 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject47 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject48 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions13 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject49 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject50 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject51 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject52 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions14 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject53 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject54 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject55 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject56 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.RepositoryItemButtonEdit1.AutoHeight = False
        EditorButtonImageOptions11.EnableTransparency = False
        Me.RepositoryItemButtonEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Düzenle", -1, True, True, False, EditorButtonImageOptions11, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject41, SerializableAppearanceObject42, SerializableAppearanceObject43, SerializableAppearanceObject44, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.RepositoryItemButtonEdit1.Name = "RepositoryItemButtonEdit1"
        Me.RepositoryItemButtonEdit1.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.PanelControl5.Controls.Add(Me.btnAgentAramaReport)
        Me.PanelControl5.Controls.Add(Me.btnAgentPortfoy)
        Me.PanelControl5.Controls.Add(Me.btnAgentReport2)
        Me.PanelControl5.Controls.Add(Me.btnPromiseReport2)
        Me.PanelControl5.Controls.Add(Me.btnFileReport)
        Me.PanelControl5.Controls.Add(Me.btnReportCalls)
        Me.PanelControl5.Controls.Add(Me.btnReportAgentTimes)
        Me.PanelControl5.Controls.Add(Me.btnReportAgents)
        Me.PanelControl5.Controls.Add(Me.btnReportWorks)
        Me.PanelControl5.Controls.Add(Me.btnPromiseReport)
        Me.PanelControl5.Controls.Add(Me.btnMissedCalls)
        Me.PanelControl5.Controls.Add(Me.btnAllCalls)
        Me.PanelControl5.Controls.Add(Me.btnTrunkReport)
        Me.PanelControl5.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl5.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(1025, 56)
        Me.PanelControl5.TabIndex = 11
        '
        'btnAgentAramaReport
        '
        Me.btnAgentAramaReport.Location = New System.Drawing.Point(248, 30)
        Me.btnAgentAramaReport.Name = "btnAgentAramaReport"
        Me.btnAgentAramaReport.Size = New System.Drawing.Size(110, 20)
        Me.btnAgentAramaReport.TabIndex = 19
        Me.btnAgentAramaReport.Text = "Agent Arama Raporu"
        '
        'btnAgentPortfoy
        '
        Me.btnAgentPortfoy.Location = New System.Drawing.Point(364, 30)
        Me.btnAgentPortfoy.Name = "btnAgentPortfoy"
        Me.btnAgentPortfoy.Size = New System.Drawing.Size(119, 20)
        Me.btnAgentPortfoy.TabIndex = 18
        Me.btnAgentPortfoy.Text = "Agent Portföy Raporu"
        '
        'btnAgentReport2
        '
        Me.btnAgentReport2.Location = New System.Drawing.Point(136, 30)
        Me.btnAgentReport2.Name = "btnAgentReport2"
        Me.btnAgentReport2.Size = New System.Drawing.Size(106, 20)
        Me.btnAgentReport2.TabIndex = 17
        Me.btnAgentReport2.Text = "Agent Çağrı Dağılımı"
        '
        'btnPromiseReport2
        '
        Me.btnPromiseReport2.Location = New System.Drawing.Point(470, 5)
        Me.btnPromiseReport2.Name = "btnPromiseReport2"
        Me.btnPromiseReport2.Size = New System.Drawing.Size(135, 20)
        Me.btnPromiseReport2.TabIndex = 16
        Me.btnPromiseReport2.Text = "Ödeme Sözleri(Kayıt Tar.)"
        Me.btnPromiseReport2.ToolTip = "Kayıt Tarihine Göre"
        '
        'btnFileReport
        '
        Me.btnFileReport.Location = New System.Drawing.Point(611, 5)
        Me.btnFileReport.Name = "btnFileReport"
        Me.btnFileReport.Size = New System.Drawing.Size(140, 20)
        Me.btnFileReport.TabIndex = 15
        Me.btnFileReport.Text = "Görüşme Notları Raporu"
        '
        'btnReportCalls
        '
        Me.btnReportCalls.Location = New System.Drawing.Point(489, 30)
        Me.btnReportCalls.Name = "btnReportCalls"
        Me.btnReportCalls.Size = New System.Drawing.Size(137, 20)
        Me.btnReportCalls.TabIndex = 14
        Me.btnReportCalls.Text = "Arama Sonuçları Raporu"
        '
        'btnReportAgentTimes
        '
        Me.btnReportAgentTimes.Location = New System.Drawing.Point(818, 30)
        Me.btnReportAgentTimes.Name = "btnReportAgentTimes"
        Me.btnReportAgentTimes.Size = New System.Drawing.Size(130, 20)
        Me.btnReportAgentTimes.TabIndex = 13
        Me.btnReportAgentTimes.Text = "Agent Görüşme Raporu"
        Me.btnReportAgentTimes.Visible = False
        '
        'btnReportAgents
        '
        Me.btnReportAgents.Location = New System.Drawing.Point(954, 30)
        Me.btnReportAgents.Name = "btnReportAgents"
        Me.btnReportAgents.Size = New System.Drawing.Size(115, 20)
        Me.btnReportAgents.TabIndex = 12
        Me.btnReportAgents.Text = "Agent Föy Raporu"
        Me.btnReportAgents.Visible = False
        '
        'btnReportWorks
        '
        Me.btnReportWorks.Location = New System.Drawing.Point(7, 30)
        Me.btnReportWorks.Name = "btnReportWorks"
        Me.btnReportWorks.Size = New System.Drawing.Size(123, 20)
        Me.btnReportWorks.TabIndex = 11
        Me.btnReportWorks.Text = "Agent Çalışma Raporu"
        '
        'btnPromiseReport
        '
        Me.btnPromiseReport.Location = New System.Drawing.Point(333, 5)
        Me.btnPromiseReport.Name = "btnPromiseReport"
        Me.btnPromiseReport.Size = New System.Drawing.Size(131, 20)
        Me.btnPromiseReport.TabIndex = 10
        Me.btnPromiseReport.Text = "Ödeme Sözleri(Söz Tar.)"
        Me.btnPromiseReport.ToolTip = "Söz Tarihine Göre"
        '
        'btnMissedCalls
        '
        Me.btnMissedCalls.Location = New System.Drawing.Point(234, 5)
        Me.btnMissedCalls.Name = "btnMissedCalls"
        Me.btnMissedCalls.Size = New System.Drawing.Size(93, 20)
        Me.btnMissedCalls.TabIndex = 9
        Me.btnMissedCalls.Text = "Cevapsız Çağrılar"
        '
        'btnAllCalls
        '
        Me.btnAllCalls.Location = New System.Drawing.Point(7, 5)
        Me.btnAllCalls.Name = "btnAllCalls"
        Me.btnAllCalls.Size = New System.Drawing.Size(78, 20)
        Me.btnAllCalls.TabIndex = 8
        Me.btnAllCalls.Text = "Tüm Çağrılar"
        '
        'btnTrunkReport
        '
        Me.btnTrunkReport.Location = New System.Drawing.Point(91, 5)
        Me.btnTrunkReport.Name = "btnTrunkReport"
        Me.btnTrunkReport.Size = New System.Drawing.Size(137, 20)
        Me.btnTrunkReport.TabIndex = 7
        Me.btnTrunkReport.Text = "Dış Arama Çağrı Dağılımı"
        '
        'Tab7
        '
        Me.Tab7.Controls.Add(Me.dgCdr)
        Me.Tab7.Controls.Add(Me.PanelControl6)
        Me.Tab7.Name = "Tab7"
        Me.Tab7.PageVisible = False
        Me.Tab7.Size = New System.Drawing.Size(1025, 619)
        Me.Tab7.Text = "Arama Detayı"
        '
        'dgCdr
        '
        Me.dgCdr.ContextMenuStrip = Me.cntMenu
        Me.dgCdr.Cursor = System.Windows.Forms.Cursors.Default
        Me.dgCdr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgCdr.Location = New System.Drawing.Point(0, 26)
        Me.dgCdr.MainView = Me.dgvCdr
        Me.dgCdr.Name = "dgCdr"
        Me.dgCdr.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit7, Me.RepositoryItemCheckEdit8, Me.RepositoryItemCheckEdit9, Me.RepositoryItemButtonEdit2})
        Me.dgCdr.Size = New System.Drawing.Size(1025, 593)
        Me.dgCdr.TabIndex = 12
        Me.dgCdr.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.dgvCdr})
        '
        'dgvCdr
        '
        Me.dgvCdr.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn60, Me.GridColumn61, Me.GridColumn62, Me.GridColumn63, Me.GridColumn64, Me.GridColumn65, Me.GridColumn66, Me.GridColumn67})
        Me.dgvCdr.GridControl = Me.dgCdr
        Me.dgvCdr.Name = "dgvCdr"
        Me.dgvCdr.OptionsFilter.ShowAllTableValuesInCheckedFilterPopup = False
        Me.dgvCdr.OptionsView.EnableAppearanceEvenRow = True
        Me.dgvCdr.OptionsView.EnableAppearanceOddRow = True
        Me.dgvCdr.OptionsView.ShowFooter = True
        '
        'GridColumn60
        '
        Me.GridColumn60.Caption = "Tarih"
        Me.GridColumn60.DisplayFormat.FormatString = "dd.MM.yyyy HH:mm:ss"
        Me.GridColumn60.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn60.FieldName = "calldate"
        Me.GridColumn60.Name = "GridColumn60"
        Me.GridColumn60.Visible = True
        Me.GridColumn60.VisibleIndex = 0
        '
        'GridColumn61
        '
        Me.GridColumn61.Caption = "Arayan"
        Me.GridColumn61.FieldName = "src"
        Me.GridColumn61.Name = "GridColumn61"
        Me.GridColumn61.Visible = True
        Me.GridColumn61.VisibleIndex = 1
        '
        'GridColumn62
        '
        Me.GridColumn62.Caption = "Aranan"
        Me.GridColumn62.FieldName = "dst"
        Me.GridColumn62.Name = "GridColumn62"
        Me.GridColumn62.Visible = True
        Me.GridColumn62.VisibleIndex = 2
        '
        'GridColumn63
        '
        Me.GridColumn63.Caption = "Arayan Kanal"
        Me.GridColumn63.FieldName = "channel"
        Me.GridColumn63.Name = "GridColumn63"
        Me.GridColumn63.Visible = True
        Me.GridColumn63.VisibleIndex = 3
        '
        'GridColumn64
        '
        Me.GridColumn64.Caption = "Kampanya Kodu"
        Me.GridColumn64.FieldName = "accountcode"
        Me.GridColumn64.Name = "GridColumn64"
        Me.GridColumn64.Visible = True
        Me.GridColumn64.VisibleIndex = 4
        '
        'GridColumn65
        '
        Me.GridColumn65.Caption = "Aranan Kanal"
        Me.GridColumn65.FieldName = "dstchannel"
        Me.GridColumn65.Name = "GridColumn65"
        Me.GridColumn65.Visible = True
        Me.GridColumn65.VisibleIndex = 5
        '
        'GridColumn66
        '
        Me.GridColumn66.Caption = "Durumu"
        Me.GridColumn66.FieldName = "disposition"
        Me.GridColumn66.Name = "GridColumn66"
        Me.GridColumn66.Visible = True
        Me.GridColumn66.VisibleIndex = 6
        '
        'GridColumn67
        '
        Me.GridColumn67.Caption = "Süre"
        Me.GridColumn67.FieldName = "billsec"
        Me.GridColumn67.Name = "GridColumn67"
        Me.GridColumn67.Visible = True
        Me.GridColumn67.VisibleIndex = 7
        '
        'RepositoryItemCheckEdit7
        '
        Me.RepositoryItemCheckEdit7.AutoHeight = False
        Me.RepositoryItemCheckEdit7.Name = "RepositoryItemCheckEdit7"
        Me.RepositoryItemCheckEdit7.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        Me.RepositoryItemCheckEdit7.ReadOnly = True
        Me.RepositoryItemCheckEdit7.ValueChecked = 1
        Me.RepositoryItemCheckEdit7.ValueUnchecked = 0
        '
        'RepositoryItemCheckEdit8
        '
        Me.RepositoryItemCheckEdit8.AutoHeight = False
        Me.RepositoryItemCheckEdit8.Name = "RepositoryItemCheckEdit8"
        Me.RepositoryItemCheckEdit8.ReadOnly = True
        Me.RepositoryItemCheckEdit8.ValueChecked = 1
        Me.RepositoryItemCheckEdit8.ValueUnchecked = 0
        '
        'RepositoryItemCheckEdit9
        '
        Me.RepositoryItemCheckEdit9.AutoHeight = False
        Me.RepositoryItemCheckEdit9.Name = "RepositoryItemCheckEdit9"
        Me.RepositoryItemCheckEdit9.ReadOnly = True
        Me.RepositoryItemCheckEdit9.ValueChecked = 1
        Me.RepositoryItemCheckEdit9.ValueUnchecked = 0
        '
        'RepositoryItemButtonEdit2
        '
        Me.RepositoryItemButtonEdit2.AutoHeight = False
        EditorButtonImageOptions12.EnableTransparency = False
        Me.RepositoryItemButtonEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Düzenle", -1, True, True, False, EditorButtonImageOptions12, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject45, SerializableAppearanceObject46, SerializableAppearanceObject47, SerializableAppearanceObject48, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.RepositoryItemButtonEdit2.Name = "RepositoryItemButtonEdit2"
        Me.RepositoryItemButtonEdit2.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'PanelControl6
        '
        Me.PanelControl6.Controls.Add(Me.ddlSourceDest)
        Me.PanelControl6.Controls.Add(Me.txtPhoneNo)
        Me.PanelControl6.Controls.Add(Me.Label4)
        Me.PanelControl6.Controls.Add(Me.txtEndDate)
        Me.PanelControl6.Controls.Add(Me.Label3)
        Me.PanelControl6.Controls.Add(Me.txtStartDate)
        Me.PanelControl6.Controls.Add(Me.Label18)
        Me.PanelControl6.Controls.Add(Me.btnShowCdr)
        Me.PanelControl6.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl6.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl6.Name = "PanelControl6"
        Me.PanelControl6.Size = New System.Drawing.Size(1025, 26)
        Me.PanelControl6.TabIndex = 13
        '
        'ddlSourceDest
        '
        Me.ddlSourceDest.Location = New System.Drawing.Point(399, 3)
        Me.ddlSourceDest.Name = "ddlSourceDest"
        Me.ddlSourceDest.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ddlSourceDest.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ddlSourceDest.Size = New System.Drawing.Size(100, 20)
        Me.ddlSourceDest.TabIndex = 91
        '
        'txtPhoneNo
        '
        Me.txtPhoneNo.EditValue = ""
        Me.txtPhoneNo.Location = New System.Drawing.Point(505, 3)
        Me.txtPhoneNo.Name = "txtPhoneNo"
        Me.txtPhoneNo.Size = New System.Drawing.Size(99, 20)
        Me.txtPhoneNo.TabIndex = 93
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(356, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 92
        Me.Label4.Text = "Filitre :"
        '
        'txtEndDate
        '
        Me.txtEndDate.EditValue = Nothing
        Me.txtEndDate.Location = New System.Drawing.Point(257, 3)
        Me.txtEndDate.Name = "txtEndDate"
        Me.txtEndDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtEndDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtEndDate.Properties.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.txtEndDate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtEndDate.Properties.EditFormat.FormatString = "dd.MM.yyyy"
        Me.txtEndDate.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtEndDate.Properties.Mask.EditMask = "dd.MM.yyyy"
        Me.txtEndDate.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtEndDate.Size = New System.Drawing.Size(92, 20)
        Me.txtEndDate.TabIndex = 90
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(198, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 13)
        Me.Label3.TabIndex = 89
        Me.Label3.Text = "Bitiş Tarihi :"
        '
        'txtStartDate
        '
        Me.txtStartDate.EditValue = Nothing
        Me.txtStartDate.Location = New System.Drawing.Point(100, 3)
        Me.txtStartDate.Name = "txtStartDate"
        Me.txtStartDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtStartDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtStartDate.Properties.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.txtStartDate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtStartDate.Properties.EditFormat.FormatString = "dd.MM.yyyy"
        Me.txtStartDate.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtStartDate.Properties.Mask.EditMask = "dd.MM.yyyy"
        Me.txtStartDate.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtStartDate.Size = New System.Drawing.Size(92, 20)
        Me.txtStartDate.TabIndex = 88
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(7, 6)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(87, 13)
        Me.Label18.TabIndex = 87
        Me.Label18.Text = "Başlangıç Tarihi :"
        '
        'btnShowCdr
        '
        Me.btnShowCdr.Location = New System.Drawing.Point(610, 3)
        Me.btnShowCdr.Name = "btnShowCdr"
        Me.btnShowCdr.Size = New System.Drawing.Size(93, 20)
        Me.btnShowCdr.TabIndex = 8
        Me.btnShowCdr.Text = "Listele"
        '
        'Tab8
        '
        Me.Tab8.Controls.Add(Me.dgVoice)
        Me.Tab8.Controls.Add(Me.PanelControl7)
        Me.Tab8.Name = "Tab8"
        Me.Tab8.PageVisible = False
        Me.Tab8.Size = New System.Drawing.Size(1025, 619)
        Me.Tab8.Text = "Ses Kayıtları"
        '
        'dgVoice
        '
        Me.dgVoice.ContextMenuStrip = Me.cntMenu
        Me.dgVoice.Cursor = System.Windows.Forms.Cursors.Default
        Me.dgVoice.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgVoice.Location = New System.Drawing.Point(0, 26)
        Me.dgVoice.MainView = Me.dgvVoice
        Me.dgVoice.Name = "dgVoice"
        Me.dgVoice.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.btnPlayRecord})
        Me.dgVoice.Size = New System.Drawing.Size(1025, 593)
        Me.dgVoice.TabIndex = 14
        Me.dgVoice.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.dgvVoice})
        '
        'dgvVoice
        '
        Me.dgvVoice.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn51, Me.GridColumn52, Me.GridColumn53, Me.GridColumn54, Me.GridColumn55, Me.GridColumn56, Me.GridColumn57, Me.GridColumn58, Me.GridColumn59})
        Me.dgvVoice.GridControl = Me.dgVoice
        Me.dgvVoice.Name = "dgvVoice"
        Me.dgvVoice.OptionsFilter.ShowAllTableValuesInCheckedFilterPopup = False
        Me.dgvVoice.OptionsView.EnableAppearanceEvenRow = True
        Me.dgvVoice.OptionsView.EnableAppearanceOddRow = True
        Me.dgvVoice.OptionsView.ShowFooter = True
        '
        'GridColumn51
        '
        Me.GridColumn51.Caption = "Tarih"
        Me.GridColumn51.DisplayFormat.FormatString = "dd.MM.yyyy HH:mm:ss"
        Me.GridColumn51.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn51.FieldName = "calldate"
        Me.GridColumn51.Name = "GridColumn51"
        Me.GridColumn51.OptionsColumn.AllowEdit = False
        Me.GridColumn51.Visible = True
        Me.GridColumn51.VisibleIndex = 0
        '
        'GridColumn52
        '
        Me.GridColumn52.Caption = "Arayan"
        Me.GridColumn52.FieldName = "src"
        Me.GridColumn52.Name = "GridColumn52"
        Me.GridColumn52.OptionsColumn.AllowEdit = False
        Me.GridColumn52.Visible = True
        Me.GridColumn52.VisibleIndex = 1
        '
        'GridColumn53
        '
        Me.GridColumn53.Caption = "Aranan"
        Me.GridColumn53.FieldName = "dst"
        Me.GridColumn53.Name = "GridColumn53"
        Me.GridColumn53.OptionsColumn.AllowEdit = False
        Me.GridColumn53.Visible = True
        Me.GridColumn53.VisibleIndex = 2
        '
        'GridColumn54
        '
        Me.GridColumn54.Caption = "Arayan Kanal"
        Me.GridColumn54.FieldName = "channel"
        Me.GridColumn54.Name = "GridColumn54"
        Me.GridColumn54.OptionsColumn.AllowEdit = False
        Me.GridColumn54.Visible = True
        Me.GridColumn54.VisibleIndex = 3
        '
        'GridColumn55
        '
        Me.GridColumn55.Caption = "Kampanya Kodu"
        Me.GridColumn55.FieldName = "accountcode"
        Me.GridColumn55.Name = "GridColumn55"
        Me.GridColumn55.OptionsColumn.AllowEdit = False
        Me.GridColumn55.Visible = True
        Me.GridColumn55.VisibleIndex = 7
        '
        'GridColumn56
        '
        Me.GridColumn56.Caption = "Aranan Kanal"
        Me.GridColumn56.FieldName = "dstchannel"
        Me.GridColumn56.Name = "GridColumn56"
        Me.GridColumn56.OptionsColumn.AllowEdit = False
        Me.GridColumn56.Visible = True
        Me.GridColumn56.VisibleIndex = 4
        '
        'GridColumn57
        '
        Me.GridColumn57.Caption = "Durumu"
        Me.GridColumn57.FieldName = "disposition"
        Me.GridColumn57.Name = "GridColumn57"
        Me.GridColumn57.OptionsColumn.AllowEdit = False
        Me.GridColumn57.Visible = True
        Me.GridColumn57.VisibleIndex = 5
        '
        'GridColumn58
        '
        Me.GridColumn58.Caption = "Görüşme Süresi"
        Me.GridColumn58.FieldName = "billsec"
        Me.GridColumn58.Name = "GridColumn58"
        Me.GridColumn58.OptionsColumn.AllowEdit = False
        Me.GridColumn58.Visible = True
        Me.GridColumn58.VisibleIndex = 6
        '
        'GridColumn59
        '
        Me.GridColumn59.Caption = "Ses Kaydı"
        Me.GridColumn59.ColumnEdit = Me.btnPlayRecord
        Me.GridColumn59.FieldName = "userfield"
        Me.GridColumn59.Name = "GridColumn59"
        Me.GridColumn59.Visible = True
        Me.GridColumn59.VisibleIndex = 8
        '
        'btnPlayRecord
        '
        Me.btnPlayRecord.AllowFocused = False
        Me.btnPlayRecord.AutoHeight = False
        EditorButtonImageOptions13.EnableTransparency = False
        Me.btnPlayRecord.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.OK, "Oynat", -1, True, True, False, EditorButtonImageOptions13, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject49, SerializableAppearanceObject50, SerializableAppearanceObject51, SerializableAppearanceObject52, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.btnPlayRecord.Name = "btnPlayRecord"
        Me.btnPlayRecord.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'PanelControl7
        '
        Me.PanelControl7.Controls.Add(Me.btnExportVoice)
        Me.PanelControl7.Controls.Add(Me.ddlSourceDestV)
        Me.PanelControl7.Controls.Add(Me.txtPhoneNoV)
        Me.PanelControl7.Controls.Add(Me.Label5)
        Me.PanelControl7.Controls.Add(Me.txtEndDateV)
        Me.PanelControl7.Controls.Add(Me.Label6)
        Me.PanelControl7.Controls.Add(Me.txtStartDateV)
        Me.PanelControl7.Controls.Add(Me.Label7)
        Me.PanelControl7.Controls.Add(Me.btnShowVoiceRecord)
        Me.PanelControl7.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl7.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl7.Name = "PanelControl7"
        Me.PanelControl7.Size = New System.Drawing.Size(1025, 26)
        Me.PanelControl7.TabIndex = 15
        '
        'btnExportVoice
        '
        Me.btnExportVoice.Location = New System.Drawing.Point(721, 3)
        Me.btnExportVoice.Name = "btnExportVoice"
        Me.btnExportVoice.Size = New System.Drawing.Size(93, 20)
        Me.btnExportVoice.TabIndex = 94
        Me.btnExportVoice.Text = "Dışa Aktar"
        '
        'ddlSourceDestV
        '
        Me.ddlSourceDestV.Location = New System.Drawing.Point(399, 3)
        Me.ddlSourceDestV.Name = "ddlSourceDestV"
        Me.ddlSourceDestV.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ddlSourceDestV.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ddlSourceDestV.Size = New System.Drawing.Size(100, 20)
        Me.ddlSourceDestV.TabIndex = 91
        '
        'txtPhoneNoV
        '
        Me.txtPhoneNoV.EditValue = ""
        Me.txtPhoneNoV.Location = New System.Drawing.Point(505, 3)
        Me.txtPhoneNoV.Name = "txtPhoneNoV"
        Me.txtPhoneNoV.Size = New System.Drawing.Size(99, 20)
        Me.txtPhoneNoV.TabIndex = 93
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(356, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 13)
        Me.Label5.TabIndex = 92
        Me.Label5.Text = "Filitre :"
        '
        'txtEndDateV
        '
        Me.txtEndDateV.EditValue = Nothing
        Me.txtEndDateV.Location = New System.Drawing.Point(257, 3)
        Me.txtEndDateV.Name = "txtEndDateV"
        Me.txtEndDateV.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtEndDateV.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtEndDateV.Properties.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.txtEndDateV.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtEndDateV.Properties.EditFormat.FormatString = "dd.MM.yyyy"
        Me.txtEndDateV.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtEndDateV.Properties.Mask.EditMask = "dd.MM.yyyy"
        Me.txtEndDateV.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtEndDateV.Size = New System.Drawing.Size(92, 20)
        Me.txtEndDateV.TabIndex = 90
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(198, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 13)
        Me.Label6.TabIndex = 89
        Me.Label6.Text = "Bitiş Tarihi :"
        '
        'txtStartDateV
        '
        Me.txtStartDateV.EditValue = Nothing
        Me.txtStartDateV.Location = New System.Drawing.Point(100, 3)
        Me.txtStartDateV.Name = "txtStartDateV"
        Me.txtStartDateV.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtStartDateV.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtStartDateV.Properties.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.txtStartDateV.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtStartDateV.Properties.EditFormat.FormatString = "dd.MM.yyyy"
        Me.txtStartDateV.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtStartDateV.Properties.Mask.EditMask = "dd.MM.yyyy"
        Me.txtStartDateV.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtStartDateV.Size = New System.Drawing.Size(92, 20)
        Me.txtStartDateV.TabIndex = 88
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(7, 6)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(87, 13)
        Me.Label7.TabIndex = 87
        Me.Label7.Text = "Başlangıç Tarihi :"
        '
        'btnShowVoiceRecord
        '
        Me.btnShowVoiceRecord.Location = New System.Drawing.Point(610, 3)
        Me.btnShowVoiceRecord.Name = "btnShowVoiceRecord"
        Me.btnShowVoiceRecord.Size = New System.Drawing.Size(93, 20)
        Me.btnShowVoiceRecord.TabIndex = 8
        Me.btnShowVoiceRecord.Text = "Listele"
        '
        'Tab999
        '
        Me.Tab999.Controls.Add(Me.dgLogs)
        Me.Tab999.Controls.Add(Me.PanelControl11)
        Me.Tab999.Name = "Tab999"
        Me.Tab999.PageVisible = False
        Me.Tab999.Size = New System.Drawing.Size(1025, 619)
        Me.Tab999.Text = "Log Kayıtları"
        '
        'dgLogs
        '
        Me.dgLogs.ContextMenuStrip = Me.cntMenu
        Me.dgLogs.Cursor = System.Windows.Forms.Cursors.Default
        Me.dgLogs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgLogs.Location = New System.Drawing.Point(0, 26)
        Me.dgLogs.MainView = Me.dgvLogs
        Me.dgLogs.Name = "dgLogs"
        Me.dgLogs.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemButtonEdit9})
        Me.dgLogs.Size = New System.Drawing.Size(1025, 593)
        Me.dgLogs.TabIndex = 16
        Me.dgLogs.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.dgvLogs})
        '
        'dgvLogs
        '
        Me.dgvLogs.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn238, Me.GridColumn239, Me.GridColumn240, Me.GridColumn241, Me.GridColumn242})
        Me.dgvLogs.GridControl = Me.dgLogs
        Me.dgvLogs.Name = "dgvLogs"
        Me.dgvLogs.OptionsFilter.ShowAllTableValuesInCheckedFilterPopup = False
        Me.dgvLogs.OptionsView.EnableAppearanceEvenRow = True
        Me.dgvLogs.OptionsView.EnableAppearanceOddRow = True
        Me.dgvLogs.OptionsView.ShowFooter = True
        '
        'GridColumn238
        '
        Me.GridColumn238.Caption = "Tarih"
        Me.GridColumn238.DisplayFormat.FormatString = "dd.MM.yyyy HH:mm:ss"
        Me.GridColumn238.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn238.FieldName = "LogDate"
        Me.GridColumn238.Name = "GridColumn238"
        Me.GridColumn238.OptionsColumn.AllowEdit = False
        Me.GridColumn238.Visible = True
        Me.GridColumn238.VisibleIndex = 0
        Me.GridColumn238.Width = 148
        '
        'GridColumn239
        '
        Me.GridColumn239.Caption = "Kullanıcı"
        Me.GridColumn239.FieldName = "LogUser"
        Me.GridColumn239.Name = "GridColumn239"
        Me.GridColumn239.OptionsColumn.AllowEdit = False
        Me.GridColumn239.Visible = True
        Me.GridColumn239.VisibleIndex = 1
        Me.GridColumn239.Width = 127
        '
        'GridColumn240
        '
        Me.GridColumn240.Caption = "Bilgisayar"
        Me.GridColumn240.FieldName = "LogComputer"
        Me.GridColumn240.Name = "GridColumn240"
        Me.GridColumn240.OptionsColumn.AllowEdit = False
        Me.GridColumn240.Visible = True
        Me.GridColumn240.VisibleIndex = 2
        Me.GridColumn240.Width = 127
        '
        'GridColumn241
        '
        Me.GridColumn241.Caption = "Başlık"
        Me.GridColumn241.FieldName = "LogTitle"
        Me.GridColumn241.Name = "GridColumn241"
        Me.GridColumn241.OptionsColumn.AllowEdit = False
        Me.GridColumn241.Visible = True
        Me.GridColumn241.VisibleIndex = 3
        Me.GridColumn241.Width = 122
        '
        'GridColumn242
        '
        Me.GridColumn242.Caption = "Log Detay"
        Me.GridColumn242.FieldName = "LogDetails"
        Me.GridColumn242.Name = "GridColumn242"
        Me.GridColumn242.OptionsColumn.AllowEdit = False
        Me.GridColumn242.Visible = True
        Me.GridColumn242.VisibleIndex = 4
        Me.GridColumn242.Width = 540
        '
        'RepositoryItemButtonEdit9
        '
        Me.RepositoryItemButtonEdit9.AllowFocused = False
        Me.RepositoryItemButtonEdit9.AutoHeight = False
        EditorButtonImageOptions14.EnableTransparency = False
        Me.RepositoryItemButtonEdit9.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.OK, "Oynat", -1, True, True, False, EditorButtonImageOptions14, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject53, SerializableAppearanceObject54, SerializableAppearanceObject55, SerializableAppearanceObject56, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.RepositoryItemButtonEdit9.Name = "RepositoryItemButtonEdit9"
        Me.RepositoryItemButtonEdit9.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'PanelControl11
        '
        Me.PanelControl11.Controls.Add(Me.txtEndDateLog)
        Me.PanelControl11.Controls.Add(Me.Label9)
        Me.PanelControl11.Controls.Add(Me.txtStartDateLog)
        Me.PanelControl11.Controls.Add(Me.Label10)
        Me.PanelControl11.Controls.Add(Me.btnShowLogs)
        Me.PanelControl11.Controls.Add(Me.btnCalisilanKlasoruAc)
        Me.PanelControl11.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl11.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl11.Name = "PanelControl11"
        Me.PanelControl11.Size = New System.Drawing.Size(1025, 26)
        Me.PanelControl11.TabIndex = 17
        '
        'txtEndDateLog
        '
        Me.txtEndDateLog.EditValue = Nothing
        Me.txtEndDateLog.Location = New System.Drawing.Point(257, 3)
        Me.txtEndDateLog.Name = "txtEndDateLog"
        Me.txtEndDateLog.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtEndDateLog.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtEndDateLog.Properties.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.txtEndDateLog.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtEndDateLog.Properties.EditFormat.FormatString = "dd.MM.yyyy"
        Me.txtEndDateLog.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtEndDateLog.Properties.Mask.EditMask = "dd.MM.yyyy"
        Me.txtEndDateLog.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtEndDateLog.Size = New System.Drawing.Size(92, 20)
        Me.txtEndDateLog.TabIndex = 90
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(198, 6)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(62, 13)
        Me.Label9.TabIndex = 89
        Me.Label9.Text = "Bitiş Tarihi :"
        '
        'txtStartDateLog
        '
        Me.txtStartDateLog.EditValue = Nothing
        Me.txtStartDateLog.Location = New System.Drawing.Point(100, 3)
        Me.txtStartDateLog.Name = "txtStartDateLog"
        Me.txtStartDateLog.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtStartDateLog.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtStartDateLog.Properties.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.txtStartDateLog.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtStartDateLog.Properties.EditFormat.FormatString = "dd.MM.yyyy"
        Me.txtStartDateLog.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtStartDateLog.Properties.Mask.EditMask = "dd.MM.yyyy"
        Me.txtStartDateLog.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtStartDateLog.Size = New System.Drawing.Size(92, 20)
        Me.txtStartDateLog.TabIndex = 88
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(7, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(87, 13)
        Me.Label10.TabIndex = 87
        Me.Label10.Text = "Başlangıç Tarihi :"
        '
        'btnShowLogs
        '
        Me.btnShowLogs.Location = New System.Drawing.Point(355, 2)
        Me.btnShowLogs.Name = "btnShowLogs"
        Me.btnShowLogs.Size = New System.Drawing.Size(93, 20)
        Me.btnShowLogs.TabIndex = 8
        Me.btnShowLogs.Text = "Listele"
        '
        'btnCalisilanKlasoruAc
        '
        Me.btnCalisilanKlasoruAc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCalisilanKlasoruAc.Location = New System.Drawing.Point(916, 3)
        Me.btnCalisilanKlasoruAc.Name = "btnCalisilanKlasoruAc"
        Me.btnCalisilanKlasoruAc.Size = New System.Drawing.Size(100, 20)
        Me.btnCalisilanKlasoruAc.TabIndex = 9
        Me.btnCalisilanKlasoruAc.Text = "Çalışılan klasörü aç"
        '
        'tmrIvrStatus
        '
        Me.tmrIvrStatus.Interval = 1000
        '
        'tmrIvr
        '
        Me.tmrIvr.Interval = 60000
        '
        'tmrOto
        '
        Me.tmrOto.Interval = 60000
        '
        'tmrOtoStatus
        '
        Me.tmrOtoStatus.Interval = 1000
        '
        'tmrImport
        '
        Me.tmrImport.Interval = 60000
        '
        'GridColumn112
        '
        Me.GridColumn112.Caption = "Ssk Durumu"
        Me.GridColumn112.FieldName = "Ssk"
        Me.GridColumn112.Name = "GridColumn112"
        Me.GridColumn112.Visible = True
        Me.GridColumn112.VisibleIndex = 2
        '
        'cntMenu118
        '
        Me.cntMenu118.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.SorguSonuçlarınıExceleGönderToolStripMenuItem})
        Me.cntMenu118.Name = "cntMenu"
        Me.cntMenu118.Size = New System.Drawing.Size(246, 48)
        Me.cntMenu118.Text = "Menu"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(245, 22)
        Me.ToolStripMenuItem1.Text = "Excel'e Gönder"
        '
        'SorguSonuçlarınıExceleGönderToolStripMenuItem
        '
        Me.SorguSonuçlarınıExceleGönderToolStripMenuItem.Name = "SorguSonuçlarınıExceleGönderToolStripMenuItem"
        Me.SorguSonuçlarınıExceleGönderToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.SorguSonuçlarınıExceleGönderToolStripMenuItem.Text = "Sorgu Sonuçlarını Excele Gönder"
        '
        'frmMain
        '
        Me.ClientSize = New System.Drawing.Size(1031, 673)
        Me.Controls.Add(Me.pnlMain)
        Me.IconOptions.Icon = CType(resources.GetObject("frmMain.IconOptions.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmMain"
        Me.Text = "Selviren Yönetim v2.5.4"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.btnEditCustomer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnDeleteCustomer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlNavBarInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlNavBarInfo.ResumeLayout(False)
        Me.pnlNavBarInfo.PerformLayout()
        CType(Me.pnlMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMain.ResumeLayout(False)
        CType(Me.tabMenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMenu.ResumeLayout(False)
        Me.Tab0.ResumeLayout(False)
        CType(Me.dgExtensions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cntMenu.ResumeLayout(False)
        CType(Me.dgvExtensions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnEditExtension, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnDeleteExtension, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl8.ResumeLayout(False)
        Me.Tab10.ResumeLayout(False)
        CType(Me.dgGroups, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvGroups, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnEditGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnDeleteGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl12.ResumeLayout(False)
        Me.Tab1.ResumeLayout(False)
        CType(Me.dgCustomers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cntMenuCustomer.ResumeLayout(False)
        CType(Me.dgvCustomers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.PanelControl14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl14.ResumeLayout(False)
        Me.PanelControl14.PerformLayout()
        CType(Me.cmbCustomerLayout.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab2.ResumeLayout(False)
        CType(Me.dgSms, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvSms, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.Tab9.ResumeLayout(False)
        CType(Me.dgTcknSms, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvTcknSms, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl10.ResumeLayout(False)
        Me.PanelControl10.PerformLayout()
        Me.Tab3.ResumeLayout(False)
        CType(Me.dg118, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv118, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl9.ResumeLayout(False)
        Me.PanelControl9.PerformLayout()
        Me.Tab11.ResumeLayout(False)
        CType(Me.dgGsmByTc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvGsmByTc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl13.ResumeLayout(False)
        Me.PanelControl13.PerformLayout()
        Me.Tab4.ResumeLayout(False)
        CType(Me.dgIvr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvIvr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnReportIvr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnEditIvr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnDeleteIvr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.PanelControl3.PerformLayout()
        Me.Tab5.ResumeLayout(False)
        CType(Me.dgOto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvOto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnReportOto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnEditOto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnDeleteOto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCallParents, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        Me.PanelControl4.PerformLayout()
        Me.Tab6.ResumeLayout(False)
        CType(Me.dgReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl5.ResumeLayout(False)
        Me.Tab7.ResumeLayout(False)
        CType(Me.dgCdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvCdr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl6.ResumeLayout(False)
        Me.PanelControl6.PerformLayout()
        CType(Me.ddlSourceDest.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhoneNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEndDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEndDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStartDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStartDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab8.ResumeLayout(False)
        CType(Me.dgVoice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvVoice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnPlayRecord, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl7.ResumeLayout(False)
        Me.PanelControl7.PerformLayout()
        CType(Me.ddlSourceDestV.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhoneNoV.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEndDateV.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEndDateV.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStartDateV.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStartDateV.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab999.ResumeLayout(False)
        CType(Me.dgLogs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvLogs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl11.ResumeLayout(False)
        Me.PanelControl11.PerformLayout()
        CType(Me.txtEndDateLog.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEndDateLog.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStartDateLog.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStartDateLog.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cntMenu118.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
