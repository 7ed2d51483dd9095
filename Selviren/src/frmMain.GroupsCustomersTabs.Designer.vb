Partial Class frmMain
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim EditorButtonImageOptions7 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions9 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.PanelControl8.Controls.Add(Me.btnRefreshExtensions)
        Me.PanelControl8.Controls.Add(Me.SimpleButton1)
        Me.PanelControl8.Controls.Add(Me.btnAddnewExtension)
        Me.PanelControl8.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl8.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl8.Name = "PanelControl8"
        Me.PanelControl8.Size = New System.Drawing.Size(1025, 30)
        Me.PanelControl8.TabIndex = 10
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Location = New System.Drawing.Point(496, 5)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(90, 20)
        Me.SimpleButton2.TabIndex = 11
        Me.SimpleButton2.Text = "Test"
        Me.SimpleButton2.Visible = False
        '
        'btnEditCrmSettings
        '
        Me.btnEditCrmSettings.Location = New System.Drawing.Point(96, 5)
        Me.btnEditCrmSettings.Name = "btnEditCrmSettings"
        Me.btnEditCrmSettings.Size = New System.Drawing.Size(90, 20)
        Me.btnEditCrmSettings.TabIndex = 10
        Me.btnEditCrmSettings.Text = "Crm Ayarları"
        '
        'btnRefreshExtensions
        '
        Me.btnRefreshExtensions.Location = New System.Drawing.Point(7, 5)
        Me.btnRefreshExtensions.Name = "btnRefreshExtensions"
        Me.btnRefreshExtensions.Size = New System.Drawing.Size(83, 20)
        Me.btnRefreshExtensions.TabIndex = 9
        Me.btnRefreshExtensions.Text = "Listeyi Yenile"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Location = New System.Drawing.Point(344, 3)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(90, 20)
        Me.SimpleButton1.TabIndex = 6
        Me.SimpleButton1.Text = "+ Dahili Ekle"
        Me.SimpleButton1.Visible = False
        '
        'btnAddnewExtension
        '
        Me.btnAddnewExtension.Location = New System.Drawing.Point(192, 5)
        Me.btnAddnewExtension.Name = "btnAddnewExtension"
        Me.btnAddnewExtension.Size = New System.Drawing.Size(90, 20)
        Me.btnAddnewExtension.TabIndex = 5
        Me.btnAddnewExtension.Text = "+ Dahili Ekle"
        '
        'Tab10
        '
        Me.Tab10.Controls.Add(Me.dgGroups)
        Me.Tab10.Controls.Add(Me.PanelControl12)
        Me.Tab10.Name = "Tab10"
        Me.Tab10.PageVisible = False
        Me.Tab10.Size = New System.Drawing.Size(1025, 619)
        Me.Tab10.Text = "Kurum Listesi"
        '
        'dgGroups
        '
        Me.dgGroups.ContextMenuStrip = Me.cntMenu
        Me.dgGroups.Cursor = System.Windows.Forms.Cursors.Default
        Me.dgGroups.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgGroups.Location = New System.Drawing.Point(0, 30)
        Me.dgGroups.MainView = Me.dgvGroups
        Me.dgGroups.Name = "dgGroups"
        Me.dgGroups.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.btnEditGroup, Me.btnDeleteGroup})
        Me.dgGroups.Size = New System.Drawing.Size(1025, 589)
        Me.dgGroups.TabIndex = 13
        Me.dgGroups.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.dgvGroups})
        '
        'dgvGroups
        '
        Me.dgvGroups.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn247, Me.GridColumn248, Me.GridColumn249, Me.colEditGroup, Me.colDeleteGroup})
        Me.dgvGroups.GridControl = Me.dgGroups
        Me.dgvGroups.Name = "dgvGroups"
        Me.dgvGroups.OptionsFilter.ShowAllTableValuesInCheckedFilterPopup = False
        Me.dgvGroups.OptionsView.EnableAppearanceEvenRow = True
        Me.dgvGroups.OptionsView.EnableAppearanceOddRow = True
        Me.dgvGroups.OptionsView.ShowFooter = True
        '
        'GridColumn247
        '
        Me.GridColumn247.Caption = "GroupId"
        Me.GridColumn247.FieldName = "GroupId"
        Me.GridColumn247.Name = "GridColumn247"
        Me.GridColumn247.OptionsColumn.AllowEdit = False
        Me.GridColumn247.OptionsColumn.ReadOnly = True
        '
        'GridColumn248
        '
        Me.GridColumn248.Caption = "Kurum Adı"
        Me.GridColumn248.FieldName = "GroupName"
        Me.GridColumn248.Name = "GridColumn248"
        Me.GridColumn248.OptionsColumn.AllowEdit = False
        Me.GridColumn248.OptionsColumn.ReadOnly = True
        Me.GridColumn248.Visible = True
        Me.GridColumn248.VisibleIndex = 0
        Me.GridColumn248.Width = 536
        '
        'GridColumn249
        '
        Me.GridColumn249.Caption = "Föy Sayısı"
        Me.GridColumn249.FieldName = "GroupCount"
        Me.GridColumn249.Name = "GridColumn249"
        Me.GridColumn249.OptionsColumn.AllowEdit = False
        Me.GridColumn249.OptionsColumn.ReadOnly = True
        Me.GridColumn249.Visible = True
        Me.GridColumn249.VisibleIndex = 1
        '
        'colEditGroup
        '
        Me.colEditGroup.Caption = "Düzenle"
        Me.colEditGroup.ColumnEdit = Me.btnEditGroup
        Me.colEditGroup.FieldName = "GroupId"
        Me.colEditGroup.Name = "colEditGroup"
        Me.colEditGroup.Visible = True
        Me.colEditGroup.VisibleIndex = 2
        Me.colEditGroup.Width = 107
        '
        'btnEditGroup
        '
        Me.btnEditGroup.AutoHeight = False
        EditorButtonImageOptions7.EnableTransparency = False
        Me.btnEditGroup.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Düzenle", -1, True, True, False, EditorButtonImageOptions7, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.btnEditGroup.Name = "btnEditGroup"
        Me.btnEditGroup.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'colDeleteGroup
        '
        Me.colDeleteGroup.Caption = "Sil"
        Me.colDeleteGroup.ColumnEdit = Me.btnDeleteGroup
        Me.colDeleteGroup.FieldName = "GroupId"
        Me.colDeleteGroup.Name = "colDeleteGroup"
        Me.colDeleteGroup.Visible = True
        Me.colDeleteGroup.VisibleIndex = 3
        Me.colDeleteGroup.Width = 81
        '
        'btnDeleteGroup
        '
        Me.btnDeleteGroup.AutoHeight = False
        EditorButtonImageOptions9.EnableTransparency = False
        Me.btnDeleteGroup.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Sil", -1, True, True, False, EditorButtonImageOptions9, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.btnDeleteGroup.Name = "btnDeleteGroup"
        Me.btnDeleteGroup.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'PanelControl12
        '
        Me.PanelControl12.Controls.Add(Me.btnRefreshGroups)
        Me.PanelControl12.Controls.Add(Me.btnTransferGroup)
        Me.PanelControl12.Controls.Add(Me.btnAddNewGroup)
        Me.PanelControl12.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl12.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl12.Name = "PanelControl12"
        Me.PanelControl12.Size = New System.Drawing.Size(1025, 30)
        Me.PanelControl12.TabIndex = 12
        '
        'btnRefreshGroups
        '
        Me.btnRefreshGroups.Location = New System.Drawing.Point(7, 5)
        Me.btnRefreshGroups.Name = "btnRefreshGroups"
        Me.btnRefreshGroups.Size = New System.Drawing.Size(83, 20)
        Me.btnRefreshGroups.TabIndex = 10
        Me.btnRefreshGroups.Text = "Listeyi Yenile"
        '
        'btnTransferGroup
        '
        Me.btnTransferGroup.Location = New System.Drawing.Point(198, 5)
        Me.btnTransferGroup.Name = "btnTransferGroup"
        Me.btnTransferGroup.Size = New System.Drawing.Size(144, 20)
        Me.btnTransferGroup.TabIndex = 8
        Me.btnTransferGroup.Text = "+Toplu Föy Transferi"
        '
        'btnAddNewGroup
        '
        Me.btnAddNewGroup.Location = New System.Drawing.Point(96, 5)
        Me.btnAddNewGroup.Name = "btnAddNewGroup"
        Me.btnAddNewGroup.Size = New System.Drawing.Size(96, 20)
        Me.btnAddNewGroup.TabIndex = 7
        Me.btnAddNewGroup.Text = "+ Kurum Ekle"
        '
        'Tab1
        '
        Me.Tab1.Controls.Add(Me.dgCustomers)
        Me.Tab1.Controls.Add(Me.PanelControl1)
        Me.Tab1.Controls.Add(Me.PanelControl14)
        Me.Tab1.Name = "Tab1"
        Me.Tab1.PageVisible = False
        Me.Tab1.Size = New System.Drawing.Size(1025, 619)
        Me.Tab1.Text = "Föy Listesi"
        '
        'dgCustomers
        '
        Me.dgCustomers.ContextMenuStrip = Me.cntMenuCustomer
        Me.dgCustomers.Cursor = System.Windows.Forms.Cursors.Default
        Me.dgCustomers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgCustomers.Location = New System.Drawing.Point(0, 30)
        Me.dgCustomers.MainView = Me.dgvCustomers
        Me.dgCustomers.Name = "dgCustomers"
        Me.dgCustomers.Size = New System.Drawing.Size(1025, 563)
        Me.dgCustomers.TabIndex = 8
        Me.dgCustomers.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.dgvCustomers})
        '
        'cntMenuCustomer
        '
        Me.cntMenuCustomer.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnExportCustomerToExcel, Me.btnExportCustomerToExcelOrg})
        Me.cntMenuCustomer.Name = "cntMenu"
        Me.cntMenuCustomer.Size = New System.Drawing.Size(235, 48)
        Me.cntMenuCustomer.Text = "Menu"
        '
        'btnExportCustomerToExcel
        '
        Me.btnExportCustomerToExcel.Name = "btnExportCustomerToExcel"
        Me.btnExportCustomerToExcel.Size = New System.Drawing.Size(234, 22)
        Me.btnExportCustomerToExcel.Text = "Excel'e Gönder(Görünüm)"
        '
        'btnExportCustomerToExcelOrg
        '
        Me.btnExportCustomerToExcelOrg.Name = "btnExportCustomerToExcelOrg"
        Me.btnExportCustomerToExcelOrg.Size = New System.Drawing.Size(234, 22)
        Me.btnExportCustomerToExcelOrg.Text = "Excel'e Gönder(Orjinal format)"
        '
        'dgvCustomers
        '
        Me.dgvCustomers.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.dgcColRecId, Me.dgcColGroupName, Me.dgcColFileNo, Me.GridColumn3, Me.GridColumn89, Me.GridColumn90, Me.GridColumn91, Me.GridColumn9, Me.GridColumn10, Me.GridColumn243, Me.GridColumn11, Me.GridColumn6, Me.GridColumn96, Me.GridColumn97, Me.GridColumn98, Me.GridColumn99, Me.GridColumn88, Me.GridColumn4, Me.GridColumn49, Me.GridColumn5, Me.GridColumn72, Me.GridColumn73, Me.GridColumn78, Me.GridColumn77, Me.GridColumn76, Me.GridColumn75, Me.GridColumn221, Me.GridColumn80, Me.GridColumn68, Me.GridColumn70, Me.GridColumn81, Me.GridColumn223, Me.GridColumn224, Me.GridColumn225, Me.GridColumn74, Me.GridColumn7, Me.GridColumn37, Me.GridColumn8, Me.GridColumn12, Me.GridColumn86, Me.GridColumn69, Me.GridColumn79, Me.GridColumn93, Me.GridColumn92, Me.GridColumn48, Me.GridColumn83, Me.GridColumn94, Me.GridColumn122, Me.GridColumn101, Me.GridColumn1, Me.GridColumn222, Me.GridColumn250, Me.colCustomerEdit, Me.colCustomerDelete})
        Me.dgvCustomers.CustomizationFormBounds = New System.Drawing.Rectangle(814, 456, 210, 172)
        Me.dgvCustomers.GridControl = Me.dgCustomers
        Me.dgvCustomers.Name = "dgvCustomers"
        Me.dgvCustomers.OptionsFilter.ShowAllTableValuesInCheckedFilterPopup = False
        Me.dgvCustomers.OptionsView.EnableAppearanceEvenRow = True
        Me.dgvCustomers.OptionsView.EnableAppearanceOddRow = True
        Me.dgvCustomers.OptionsView.ShowFooter = True
        '
        'dgcColRecId
        '
        Me.dgcColRecId.Caption = "RecId"
        Me.dgcColRecId.FieldName = "RecId"
        Me.dgcColRecId.Name = "dgcColRecId"
        Me.dgcColRecId.OptionsColumn.AllowEdit = False
        Me.dgcColRecId.OptionsColumn.ReadOnly = True
        Me.dgcColRecId.Width = 40
        '
        'dgcColGroupName
        '
        Me.dgcColGroupName.Caption = "Kurum Adı"
        Me.dgcColGroupName.FieldName = "GroupName"
        Me.dgcColGroupName.Name = "dgcColGroupName"
        Me.dgcColGroupName.OptionsColumn.AllowEdit = False
        Me.dgcColGroupName.OptionsColumn.ReadOnly = True
        Me.dgcColGroupName.Visible = True
        Me.dgcColGroupName.VisibleIndex = 0
        Me.dgcColGroupName.Width = 54
        '
        'dgcColFileNo
        '
        Me.dgcColFileNo.Caption = "Föy No"
        Me.dgcColFileNo.FieldName = "FileNo"
        Me.dgcColFileNo.Name = "dgcColFileNo"
        Me.dgcColFileNo.OptionsColumn.AllowEdit = False
        Me.dgcColFileNo.OptionsColumn.ReadOnly = True
        Me.dgcColFileNo.Visible = True
        Me.dgcColFileNo.VisibleIndex = 1
        Me.dgcColFileNo.Width = 58
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Hukuki Durumu"
        Me.GridColumn3.FieldName = "FileStatus"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.AllowEdit = False
        Me.GridColumn3.OptionsColumn.ReadOnly = True
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 2
        Me.GridColumn3.Width = 83
        '
        'GridColumn89
        '
        Me.GridColumn89.Caption = "İcra Dairesi"
        Me.GridColumn89.FieldName = "IcraDairesi"
        Me.GridColumn89.Name = "GridColumn89"
        Me.GridColumn89.OptionsColumn.AllowEdit = False
        Me.GridColumn89.OptionsColumn.ReadOnly = True
        Me.GridColumn89.Visible = True
        Me.GridColumn89.VisibleIndex = 3
        Me.GridColumn89.Width = 66
        '
        'GridColumn90
        '
        Me.GridColumn90.Caption = "Esas No"
        Me.GridColumn90.FieldName = "EsasNo"
        Me.GridColumn90.Name = "GridColumn90"
        Me.GridColumn90.OptionsColumn.AllowEdit = False
        Me.GridColumn90.OptionsColumn.ReadOnly = True
        Me.GridColumn90.Visible = True
        Me.GridColumn90.VisibleIndex = 4
        Me.GridColumn90.Width = 49
        '
        'GridColumn91
        '
        Me.GridColumn91.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn91.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn91.Caption = "Uyap Sorgulandı"
        Me.GridColumn91.FieldName = "UyapChecked"
        Me.GridColumn91.Name = "GridColumn91"
        Me.GridColumn91.OptionsColumn.AllowEdit = False
        Me.GridColumn91.OptionsColumn.ReadOnly = True
        Me.GridColumn91.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.GridColumn91.Visible = True
        Me.GridColumn91.VisibleIndex = 5
        Me.GridColumn91.Width = 90
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "Dosya Tarihi"
        Me.GridColumn9.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.GridColumn9.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn9.FieldName = "FileDate"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.OptionsColumn.AllowEdit = False
        Me.GridColumn9.OptionsColumn.ReadOnly = True
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 6
        Me.GridColumn9.Width = 71
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "Dosya Türü"
        Me.GridColumn10.FieldName = "FileType"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.OptionsColumn.AllowEdit = False
        Me.GridColumn10.OptionsColumn.ReadOnly = True
        Me.GridColumn10.Width = 71
        '
        'GridColumn243
        '
        Me.GridColumn243.Caption = "Borçlu Türü"
        Me.GridColumn243.FieldName = "FileCompany"
        Me.GridColumn243.Name = "GridColumn243"
        Me.GridColumn243.OptionsColumn.AllowEdit = False
        Me.GridColumn243.OptionsColumn.ReadOnly = True
        Me.GridColumn243.Visible = True
        Me.GridColumn243.VisibleIndex = 7
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "Müşteri No"
        Me.GridColumn11.FieldName = "FileAccount"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.OptionsColumn.AllowEdit = False
        Me.GridColumn11.OptionsColumn.ReadOnly = True
        Me.GridColumn11.Width = 31
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "Adı Soyadı"
        Me.GridColumn6.FieldName = "Name0"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.OptionsColumn.AllowEdit = False
        Me.GridColumn6.OptionsColumn.ReadOnly = True
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 8
        Me.GridColumn6.Width = 63
        '
        'GridColumn96
        '
        Me.GridColumn96.Caption = "T.C. Kimlik No"
        Me.GridColumn96.FieldName = "TcNo"
        Me.GridColumn96.Name = "GridColumn96"
        Me.GridColumn96.OptionsColumn.AllowEdit = False
        Me.GridColumn96.OptionsColumn.ReadOnly = True
        '
        'GridColumn97
        '
        Me.GridColumn97.Caption = "Doğum Tarihi"
        Me.GridColumn97.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.GridColumn97.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn97.FieldName = "BirthDate"
        Me.GridColumn97.Name = "GridColumn97"
        Me.GridColumn97.OptionsColumn.AllowEdit = False
        Me.GridColumn97.OptionsColumn.ReadOnly = True
        '
        'GridColumn98
        '
        Me.GridColumn98.Caption = "Baba Adı"
        Me.GridColumn98.FieldName = "FatherName"
        Me.GridColumn98.Name = "GridColumn98"
        Me.GridColumn98.OptionsColumn.AllowEdit = False
        Me.GridColumn98.OptionsColumn.ReadOnly = True
        '
        'GridColumn99
        '
        Me.GridColumn99.Caption = "Ana Adı"
        Me.GridColumn99.FieldName = "MotherName"
        Me.GridColumn99.Name = "GridColumn99"
        Me.GridColumn99.OptionsColumn.AllowEdit = False
        Me.GridColumn99.OptionsColumn.ReadOnly = True
        '
        'GridColumn88
        '
        Me.GridColumn88.Caption = "Şehir"
        Me.GridColumn88.FieldName = "City"
        Me.GridColumn88.Name = "GridColumn88"
        Me.GridColumn88.OptionsColumn.AllowEdit = False
        Me.GridColumn88.OptionsColumn.ReadOnly = True
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Cep Telefonu"
        Me.GridColumn4.FieldName = "Phone0"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.AllowEdit = False
        Me.GridColumn4.OptionsColumn.ReadOnly = True
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 9
        Me.GridColumn4.Width = 77
        '
        'GridColumn49
        '
        Me.GridColumn49.Caption = "İş Telefonu"
        Me.GridColumn49.FieldName = "Phone1"
        Me.GridColumn49.Name = "GridColumn49"
        Me.GridColumn49.OptionsColumn.AllowEdit = False
        Me.GridColumn49.OptionsColumn.ReadOnly = True
        Me.GridColumn49.Width = 46
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "Ev Telefonu"
        Me.GridColumn5.FieldName = "Phone2"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.OptionsColumn.AllowEdit = False
        Me.GridColumn5.OptionsColumn.ReadOnly = True
        Me.GridColumn5.Width = 46
        '
        'GridColumn72
        '
        Me.GridColumn72.Caption = "1.Yakını"
        Me.GridColumn72.FieldName = "Name3"
        Me.GridColumn72.Name = "GridColumn72"
        Me.GridColumn72.OptionsColumn.AllowEdit = False
        Me.GridColumn72.OptionsColumn.ReadOnly = True
        '
        'GridColumn73
        '
        Me.GridColumn73.Caption = "1.Yakını Telefon"
        Me.GridColumn73.FieldName = "Phone3"
        Me.GridColumn73.Name = "GridColumn73"
        Me.GridColumn73.OptionsColumn.AllowEdit = False
        Me.GridColumn73.OptionsColumn.ReadOnly = True
        '
        'GridColumn78
        '
        Me.GridColumn78.Caption = "2.Yakını"
        Me.GridColumn78.FieldName = "Name4"
        Me.GridColumn78.Name = "GridColumn78"
        Me.GridColumn78.OptionsColumn.AllowEdit = False
        Me.GridColumn78.OptionsColumn.ReadOnly = True
        '
        'GridColumn77
        '
        Me.GridColumn77.Caption = "2.Yakını Telefon"
        Me.GridColumn77.FieldName = "Phone4"
        Me.GridColumn77.Name = "GridColumn77"
        Me.GridColumn77.OptionsColumn.AllowEdit = False
        Me.GridColumn77.OptionsColumn.ReadOnly = True
        '
        'GridColumn76
        '
        Me.GridColumn76.Caption = "3.Yakını"
        Me.GridColumn76.FieldName = "Name5"
        Me.GridColumn76.Name = "GridColumn76"
        Me.GridColumn76.OptionsColumn.AllowEdit = False
        Me.GridColumn76.OptionsColumn.ReadOnly = True
        '
        'GridColumn75
        '
        Me.GridColumn75.Caption = "3.Yakını Telefon"
        Me.GridColumn75.FieldName = "Phone5"
        Me.GridColumn75.Name = "GridColumn75"
        Me.GridColumn75.OptionsColumn.AllowEdit = False
        Me.GridColumn75.OptionsColumn.ReadOnly = True
        '
        'GridColumn221
        '
        Me.GridColumn221.Caption = "Barkod"
        Me.GridColumn221.FieldName = "Barkod"
        Me.GridColumn221.Name = "GridColumn221"
        Me.GridColumn221.OptionsColumn.AllowEdit = False
        Me.GridColumn221.OptionsColumn.ReadOnly = True
        '
        'GridColumn80
        '
        Me.GridColumn80.Caption = "Gelişme Sonucu"
        Me.GridColumn80.FieldName = "FileStatus2"
        Me.GridColumn80.Name = "GridColumn80"
        Me.GridColumn80.OptionsColumn.AllowEdit = False
        Me.GridColumn80.OptionsColumn.ReadOnly = True
        Me.GridColumn80.Visible = True
        Me.GridColumn80.VisibleIndex = 11
        Me.GridColumn80.Width = 94
        '
        'GridColumn68
        '
        Me.GridColumn68.Caption = "Sonraki Arama Tarihi"
        Me.GridColumn68.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.GridColumn68.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn68.FieldName = "NextCallDate"
        Me.GridColumn68.Name = "GridColumn68"
        Me.GridColumn68.OptionsColumn.AllowEdit = False
        Me.GridColumn68.OptionsColumn.ReadOnly = True
        Me.GridColumn68.Visible = True
        Me.GridColumn68.VisibleIndex = 12
        Me.GridColumn68.Width = 46
        '
        'GridColumn70
        '
        Me.GridColumn70.Caption = "Agent"
        Me.GridColumn70.FieldName = "Agent"
        Me.GridColumn70.Name = "GridColumn70"
        Me.GridColumn70.OptionsColumn.AllowEdit = False
        Me.GridColumn70.OptionsColumn.ReadOnly = True
        Me.GridColumn70.Visible = True
        Me.GridColumn70.VisibleIndex = 15
        Me.GridColumn70.Width = 52
        '
        'GridColumn81
        '
        Me.GridColumn81.Caption = "Borç Tutarı"
        Me.GridColumn81.FieldName = "Total"
        Me.GridColumn81.Name = "GridColumn81"
        Me.GridColumn81.OptionsColumn.AllowEdit = False
        Me.GridColumn81.OptionsColumn.ReadOnly = True
        '
        'GridColumn223
        '
        Me.GridColumn223.Caption = "Ek Alan 1"
        Me.GridColumn223.FieldName = "EkAlan1"
        Me.GridColumn223.Name = "GridColumn223"
        Me.GridColumn223.OptionsColumn.AllowEdit = False
        Me.GridColumn223.OptionsColumn.ReadOnly = True
        '
        'GridColumn224
        '
        Me.GridColumn224.Caption = "Ek Alan 2"
        Me.GridColumn224.FieldName = "EkAlan2"
        Me.GridColumn224.Name = "GridColumn224"
        Me.GridColumn224.OptionsColumn.AllowEdit = False
        Me.GridColumn224.OptionsColumn.ReadOnly = True
        '
        'GridColumn225
        '
        Me.GridColumn225.Caption = "Ek Alan 3"
        Me.GridColumn225.FieldName = "EkAlan3"
        Me.GridColumn225.Name = "GridColumn225"
        Me.GridColumn225.OptionsColumn.AllowEdit = False
        Me.GridColumn225.OptionsColumn.ReadOnly = True
        '
        'GridColumn74
        '
        Me.GridColumn74.Caption = "Not"
        Me.GridColumn74.FieldName = "Note"
        Me.GridColumn74.Name = "GridColumn74"
        Me.GridColumn74.OptionsColumn.AllowEdit = False
        Me.GridColumn74.OptionsColumn.ReadOnly = True
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "Sms Gönderildi"
        Me.GridColumn7.FieldName = "SentSms"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.OptionsColumn.AllowEdit = False
        Me.GridColumn7.OptionsColumn.ReadOnly = True
        Me.GridColumn7.Width = 24
        '
        'GridColumn37
        '
        Me.GridColumn37.Caption = "Mesaj Dinleme"
        Me.GridColumn37.FieldName = "MessageCount"
        Me.GridColumn37.Name = "GridColumn37"
        Me.GridColumn37.OptionsColumn.AllowEdit = False
        Me.GridColumn37.OptionsColumn.ReadOnly = True
        Me.GridColumn37.Width = 49
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "Kayıt Tarihi"
        Me.GridColumn8.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.GridColumn8.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn8.FieldName = "CreatedDate"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.OptionsColumn.AllowEdit = False
        Me.GridColumn8.OptionsColumn.ReadOnly = True
        Me.GridColumn8.Width = 46
        '
        'GridColumn12
        '
        Me.GridColumn12.Caption = "Kapanma Tarihi"
        Me.GridColumn12.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.GridColumn12.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn12.FieldName = "FileCloseDate"
        Me.GridColumn12.Name = "GridColumn12"
        Me.GridColumn12.OptionsColumn.AllowEdit = False
        Me.GridColumn12.OptionsColumn.ReadOnly = True
        Me.GridColumn12.Width = 31
        '
        'GridColumn86
        '
        Me.GridColumn86.Caption = "Son Görüşme Tarihi"
        Me.GridColumn86.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.GridColumn86.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn86.FieldName = "LastCallDate"
        Me.GridColumn86.Name = "GridColumn86"
        Me.GridColumn86.OptionsColumn.AllowEdit = False
        Me.GridColumn86.OptionsColumn.ReadOnly = True
        Me.GridColumn86.Visible = True
        Me.GridColumn86.VisibleIndex = 10
        Me.GridColumn86.Width = 104
        '
        'GridColumn69
        '
        Me.GridColumn69.Caption = "Ödeme Sözü Tarihi"
        Me.GridColumn69.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.GridColumn69.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn69.FieldName = "PromiseDate"
        Me.GridColumn69.Name = "GridColumn69"
        Me.GridColumn69.OptionsColumn.AllowEdit = False
        Me.GridColumn69.OptionsColumn.ReadOnly = True
        Me.GridColumn69.Width = 46
        '
        'GridColumn79
        '
        Me.GridColumn79.Caption = "Ödeme Sözü Tutarı"
        Me.GridColumn79.FieldName = "PromiseValue"
        Me.GridColumn79.Name = "GridColumn79"
        Me.GridColumn79.OptionsColumn.AllowEdit = False
        Me.GridColumn79.OptionsColumn.ReadOnly = True
        '
        'GridColumn93
        '
        Me.GridColumn93.Caption = "Uyap Sorgulama Sonucu"
        Me.GridColumn93.FieldName = "UyapCheckResult"
        Me.GridColumn93.Name = "GridColumn93"
        Me.GridColumn93.OptionsColumn.AllowEdit = False
        Me.GridColumn93.OptionsColumn.ReadOnly = True
        '
        'GridColumn92
        '
        Me.GridColumn92.Caption = "Uyap Sorgulama Tarihi"
        Me.GridColumn92.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.GridColumn92.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn92.FieldName = "UyapCheckedDate"
        Me.GridColumn92.Name = "GridColumn92"
        Me.GridColumn92.OptionsColumn.AllowEdit = False
        Me.GridColumn92.OptionsColumn.ReadOnly = True
        '
        'GridColumn48
        '
        Me.GridColumn48.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn48.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn48.Caption = "Araç Durumu"
        Me.GridColumn48.FieldName = "AracAktif"
        Me.GridColumn48.Name = "GridColumn48"
        Me.GridColumn48.OptionsColumn.AllowEdit = False
        Me.GridColumn48.OptionsColumn.ReadOnly = True
        '
        'GridColumn83
        '
        Me.GridColumn83.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn83.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn83.Caption = "Sgk Durumu"
        Me.GridColumn83.FieldName = "SgkAktif"
        Me.GridColumn83.Name = "GridColumn83"
        Me.GridColumn83.OptionsColumn.AllowEdit = False
        Me.GridColumn83.OptionsColumn.ReadOnly = True
        '
        'GridColumn94
        '
        Me.GridColumn94.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn94.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn94.Caption = "Bagkur Durumu"
        Me.GridColumn94.FieldName = "BagKurAktif"
        Me.GridColumn94.Name = "GridColumn94"
        Me.GridColumn94.OptionsColumn.AllowEdit = False
        Me.GridColumn94.OptionsColumn.ReadOnly = True
        '
        'GridColumn122
        '
        Me.GridColumn122.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn122.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn122.Caption = "Kamu Çalışanı Durumu"
        Me.GridColumn122.FieldName = "KamuSgkAktif"
        Me.GridColumn122.Name = "GridColumn122"
        Me.GridColumn122.OptionsColumn.AllowEdit = False
        Me.GridColumn122.OptionsColumn.ReadOnly = True
        '
        'GridColumn101
        '
        Me.GridColumn101.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn101.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn101.Caption = "Emekli Durumu"
        Me.GridColumn101.FieldName = "EmekliAktif"
        Me.GridColumn101.Name = "GridColumn101"
        Me.GridColumn101.OptionsColumn.AllowEdit = False
        Me.GridColumn101.OptionsColumn.ReadOnly = True
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Agent Atama Tarihi"
        Me.GridColumn1.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.GridColumn1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn1.FieldName = "RotatedDate"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.AllowEdit = False
        Me.GridColumn1.OptionsColumn.ReadOnly = True
        '
        'GridColumn222
        '
        Me.GridColumn222.Caption = "Tebligat Durumu"
        Me.GridColumn222.FieldName = "TebligatDurumu"
        Me.GridColumn222.Name = "GridColumn222"
        Me.GridColumn222.OptionsColumn.AllowEdit = False
        Me.GridColumn222.OptionsColumn.ReadOnly = True
        Me.GridColumn222.Visible = True
        Me.GridColumn222.VisibleIndex = 13
        '
        'GridColumn250
        '
        Me.GridColumn250.Caption = "Tebligat Tarihi"
        Me.GridColumn250.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.GridColumn250.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn250.FieldName = "TebligatTarihi"
        Me.GridColumn250.Name = "GridColumn250"
        Me.GridColumn250.OptionsColumn.AllowEdit = False
        Me.GridColumn250.OptionsColumn.ReadOnly = True
        Me.GridColumn250.Visible = True
        Me.GridColumn250.VisibleIndex = 14
        '
        'colCustomerEdit
        '
        Me.colCustomerEdit.Caption = "Düzenle"
        Me.colCustomerEdit.ColumnEdit = Me.btnEditCustomer
        Me.colCustomerEdit.FieldName = "RecId"
        Me.colCustomerEdit.Name = "colCustomerEdit"
        Me.colCustomerEdit.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        Me.colCustomerEdit.Visible = True
        Me.colCustomerEdit.VisibleIndex = 16
        Me.colCustomerEdit.Width = 68
        '
        'colCustomerDelete
        '
        Me.colCustomerDelete.Caption = "Sil"
        Me.colCustomerDelete.ColumnEdit = Me.btnDeleteCustomer
        Me.colCustomerDelete.FieldName = "RecId"
        Me.colCustomerDelete.Name = "colCustomerDelete"
        Me.colCustomerDelete.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        Me.colCustomerDelete.Visible = True
        Me.colCustomerDelete.VisibleIndex = 17
        Me.colCustomerDelete.Width = 86
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.btnImportPayments)
        Me.PanelControl1.Controls.Add(Me.btnShowFileStatus)
        Me.PanelControl1.Controls.Add(Me.btnFileRotation)
        Me.PanelControl1.Controls.Add(Me.btnRefreshCustomers)
        Me.PanelControl1.Controls.Add(Me.btnSaveExport)
        Me.PanelControl1.Controls.Add(Me.btnLoadExport)
        Me.PanelControl1.Controls.Add(Me.btnAddnewCustomer)
        Me.PanelControl1.Controls.Add(Me.btnImportCstomer)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(1025, 30)
        Me.PanelControl1.TabIndex = 9
        '
        'btnImportPayments
        '
        Me.btnImportPayments.Location = New System.Drawing.Point(452, 5)
        Me.btnImportPayments.Name = "btnImportPayments"
        Me.btnImportPayments.Size = New System.Drawing.Size(132, 20)
        Me.btnImportPayments.TabIndex = 10
        Me.btnImportPayments.Text = "+ Toplu Ödeme Sözü Ekle"
        '
        'btnShowFileStatus
        '
        Me.btnShowFileStatus.Location = New System.Drawing.Point(96, 5)
        Me.btnShowFileStatus.Name = "btnShowFileStatus"
        Me.btnShowFileStatus.Size = New System.Drawing.Size(97, 20)
        Me.btnShowFileStatus.TabIndex = 0
        Me.btnShowFileStatus.Text = "Gelişme Sonuçları"
        '
        'btnFileRotation
        '
        Me.btnFileRotation.Location = New System.Drawing.Point(319, 5)
        Me.btnFileRotation.Name = "btnFileRotation"
        Me.btnFileRotation.Size = New System.Drawing.Size(123, 20)
        Me.btnFileRotation.TabIndex = 9
        Me.btnFileRotation.Text = "+ Föy Atama Sihirbazı"
        '
        'btnRefreshCustomers
        '
        Me.btnRefreshCustomers.Location = New System.Drawing.Point(7, 5)
        Me.btnRefreshCustomers.Name = "btnRefreshCustomers"
        Me.btnRefreshCustomers.Size = New System.Drawing.Size(83, 20)
        Me.btnRefreshCustomers.TabIndex = 8
        Me.btnRefreshCustomers.Text = "Listeyi Yenile"
        '
        'btnSaveExport
        '
        Me.btnSaveExport.Location = New System.Drawing.Point(711, 4)
        Me.btnSaveExport.Name = "btnSaveExport"
        Me.btnSaveExport.Size = New System.Drawing.Size(90, 20)
        Me.btnSaveExport.TabIndex = 7
        Me.btnSaveExport.Text = "SaveExport"
        Me.btnSaveExport.Visible = False
        '
        'btnLoadExport
        '
        Me.btnLoadExport.Location = New System.Drawing.Point(615, 5)
        Me.btnLoadExport.Name = "btnLoadExport"
        Me.btnLoadExport.Size = New System.Drawing.Size(90, 20)
        Me.btnLoadExport.TabIndex = 6
        Me.btnLoadExport.Text = "LoadExport"
        Me.btnLoadExport.Visible = False
        '
        'btnAddnewCustomer
        '
        Me.btnAddnewCustomer.Location = New System.Drawing.Point(817, 3)
        Me.btnAddnewCustomer.Name = "btnAddnewCustomer"
        Me.btnAddnewCustomer.Size = New System.Drawing.Size(90, 20)
        Me.btnAddnewCustomer.TabIndex = 5
        Me.btnAddnewCustomer.Text = "+ Müşteri Ekle"
        Me.btnAddnewCustomer.Visible = False
        '
        'btnImportCstomer
        '
        Me.btnImportCstomer.Location = New System.Drawing.Point(199, 5)
        Me.btnImportCstomer.Name = "btnImportCstomer"
        Me.btnImportCstomer.Size = New System.Drawing.Size(114, 20)
        Me.btnImportCstomer.TabIndex = 2
        Me.btnImportCstomer.Text = "+ Toplu Föy Ekle"
        '
        'PanelControl14
        '
        Me.PanelControl14.Controls.Add(Me.btnUpdateCustomerLayout)
        Me.PanelControl14.Controls.Add(Me.btnDeleteCustomerLayout)
        Me.PanelControl14.Controls.Add(Me.btnSaveCustomerLayout)
        Me.PanelControl14.Controls.Add(Me.cmbCustomerLayout)
        Me.PanelControl14.Controls.Add(Me.Label12)
        Me.PanelControl14.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl14.Location = New System.Drawing.Point(0, 593)
        Me.PanelControl14.Name = "PanelControl14"
        Me.PanelControl14.Size = New System.Drawing.Size(1025, 26)
        Me.PanelControl14.TabIndex = 16
        '
        'btnUpdateCustomerLayout
        '
        Me.btnUpdateCustomerLayout.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUpdateCustomerLayout.Appearance.Font = New System.Drawing.Font("Tahoma", 7.5!)
        Me.btnUpdateCustomerLayout.Appearance.Options.UseFont = True
        Me.btnUpdateCustomerLayout.Location = New System.Drawing.Point(932, 3)
        Me.btnUpdateCustomerLayout.Name = "btnUpdateCustomerLayout"
        Me.btnUpdateCustomerLayout.Size = New System.Drawing.Size(53, 19)
        Me.btnUpdateCustomerLayout.TabIndex = 90
        Me.btnUpdateCustomerLayout.Text = "Güncelle"
        '
        'btnDeleteCustomerLayout
        '
        Me.btnDeleteCustomerLayout.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteCustomerLayout.Appearance.Font = New System.Drawing.Font("Tahoma", 7.5!)
        Me.btnDeleteCustomerLayout.Appearance.Options.UseFont = True
        Me.btnDeleteCustomerLayout.Location = New System.Drawing.Point(989, 3)
        Me.btnDeleteCustomerLayout.Name = "btnDeleteCustomerLayout"
        Me.btnDeleteCustomerLayout.Size = New System.Drawing.Size(29, 19)
        Me.btnDeleteCustomerLayout.TabIndex = 89
        Me.btnDeleteCustomerLayout.Text = "Sil"
        '
        'btnSaveCustomerLayout
        '
        Me.btnSaveCustomerLayout.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveCustomerLayout.Appearance.Font = New System.Drawing.Font("Tahoma", 7.5!)
        Me.btnSaveCustomerLayout.Appearance.Options.UseFont = True
        Me.btnSaveCustomerLayout.Location = New System.Drawing.Point(888, 3)
        Me.btnSaveCustomerLayout.Name = "btnSaveCustomerLayout"
        Me.btnSaveCustomerLayout.Size = New System.Drawing.Size(40, 19)
        Me.btnSaveCustomerLayout.TabIndex = 88
        Me.btnSaveCustomerLayout.Text = "+ Yeni"
        '
        'cmbCustomerLayout
        '
        Me.cmbCustomerLayout.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbCustomerLayout.EditValue = "Son Görünüm"
        Me.cmbCustomerLayout.Location = New System.Drawing.Point(715, 3)
        Me.cmbCustomerLayout.Name = "cmbCustomerLayout"
        Me.cmbCustomerLayout.Properties.AutoComplete = False
        Me.cmbCustomerLayout.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCustomerLayout.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCustomerLayout.Size = New System.Drawing.Size(167, 20)
        Me.cmbCustomerLayout.TabIndex = 10
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(652, 6)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(57, 13)
        Me.Label12.TabIndex = 87
        Me.Label12.Text = "Görünüm :"
        '
        'Tab2
        '
        Me.Tab2.Controls.Add(Me.dgSms)
        Me.Tab2.Controls.Add(Me.PanelControl2)
        Me.Tab2.Name = "Tab2"
        Me.Tab2.PageVisible = False
        Me.Tab2.Size = New System.Drawing.Size(1025, 619)
        Me.Tab2.Text = "Sms Gönder"
        '
        'dgSms
        '
        Me.dgSms.ContextMenuStrip = Me.cntMenu
        Me.dgSms.Cursor = System.Windows.Forms.Cursors.Default
        Me.dgSms.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgSms.Location = New System.Drawing.Point(0, 30)
        Me.dgSms.MainView = Me.dgvSms
        Me.dgSms.Name = "dgSms"
        Me.dgSms.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemButtonEdit3, Me.RepositoryItemButtonEdit4})
        Me.dgSms.Size = New System.Drawing.Size(1025, 589)
        Me.dgSms.TabIndex = 10
        Me.dgSms.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.dgvSms})
        '
        'dgvSms
        '
        Me.dgvSms.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn13, Me.GridColumn14, Me.GridColumn15, Me.GridColumn17, Me.GridColumn16, Me.GridColumn244, Me.GridColumn18, Me.GridColumn19, Me.GridColumn20, Me.GridColumn21, Me.GridColumn22, Me.GridColumn23, Me.GridColumn24, Me.GridColumn25, Me.GridColumn50, Me.GridColumn71, Me.GridColumn82, Me.GridColumn87, Me.GridColumn95, Me.GridColumn107, Me.GridColumn143, Me.GridColumn144, Me.GridColumn145, Me.GridColumn146, Me.GridColumn147, Me.GridColumn148, Me.GridColumn149, Me.GridColumn150, Me.GridColumn151, Me.GridColumn152, Me.GridColumn153, Me.GridColumn154, Me.GridColumn155, Me.GridColumn156, Me.GridColumn157, Me.GridColumn158, Me.GridColumn159, Me.GridColumn160, Me.GridColumn161, Me.GridColumn162, Me.GridColumn163, Me.GridColumn164, Me.GridColumn165, Me.GridColumn166, Me.GridColumn167, Me.GridColumn168, Me.GridColumn226, Me.GridColumn251, Me.GridColumn229, Me.GridColumn230, Me.GridColumn231})
        Me.dgvSms.GridControl = Me.dgSms
        Me.dgvSms.Name = "dgvSms"
        Me.dgvSms.OptionsFilter.ShowAllTableValuesInCheckedFilterPopup = False
        Me.dgvSms.OptionsView.EnableAppearanceEvenRow = True
        Me.dgvSms.OptionsView.EnableAppearanceOddRow = True
        Me.dgvSms.OptionsView.ShowFooter = True
        '
        'GridColumn13
        '
        Me.GridColumn13.Caption = "RecId"
        Me.GridColumn13.FieldName = "RecId"
        Me.GridColumn13.Name = "GridColumn13"
        Me.GridColumn13.OptionsColumn.AllowEdit = False
        Me.GridColumn13.OptionsColumn.ReadOnly = True
        Me.GridColumn13.Width = 38
        '
        'GridColumn14
        '
        Me.GridColumn14.Caption = "Kurum Adı"
        Me.GridColumn14.FieldName = "GroupName"
        Me.GridColumn14.Name = "GridColumn14"
        Me.GridColumn14.OptionsColumn.AllowEdit = False
        Me.GridColumn14.OptionsColumn.ReadOnly = True
        Me.GridColumn14.Visible = True
        Me.GridColumn14.VisibleIndex = 0
        Me.GridColumn14.Width = 52
        '
        'GridColumn15
        '
        Me.GridColumn15.Caption = "Föy No"
        Me.GridColumn15.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn15.FieldName = "FileNo"
        Me.GridColumn15.Name = "GridColumn15"
        Me.GridColumn15.OptionsColumn.AllowEdit = False
        Me.GridColumn15.OptionsColumn.ReadOnly = True
        Me.GridColumn15.Visible = True
        Me.GridColumn15.VisibleIndex = 1
        Me.GridColumn15.Width = 56
        '
        'GridColumn17
        '
        Me.GridColumn17.Caption = "Hukuki Durumu"
        Me.GridColumn17.FieldName = "FileStatus"
        Me.GridColumn17.Name = "GridColumn17"
        Me.GridColumn17.OptionsColumn.AllowEdit = False
        Me.GridColumn17.OptionsColumn.ReadOnly = True
        Me.GridColumn17.Visible = True
        Me.GridColumn17.VisibleIndex = 2
        Me.GridColumn17.Width = 80
        '
        'GridColumn16
        '
        Me.GridColumn16.Caption = "Dosya Tarihi"
        Me.GridColumn16.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.GridColumn16.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn16.FieldName = "FileDate"
        Me.GridColumn16.Name = "GridColumn16"
        Me.GridColumn16.OptionsColumn.AllowEdit = False
        Me.GridColumn16.OptionsColumn.ReadOnly = True
        Me.GridColumn16.Visible = True
        Me.GridColumn16.VisibleIndex = 3
        Me.GridColumn16.Width = 68
        '
        'GridColumn244
        '
        Me.GridColumn244.Caption = "Borçlu Türü"
        Me.GridColumn244.FieldName = "FileCompany"
        Me.GridColumn244.Name = "GridColumn244"
        Me.GridColumn244.OptionsColumn.AllowEdit = False
        Me.GridColumn244.OptionsColumn.ReadOnly = True
        Me.GridColumn244.Visible = True
        Me.GridColumn244.VisibleIndex = 4
        '
        'GridColumn18
        '
        Me.GridColumn18.Caption = "Esas No"
        Me.GridColumn18.FieldName = "EsasNo"
        Me.GridColumn18.Name = "GridColumn18"
        Me.GridColumn18.OptionsColumn.AllowEdit = False
        Me.GridColumn18.OptionsColumn.ReadOnly = True
        Me.GridColumn18.Width = 49
        '
        'GridColumn19
        '
        Me.GridColumn19.Caption = "İcra Dairesi"
        Me.GridColumn19.FieldName = "IcraDairesi"
        Me.GridColumn19.Name = "GridColumn19"
        Me.GridColumn19.OptionsColumn.AllowEdit = False
        Me.GridColumn19.OptionsColumn.ReadOnly = True
        Me.GridColumn19.Width = 66
        '
        'GridColumn20
        '
        Me.GridColumn20.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn20.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn20.Caption = "Uyap Sorgulandı"
        Me.GridColumn20.FieldName = "UyapChecked"
        Me.GridColumn20.Name = "GridColumn20"
        Me.GridColumn20.OptionsColumn.AllowEdit = False
        Me.GridColumn20.OptionsColumn.ReadOnly = True
        Me.GridColumn20.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.GridColumn20.Width = 90
        '
        'GridColumn21
        '
        Me.GridColumn21.Caption = "Adı Soyadı"
        Me.GridColumn21.FieldName = "Name0"
        Me.GridColumn21.Name = "GridColumn21"
        Me.GridColumn21.OptionsColumn.AllowEdit = False
        Me.GridColumn21.OptionsColumn.ReadOnly = True
        Me.GridColumn21.Visible = True
        Me.GridColumn21.VisibleIndex = 5
        Me.GridColumn21.Width = 61
        '
        'GridColumn22
        '
        Me.GridColumn22.Caption = "Cep Telefonu"
        Me.GridColumn22.FieldName = "Phone0"
        Me.GridColumn22.Name = "GridColumn22"
        Me.GridColumn22.OptionsColumn.AllowEdit = False
        Me.GridColumn22.OptionsColumn.ReadOnly = True
        Me.GridColumn22.Visible = True
        Me.GridColumn22.VisibleIndex = 6
        Me.GridColumn22.Width = 74
        '
        'GridColumn23
        '
        Me.GridColumn23.Caption = "İş Telefonu"
        Me.GridColumn23.FieldName = "Phone1"
        Me.GridColumn23.Name = "GridColumn23"
        Me.GridColumn23.OptionsColumn.AllowEdit = False
        Me.GridColumn23.OptionsColumn.ReadOnly = True
        Me.GridColumn23.Width = 46
        '
        'GridColumn24
        '
        Me.GridColumn24.Caption = "Ev Telefonu"
        Me.GridColumn24.FieldName = "Phone2"
        Me.GridColumn24.Name = "GridColumn24"
        Me.GridColumn24.OptionsColumn.AllowEdit = False
        Me.GridColumn24.OptionsColumn.ReadOnly = True
        Me.GridColumn24.Width = 46
        '
        'GridColumn25
        '
        Me.GridColumn25.Caption = "Müşteri No"
        Me.GridColumn25.FieldName = "FileAccount"
        Me.GridColumn25.Name = "GridColumn25"
        Me.GridColumn25.OptionsColumn.AllowEdit = False
        Me.GridColumn25.OptionsColumn.ReadOnly = True
        Me.GridColumn25.Width = 31
        '
        'GridColumn50
        '
        Me.GridColumn50.Caption = "Dosya Türü"
        Me.GridColumn50.FieldName = "FileType"
        Me.GridColumn50.Name = "GridColumn50"
        Me.GridColumn50.OptionsColumn.AllowEdit = False
        Me.GridColumn50.OptionsColumn.ReadOnly = True
        Me.GridColumn50.Width = 71
        '
        'GridColumn71
        '
        Me.GridColumn71.Caption = "Kapanma Tarihi"
        Me.GridColumn71.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.GridColumn71.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn71.FieldName = "FileCloseDate"
        Me.GridColumn71.Name = "GridColumn71"
        Me.GridColumn71.OptionsColumn.AllowEdit = False
        Me.GridColumn71.OptionsColumn.ReadOnly = True
        Me.GridColumn71.Width = 31
        '
        'GridColumn82
        '
        Me.GridColumn82.Caption = "1.Yakını"
        Me.GridColumn82.FieldName = "Name3"
        Me.GridColumn82.Name = "GridColumn82"
        Me.GridColumn82.OptionsColumn.AllowEdit = False
        Me.GridColumn82.OptionsColumn.ReadOnly = True
        '
        'GridColumn87
        '
        Me.GridColumn87.Caption = "1.Yakını Telefon"
        Me.GridColumn87.FieldName = "Phone3"
        Me.GridColumn87.Name = "GridColumn87"
        Me.GridColumn87.OptionsColumn.AllowEdit = False
        Me.GridColumn87.OptionsColumn.ReadOnly = True
        '
        'GridColumn95
        '
        Me.GridColumn95.Caption = "2.Yakını"
        Me.GridColumn95.FieldName = "Name4"
        Me.GridColumn95.Name = "GridColumn95"
        Me.GridColumn95.OptionsColumn.AllowEdit = False
        Me.GridColumn95.OptionsColumn.ReadOnly = True
        '
        'GridColumn107
        '
        Me.GridColumn107.Caption = "2.Yakını Telefon"
        Me.GridColumn107.FieldName = "Phone4"
        Me.GridColumn107.Name = "GridColumn107"
        Me.GridColumn107.OptionsColumn.AllowEdit = False
        Me.GridColumn107.OptionsColumn.ReadOnly = True
        '
        'GridColumn143
        '
        Me.GridColumn143.Caption = "3.Yakını"
        Me.GridColumn143.FieldName = "Name5"
        Me.GridColumn143.Name = "GridColumn143"
        Me.GridColumn143.OptionsColumn.AllowEdit = False
        Me.GridColumn143.OptionsColumn.ReadOnly = True
        '
        'GridColumn144
        '
        Me.GridColumn144.Caption = "3.Yakını Telefon"
        Me.GridColumn144.FieldName = "Phone5"
        Me.GridColumn144.Name = "GridColumn144"
        Me.GridColumn144.OptionsColumn.AllowEdit = False
        Me.GridColumn144.OptionsColumn.ReadOnly = True
        '
        'GridColumn145
        '
        Me.GridColumn145.Caption = "Sonraki Arama Tarihi"
        Me.GridColumn145.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.GridColumn145.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn145.FieldName = "NextCallDate"
        Me.GridColumn145.Name = "GridColumn145"
        Me.GridColumn145.OptionsColumn.AllowEdit = False
        Me.GridColumn145.OptionsColumn.ReadOnly = True
        Me.GridColumn145.Width = 46
        '
        'GridColumn146
        '
        Me.GridColumn146.Caption = "Not"
        Me.GridColumn146.FieldName = "Note"
        Me.GridColumn146.Name = "GridColumn146"
        Me.GridColumn146.OptionsColumn.AllowEdit = False
        Me.GridColumn146.OptionsColumn.ReadOnly = True
        '
        'GridColumn147
        '
        Me.GridColumn147.Caption = "Agent"
        Me.GridColumn147.FieldName = "Agent"
        Me.GridColumn147.Name = "GridColumn147"
        Me.GridColumn147.OptionsColumn.AllowEdit = False
        Me.GridColumn147.OptionsColumn.ReadOnly = True
        Me.GridColumn147.Visible = True
        Me.GridColumn147.VisibleIndex = 9
        Me.GridColumn147.Width = 43
        '
        'GridColumn148
        '
        Me.GridColumn148.Caption = "Sms Gönderildi"
        Me.GridColumn148.FieldName = "SentSms"
        Me.GridColumn148.Name = "GridColumn148"
        Me.GridColumn148.OptionsColumn.AllowEdit = False
        Me.GridColumn148.OptionsColumn.ReadOnly = True
        Me.GridColumn148.Visible = True
        Me.GridColumn148.VisibleIndex = 10
        '
        'GridColumn149
        '
        Me.GridColumn149.Caption = "Mesaj Dinleme"
        Me.GridColumn149.FieldName = "MessageCount"
        Me.GridColumn149.Name = "GridColumn149"
        Me.GridColumn149.OptionsColumn.AllowEdit = False
        Me.GridColumn149.OptionsColumn.ReadOnly = True
        Me.GridColumn149.Width = 49
        '
        'GridColumn150
        '
        Me.GridColumn150.Caption = "Kayıt Tarihi"
        Me.GridColumn150.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.GridColumn150.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn150.FieldName = "CreatedDate"
        Me.GridColumn150.Name = "GridColumn150"
        Me.GridColumn150.OptionsColumn.AllowEdit = False
        Me.GridColumn150.OptionsColumn.ReadOnly = True
        Me.GridColumn150.Width = 46
        '
        'GridColumn151
        '
        Me.GridColumn151.Caption = "Son Görüşme Tarihi"
        Me.GridColumn151.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.GridColumn151.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn151.FieldName = "LastCallDate"
        Me.GridColumn151.Name = "GridColumn151"
        Me.GridColumn151.OptionsColumn.AllowEdit = False
        Me.GridColumn151.OptionsColumn.ReadOnly = True
        Me.GridColumn151.Visible = True
        Me.GridColumn151.VisibleIndex = 7
        Me.GridColumn151.Width = 73
        '
        'GridColumn152
        '
        Me.GridColumn152.Caption = "Gelişme Sonucu"
        Me.GridColumn152.FieldName = "FileStatus2"
        Me.GridColumn152.Name = "GridColumn152"
        Me.GridColumn152.OptionsColumn.AllowEdit = False
        Me.GridColumn152.OptionsColumn.ReadOnly = True
        Me.GridColumn152.Visible = True
        Me.GridColumn152.VisibleIndex = 8
        Me.GridColumn152.Width = 71
        '
        'GridColumn153
        '
        Me.GridColumn153.Caption = "Ödeme Sözü Tarihi"
        Me.GridColumn153.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.GridColumn153.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn153.FieldName = "PromiseDate"
        Me.GridColumn153.Name = "GridColumn153"
        Me.GridColumn153.OptionsColumn.AllowEdit = False
        Me.GridColumn153.OptionsColumn.ReadOnly = True
        Me.GridColumn153.Width = 46
        '
        'GridColumn154
        '
        Me.GridColumn154.Caption = "Ödeme Sözü Tutarı"
        Me.GridColumn154.FieldName = "PromiseValue"
        Me.GridColumn154.Name = "GridColumn154"
        Me.GridColumn154.OptionsColumn.AllowEdit = False
        Me.GridColumn154.OptionsColumn.ReadOnly = True
        '
        'GridColumn155
        '
        Me.GridColumn155.Caption = "Borç Tutarı"
        Me.GridColumn155.FieldName = "Total"
        Me.GridColumn155.Name = "GridColumn155"
        Me.GridColumn155.OptionsColumn.AllowEdit = False
        Me.GridColumn155.OptionsColumn.ReadOnly = True
        '
        'GridColumn156
        '
        Me.GridColumn156.Caption = "Şehir"
        Me.GridColumn156.FieldName = "City"
        Me.GridColumn156.Name = "GridColumn156"
        Me.GridColumn156.OptionsColumn.AllowEdit = False
        Me.GridColumn156.OptionsColumn.ReadOnly = True
        '
        'GridColumn157
        '
        Me.GridColumn157.Caption = "Uyap Sorgulama Sonucu"
        Me.GridColumn157.FieldName = "UyapCheckResult"
        Me.GridColumn157.Name = "GridColumn157"
        Me.GridColumn157.OptionsColumn.AllowEdit = False
        Me.GridColumn157.OptionsColumn.ReadOnly = True
        '
        'GridColumn158
        '
        Me.GridColumn158.Caption = "Uyap Sorgulama Tarihi"
        Me.GridColumn158.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.GridColumn158.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn158.FieldName = "UyapCheckedDate"
        Me.GridColumn158.Name = "GridColumn158"
        Me.GridColumn158.OptionsColumn.AllowEdit = False
        Me.GridColumn158.OptionsColumn.ReadOnly = True
        '
        'GridColumn159
        '
        Me.GridColumn159.Caption = "T.C. Kimlik No"
        Me.GridColumn159.FieldName = "TcNo"
        Me.GridColumn159.Name = "GridColumn159"
        Me.GridColumn159.OptionsColumn.AllowEdit = False
        Me.GridColumn159.OptionsColumn.ReadOnly = True
        '
        'GridColumn160
        '
        Me.GridColumn160.Caption = "Doğum Tarihi"
    End Sub

End Class
