Imports System.Net.Mail
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils
Imports Selviren.Entegrasyon
Imports Selviren.Asistan.ServiceClient

Partial Public Class frmMain
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim EditorButtonImageOptions23 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject89 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject90 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject91 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject92 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions24 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject93 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject94 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject95 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject96 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions25 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject97 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject98 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject99 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject100 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions26 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject101 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject102 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject103 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject104 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions27 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject105 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject106 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject107 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject108 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions28 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject109 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject110 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject111 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject112 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        GridColumn235.OptionsColumn.AllowEdit = False
        GridColumn235.OptionsColumn.ReadOnly = True
        GridColumn236.Caption = "Ek Alan 2"
        GridColumn236.FieldName = "EkAlan2"
        GridColumn236.Name = "GridColumn236"
        GridColumn236.OptionsColumn.AllowEdit = False
        GridColumn236.OptionsColumn.ReadOnly = True
        GridColumn237.Caption = "Ek Alan 3"
        GridColumn237.FieldName = "EkAlan3"
        GridColumn237.Name = "GridColumn237"
        GridColumn237.OptionsColumn.AllowEdit = False
        GridColumn237.OptionsColumn.ReadOnly = True
        GridColumn220.Caption = "118 Sorgulama Tarihi"
        GridColumn220.DisplayFormat.FormatString = "dd.MM.yyyy"
        GridColumn220.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        GridColumn220.FieldName = "LastQueryDate"
        GridColumn220.Name = "GridColumn220"
        GridColumn220.OptionsColumn.AllowEdit = False
        GridColumn220.OptionsColumn.ReadOnly = True
        GridColumn220.Visible = True
        GridColumn220.VisibleIndex = 14
        '
        'PanelControl9
        '
        Me.PanelControl9.Controls.Add(Me.btn118Results)
        Me.PanelControl9.Controls.Add(Me.btn118Setting)
        Me.PanelControl9.Controls.Add(Me.lbl118Status)
        Me.PanelControl9.Controls.Add(Me.btnRefresh118)
        Me.PanelControl9.Controls.Add(Me.btnGet118Balance)
        Me.PanelControl9.Controls.Add(Me.btnDo118)
        Me.PanelControl9.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl9.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl9.Name = "PanelControl9"
        Me.PanelControl9.Size = New System.Drawing.Size(1025, 30)
        Me.PanelControl9.TabIndex = 11
        '
        'btn118Results
        '
        Me.btn118Results.Location = New System.Drawing.Point(417, 5)
        Me.btn118Results.Name = "btn118Results"
        Me.btn118Results.Size = New System.Drawing.Size(110, 20)
        Me.btn118Results.TabIndex = 57
        Me.btn118Results.Text = "Sorgu Sonuçları"
        '
        'btn118Setting
        '
        Me.btn118Setting.Location = New System.Drawing.Point(96, 5)
        Me.btn118Setting.Name = "btn118Setting"
        Me.btn118Setting.Size = New System.Drawing.Size(83, 20)
        Me.btn118Setting.TabIndex = 56
        Me.btn118Setting.Text = "118 Ayarları"
        '
        'lbl118Status
        '
        Me.lbl118Status.AutoSize = True
        Me.lbl118Status.Location = New System.Drawing.Point(550, 8)
        Me.lbl118Status.Name = "lbl118Status"
        Me.lbl118Status.Size = New System.Drawing.Size(0, 13)
        Me.lbl118Status.TabIndex = 55
        '
        'btnRefresh118
        '
        Me.btnRefresh118.Location = New System.Drawing.Point(7, 5)
        Me.btnRefresh118.Name = "btnRefresh118"
        Me.btnRefresh118.Size = New System.Drawing.Size(83, 20)
        Me.btnRefresh118.TabIndex = 9
        Me.btnRefresh118.Text = "Listeyi Yenile"
        '
        'btnGet118Balance
        '
        Me.btnGet118Balance.Location = New System.Drawing.Point(301, 5)
        Me.btnGet118Balance.Name = "btnGet118Balance"
        Me.btnGet118Balance.Size = New System.Drawing.Size(110, 20)
        Me.btnGet118Balance.TabIndex = 7
        Me.btnGet118Balance.Text = "Bakiye Sorgula"
        '
        'btnDo118
        '
        Me.btnDo118.Location = New System.Drawing.Point(185, 5)
        Me.btnDo118.Name = "btnDo118"
        Me.btnDo118.Size = New System.Drawing.Size(110, 20)
        Me.btnDo118.TabIndex = 5
        Me.btnDo118.Text = "Toplu 118 Sorgula"
        '
        'Tab11
        '
        Me.Tab11.Controls.Add(Me.dgGsmByTc)
        Me.Tab11.Controls.Add(Me.PanelControl13)
        Me.Tab11.Name = "Tab11"
        Me.Tab11.PageVisible = False
        Me.Tab11.Size = New System.Drawing.Size(1025, 619)
        Me.Tab11.Text = "Tckn'den Gsm Sorgulama"
        '
        'dgGsmByTc
        '
        dgGsmByTc.ContextMenuStrip = cntMenu
        dgGsmByTc.Cursor = System.Windows.Forms.Cursors.Default
        dgGsmByTc.Dock = System.Windows.Forms.DockStyle.Fill
        dgGsmByTc.Location = New System.Drawing.Point(0, 30)
        dgGsmByTc.MainView = Me.dgvGsmByTc
        dgGsmByTc.Name = "dgGsmByTc"
        dgGsmByTc.Size = New System.Drawing.Size(1025, 589)
        dgGsmByTc.TabIndex = 14
        dgGsmByTc.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.dgvGsmByTc})
        '
        'dgvGsmByTc
        '
        dgvGsmByTc.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {GridColumn254, GridColumn255, GridColumn256, GridColumn257, GridColumn258, GridColumn259, GridColumn260, GridColumn261, GridColumn262, GridColumn263, GridColumn264, GridColumn265, GridColumn266, GridColumn267, GridColumn268, GridColumn269, GridColumn270, GridColumn271, GridColumn272, GridColumn273, GridColumn274, GridColumn275, GridColumn276, GridColumn277, GridColumn278, GridColumn279, GridColumn280, GridColumn281, GridColumn282, GridColumn283, GridColumn284, GridColumn285, GridColumn286, GridColumn287, GridColumn288, GridColumn289, GridColumn290, GridColumn291, GridColumn292, GridColumn293, GridColumn294, GridColumn295, GridColumn296, GridColumn297, GridColumn298, GridColumn299, GridColumn300, GridColumn301, GridColumn302, GridColumn303, GridColumn304, GridColumn305, GridColumn307})
        dgvGsmByTc.GridControl = dgGsmByTc
        dgvGsmByTc.Name = "dgvGsmByTc"
        dgvGsmByTc.OptionsFilter.ShowAllTableValuesInCheckedFilterPopup = False
        dgvGsmByTc.OptionsView.EnableAppearanceEvenRow = True
        dgvGsmByTc.OptionsView.EnableAppearanceOddRow = True
        dgvGsmByTc.OptionsView.ShowFooter = True
        '
        'GridColumn254
        '
        GridColumn254.Caption = "RecId"
        GridColumn254.FieldName = "RecId"
        GridColumn254.Name = "GridColumn254"
        GridColumn254.OptionsColumn.AllowEdit = False
        GridColumn254.OptionsColumn.ReadOnly = True
        GridColumn254.Width = 38
        '
        'GridColumn255
        '
        GridColumn255.Caption = "Kurum Adı"
        GridColumn255.FieldName = "GroupName"
        GridColumn255.Name = "GridColumn255"
        GridColumn255.OptionsColumn.AllowEdit = False
        GridColumn255.OptionsColumn.ReadOnly = True
        GridColumn255.Visible = True
        GridColumn255.VisibleIndex = 0
        GridColumn255.Width = 52
        '
        'GridColumn256
        '
        GridColumn256.Caption = "Föy No"
        GridColumn256.DisplayFormat.FormatType = FormatType.Numeric
        GridColumn256.FieldName = "FileNo"
        GridColumn256.Name = "GridColumn256"
        GridColumn256.OptionsColumn.AllowEdit = False
        GridColumn256.OptionsColumn.ReadOnly = True
        GridColumn256.Visible = True
        GridColumn256.VisibleIndex = 1
        GridColumn256.Width = 56
        '
        'GridColumn257
        '
        GridColumn257.Caption = "Dosya Tarihi"
        GridColumn257.DisplayFormat.FormatString = "dd.MM.yyyy"
        GridColumn257.DisplayFormat.FormatType = FormatType.DateTime
        GridColumn257.FieldName = "FileDate"
        GridColumn257.Name = "GridColumn257"
        GridColumn257.OptionsColumn.AllowEdit = False
        GridColumn257.OptionsColumn.ReadOnly = True
        GridColumn257.Visible = True
        GridColumn257.VisibleIndex = 3
        GridColumn257.Width = 68
        '
        'GridColumn258
        '
        GridColumn258.Caption = "Hukuki Durumu"
        GridColumn258.FieldName = "FileStatus"
        GridColumn258.Name = "GridColumn258"
        GridColumn258.OptionsColumn.AllowEdit = False
        GridColumn258.OptionsColumn.ReadOnly = True
        GridColumn258.Visible = True
        GridColumn258.VisibleIndex = 2
        GridColumn258.Width = 80
        '
        'GridColumn259
        '
        GridColumn259.Caption = "Borçlu Türü"
        GridColumn259.FieldName = "FileCompany"
        GridColumn259.Name = "GridColumn259"
        GridColumn259.OptionsColumn.AllowEdit = False
        GridColumn259.OptionsColumn.ReadOnly = True
        GridColumn259.Visible = True
        GridColumn259.VisibleIndex = 4
        '
        'GridColumn260
        '
        GridColumn260.Caption = "Esas No"
        GridColumn260.FieldName = "EsasNo"
        GridColumn260.Name = "GridColumn260"
        GridColumn260.OptionsColumn.AllowEdit = False
        GridColumn260.OptionsColumn.ReadOnly = True
        GridColumn260.Width = 49
        '
        'GridColumn261
        '
        GridColumn261.Caption = "İcra Dairesi"
        GridColumn261.FieldName = "IcraDairesi"
        GridColumn261.Name = "GridColumn261"
        GridColumn261.OptionsColumn.AllowEdit = False
        GridColumn261.OptionsColumn.ReadOnly = True
        GridColumn261.Width = 66
        '
        'GridColumn262
        '
        GridColumn262.AppearanceCell.Options.UseTextOptions = True
        GridColumn262.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        GridColumn262.Caption = "Uyap Sorgulandı"
        GridColumn262.FieldName = "UyapChecked"
        GridColumn262.Name = "GridColumn262"
        GridColumn262.OptionsColumn.AllowEdit = False
        GridColumn262.OptionsColumn.ReadOnly = True
        GridColumn262.UnboundType = DevExpress.Data.UnboundColumnType.String
        GridColumn262.Width = 90
        '
        'GridColumn263
        '
        GridColumn263.Caption = "Adı Soyadı"
        GridColumn263.FieldName = "Name0"
        GridColumn263.Name = "GridColumn263"
        GridColumn263.OptionsColumn.AllowEdit = False
        GridColumn263.OptionsColumn.ReadOnly = True
        GridColumn263.Visible = True
        GridColumn263.VisibleIndex = 5
        GridColumn263.Width = 61
        '
        'GridColumn264
        '
        GridColumn264.Caption = "Cep Telefonu"
        GridColumn264.FieldName = "Phone0"
        GridColumn264.Name = "GridColumn264"
        GridColumn264.OptionsColumn.AllowEdit = False
        GridColumn264.OptionsColumn.ReadOnly = True
        GridColumn264.Visible = True
        GridColumn264.VisibleIndex = 6
        GridColumn264.Width = 74
        '
        'GridColumn265
        '
        GridColumn265.Caption = "İş Telefonu"
        GridColumn265.FieldName = "Phone1"
        GridColumn265.Name = "GridColumn265"
        GridColumn265.OptionsColumn.AllowEdit = False
        GridColumn265.OptionsColumn.ReadOnly = True
        GridColumn265.Width = 46
        '
        'GridColumn266
        '
        GridColumn266.Caption = "Ev Telefonu"
        GridColumn266.FieldName = "Phone2"
        GridColumn266.Name = "GridColumn266"
        GridColumn266.OptionsColumn.AllowEdit = False
        GridColumn266.OptionsColumn.ReadOnly = True
        GridColumn266.Width = 46
        '
        'GridColumn267
        '
        GridColumn267.Caption = "Müşteri No"
        GridColumn267.FieldName = "FileAccount"
        GridColumn267.Name = "GridColumn267"
        GridColumn267.OptionsColumn.AllowEdit = False
        GridColumn267.OptionsColumn.ReadOnly = True
        GridColumn267.Width = 31
        '
        'GridColumn268
        '
        GridColumn268.Caption = "Dosya Türü"
        GridColumn268.FieldName = "FileType"
        GridColumn268.Name = "GridColumn268"
        GridColumn268.OptionsColumn.AllowEdit = False
        GridColumn268.OptionsColumn.ReadOnly = True
        GridColumn268.Width = 71
        '
        'GridColumn269
        '
        GridColumn269.Caption = "Kapanma Tarihi"
        GridColumn269.DisplayFormat.FormatString = "dd.MM.yyyy"
        GridColumn269.DisplayFormat.FormatType = FormatType.DateTime
        GridColumn269.FieldName = "FileCloseDate"
        GridColumn269.Name = "GridColumn269"
        GridColumn269.OptionsColumn.AllowEdit = False
        GridColumn269.OptionsColumn.ReadOnly = True
        GridColumn269.Width = 31
        '
        'GridColumn270
        '
        GridColumn270.Caption = "1.Yakını"
        GridColumn270.FieldName = "Name3"
        GridColumn270.Name = "GridColumn270"
        GridColumn270.OptionsColumn.AllowEdit = False
        GridColumn270.OptionsColumn.ReadOnly = True
        '
        'GridColumn271
        '
        GridColumn271.Caption = "1.Yakını Telefon"
        GridColumn271.FieldName = "Phone3"
        GridColumn271.Name = "GridColumn271"
        GridColumn271.OptionsColumn.AllowEdit = False
        GridColumn271.OptionsColumn.ReadOnly = True
        '
        'GridColumn272
        '
        GridColumn272.Caption = "2.Yakını"
        GridColumn272.FieldName = "Name4"
        GridColumn272.Name = "GridColumn272"
        GridColumn272.OptionsColumn.AllowEdit = False
        GridColumn272.OptionsColumn.ReadOnly = True
        '
        'GridColumn273
        '
        GridColumn273.Caption = "2.Yakını Telefon"
        GridColumn273.FieldName = "Phone4"
        GridColumn273.Name = "GridColumn273"
        GridColumn273.OptionsColumn.AllowEdit = False
        GridColumn273.OptionsColumn.ReadOnly = True
        '
        'GridColumn274
        '
        GridColumn274.Caption = "3.Yakını"
        GridColumn274.FieldName = "Name5"
        GridColumn274.Name = "GridColumn274"
        GridColumn274.OptionsColumn.AllowEdit = False
        GridColumn274.OptionsColumn.ReadOnly = True
        '
        'GridColumn275
        '
        GridColumn275.Caption = "3.Yakını Telefon"
        GridColumn275.FieldName = "Phone5"
        GridColumn275.Name = "GridColumn275"
        GridColumn275.OptionsColumn.AllowEdit = False
        GridColumn275.OptionsColumn.ReadOnly = True
        '
        'GridColumn276
        '
        GridColumn276.Caption = "Sonraki Arama Tarihi"
        GridColumn276.DisplayFormat.FormatString = "dd.MM.yyyy"
        GridColumn276.DisplayFormat.FormatType = FormatType.DateTime
        GridColumn276.FieldName = "NextCallDate"
        GridColumn276.Name = "GridColumn276"
        GridColumn276.OptionsColumn.AllowEdit = False
        GridColumn276.OptionsColumn.ReadOnly = True
        GridColumn276.Width = 46
        '
        'GridColumn277
        '
        GridColumn277.Caption = "Not"
        GridColumn277.FieldName = "Note"
        GridColumn277.Name = "GridColumn277"
        GridColumn277.OptionsColumn.AllowEdit = False
        GridColumn277.OptionsColumn.ReadOnly = True
        '
        'GridColumn278
        '
        GridColumn278.Caption = "Agent"
        GridColumn278.FieldName = "Agent"
        GridColumn278.Name = "GridColumn278"
        GridColumn278.OptionsColumn.AllowEdit = False
        GridColumn278.OptionsColumn.ReadOnly = True
        GridColumn278.Visible = True
        GridColumn278.VisibleIndex = 9
        GridColumn278.Width = 43
        '
        'GridColumn279
        '
        GridColumn279.Caption = "Sms Gönderildi"
        GridColumn279.FieldName = "SentSms"
        GridColumn279.Name = "GridColumn279"
        GridColumn279.OptionsColumn.AllowEdit = False
        GridColumn279.OptionsColumn.ReadOnly = True
        GridColumn279.Visible = True
        GridColumn279.VisibleIndex = 10
        '
        'GridColumn280
        '
        GridColumn280.Caption = "Mesaj Dinleme"
        GridColumn280.FieldName = "MessageCount"
        GridColumn280.Name = "GridColumn280"
        GridColumn280.OptionsColumn.AllowEdit = False
        GridColumn280.OptionsColumn.ReadOnly = True
        GridColumn280.Width = 49
        '
        'GridColumn281
        '
        GridColumn281.Caption = "Kayıt Tarihi"
        GridColumn281.DisplayFormat.FormatString = "dd.MM.yyyy"
        GridColumn281.DisplayFormat.FormatType = FormatType.DateTime
        GridColumn281.FieldName = "CreatedDate"
        GridColumn281.Name = "GridColumn281"
        GridColumn281.OptionsColumn.AllowEdit = False
        GridColumn281.OptionsColumn.ReadOnly = True
        GridColumn281.Width = 46
        '
        'GridColumn282
        '
        GridColumn282.Caption = "Son Görüşme Tarihi"
        GridColumn282.DisplayFormat.FormatString = "dd.MM.yyyy"
        GridColumn282.DisplayFormat.FormatType = FormatType.DateTime
        GridColumn282.FieldName = "LastCallDate"
        GridColumn282.Name = "GridColumn282"
        GridColumn282.OptionsColumn.AllowEdit = False
        GridColumn282.OptionsColumn.ReadOnly = True
        GridColumn282.Visible = True
        GridColumn282.VisibleIndex = 7
        GridColumn282.Width = 73
        '
        'GridColumn283
        '
        GridColumn283.Caption = "Gelişme Sonucu"
        GridColumn283.FieldName = "FileStatus2"
        GridColumn283.Name = "GridColumn283"
        GridColumn283.OptionsColumn.AllowEdit = False
        GridColumn283.OptionsColumn.ReadOnly = True
        GridColumn283.Visible = True
        GridColumn283.VisibleIndex = 8
        GridColumn283.Width = 71
        '
        'GridColumn284
        '
        GridColumn284.Caption = "Ödeme Sözü Tarihi"
        GridColumn284.DisplayFormat.FormatString = "dd.MM.yyyy"
        GridColumn284.DisplayFormat.FormatType = FormatType.DateTime
        GridColumn284.FieldName = "PromiseDate"
        GridColumn284.Name = "GridColumn284"
        GridColumn284.OptionsColumn.AllowEdit = False
        GridColumn284.OptionsColumn.ReadOnly = True
        GridColumn284.Width = 46
        '
        'GridColumn285
        '
        GridColumn285.Caption = "Ödeme Sözü Tutarı"
        GridColumn285.FieldName = "PromiseValue"
        GridColumn285.Name = "GridColumn285"
        GridColumn285.OptionsColumn.AllowEdit = False
        GridColumn285.OptionsColumn.ReadOnly = True
        '
        'GridColumn286
        '
        GridColumn286.Caption = "Borç Tutarı"
        GridColumn286.FieldName = "Total"
        GridColumn286.Name = "GridColumn286"
        GridColumn286.OptionsColumn.AllowEdit = False
        GridColumn286.OptionsColumn.ReadOnly = True
        '
        'GridColumn287
        '
        GridColumn287.Caption = "Şehir"
        GridColumn287.FieldName = "City"
        GridColumn287.Name = "GridColumn287"
        GridColumn287.OptionsColumn.AllowEdit = False
        GridColumn287.OptionsColumn.ReadOnly = True
        GridColumn287.Visible = True
        GridColumn287.VisibleIndex = 13
        '
        'GridColumn288
        '
        GridColumn288.Caption = "Uyap Sorgulama Sonucu"
        GridColumn288.FieldName = "UyapCheckResult"
        GridColumn288.Name = "GridColumn288"
        GridColumn288.OptionsColumn.AllowEdit = False
        GridColumn288.OptionsColumn.ReadOnly = True
        '
        'GridColumn289
        '
        GridColumn289.Caption = "Uyap Sorgulama Tarihi"
        GridColumn289.DisplayFormat.FormatString = "dd.MM.yyyy"
        GridColumn289.DisplayFormat.FormatType = FormatType.DateTime
        GridColumn289.FieldName = "UyapCheckedDate"
        GridColumn289.Name = "GridColumn289"
        GridColumn289.OptionsColumn.AllowEdit = False
        GridColumn289.OptionsColumn.ReadOnly = True
        '
        'GridColumn290
        '
        GridColumn290.Caption = "T.C. Kimlik No"
        GridColumn290.FieldName = "TcNo"
        GridColumn290.Name = "GridColumn290"
        GridColumn290.OptionsColumn.AllowEdit = False
        GridColumn290.OptionsColumn.ReadOnly = True
        '
        'GridColumn291
        '
        GridColumn291.Caption = "Doğum Tarihi"
        GridColumn291.DisplayFormat.FormatString = "dd.MM.yyyy"
        GridColumn291.DisplayFormat.FormatType = FormatType.DateTime
        GridColumn291.FieldName = "BirthDate"
        GridColumn291.Name = "GridColumn291"
        GridColumn291.OptionsColumn.AllowEdit = False
        GridColumn291.OptionsColumn.ReadOnly = True
        '
        'GridColumn292
        '
        GridColumn292.Caption = "Baba Adı"
        GridColumn292.FieldName = "FatherName"
        GridColumn292.Name = "GridColumn292"
        GridColumn292.OptionsColumn.AllowEdit = False
        GridColumn292.OptionsColumn.ReadOnly = True
        '
        'GridColumn293
        '
        GridColumn293.Caption = "Ana Adı"
        GridColumn293.FieldName = "MotherName"
        GridColumn293.Name = "GridColumn293"
        GridColumn293.OptionsColumn.AllowEdit = False
        GridColumn293.OptionsColumn.ReadOnly = True
        '
        'GridColumn294
        '
        GridColumn294.AppearanceCell.Options.UseTextOptions = True
        GridColumn294.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        GridColumn294.Caption = "Araç Durumu"
        GridColumn294.FieldName = "AracAktif"
        GridColumn294.Name = "GridColumn294"
        GridColumn294.OptionsColumn.AllowEdit = False
        GridColumn294.OptionsColumn.ReadOnly = True
        GridColumn294.Width = 69
        '
        'GridColumn295
        '
        GridColumn295.AppearanceCell.Options.UseTextOptions = True
        GridColumn295.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        GridColumn295.Caption = "Sgk Durumu"
        GridColumn295.FieldName = "SgkAktif"
        GridColumn295.Name = "GridColumn295"
        GridColumn295.OptionsColumn.AllowEdit = False
        GridColumn295.OptionsColumn.ReadOnly = True
        GridColumn295.Width = 69
        '
        'GridColumn296
        '
        GridColumn296.AppearanceCell.Options.UseTextOptions = True
        GridColumn296.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        GridColumn296.Caption = "Bagkur Durumu"
        GridColumn296.FieldName = "BagKurAktif"
        GridColumn296.Name = "GridColumn296"
        GridColumn296.OptionsColumn.AllowEdit = False
        GridColumn296.OptionsColumn.ReadOnly = True
        GridColumn296.Width = 69
        '
        'GridColumn297
        '
        GridColumn297.AppearanceCell.Options.UseTextOptions = True
        GridColumn297.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        GridColumn297.Caption = "Kamu Çalışanı Durumu"
        GridColumn297.FieldName = "KamuSgkAktif"
        GridColumn297.Name = "GridColumn297"
        GridColumn297.OptionsColumn.AllowEdit = False
        GridColumn297.OptionsColumn.ReadOnly = True
        GridColumn297.Width = 97
        '
        'GridColumn298
        '
        GridColumn298.AppearanceCell.Options.UseTextOptions = True
        GridColumn298.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        GridColumn298.Caption = "Emekli Durumu"
        GridColumn298.FieldName = "EmekliAktif"
        GridColumn298.Name = "GridColumn298"
        GridColumn298.OptionsColumn.AllowEdit = False
        GridColumn298.OptionsColumn.ReadOnly = True
        GridColumn298.Width = 69
        '
        'GridColumn299
        '
        GridColumn299.Caption = "Agent Atama Tarihi"
        GridColumn299.DisplayFormat.FormatString = "dd.MM.yyyy"
        GridColumn299.DisplayFormat.FormatType = FormatType.DateTime
        GridColumn299.FieldName = "RotatedDate"
        GridColumn299.Name = "GridColumn299"
        GridColumn299.OptionsColumn.AllowEdit = False
        GridColumn299.OptionsColumn.ReadOnly = True
        '
        'GridColumn300
        '
        GridColumn300.Caption = "Tebligat Durumu"
        GridColumn300.FieldName = "TebligatDurumu"
        GridColumn300.Name = "GridColumn300"
        GridColumn300.OptionsColumn.AllowEdit = False
        GridColumn300.OptionsColumn.ReadOnly = True
        GridColumn300.Visible = True
        GridColumn300.VisibleIndex = 11
        '
        'GridColumn301
        '
        GridColumn301.Caption = "Tebligat Tarihi"
        GridColumn301.DisplayFormat.FormatString = "dd.MM.yyyy"
        GridColumn301.DisplayFormat.FormatType = FormatType.DateTime
        GridColumn301.FieldName = "TebligatTarihi"
        GridColumn301.Name = "GridColumn301"
        GridColumn301.OptionsColumn.AllowEdit = False
        GridColumn301.OptionsColumn.ReadOnly = True
        GridColumn301.Visible = True
        GridColumn301.VisibleIndex = 12
        '
        'GridColumn302
        '
        GridColumn302.Caption = "Ek Alan 1"
        GridColumn302.FieldName = "EkAlan1"
        GridColumn302.Name = "GridColumn302"
        GridColumn302.OptionsColumn.AllowEdit = False
        GridColumn302.OptionsColumn.ReadOnly = True
        '
        'GridColumn303
        '
        GridColumn303.Caption = "Ek Alan 2"
        GridColumn303.FieldName = "EkAlan2"
        GridColumn303.Name = "GridColumn303"
        GridColumn303.OptionsColumn.AllowEdit = False
        GridColumn303.OptionsColumn.ReadOnly = True
        '
        'GridColumn304
        '
        GridColumn304.Caption = "Ek Alan 3"
        GridColumn304.FieldName = "EkAlan3"
        GridColumn304.Name = "GridColumn304"
        GridColumn304.OptionsColumn.AllowEdit = False
        GridColumn304.OptionsColumn.ReadOnly = True
        '
        'GridColumn305
        '
        GridColumn305.Caption = "118 Sorgulama Tarihi"
        GridColumn305.DisplayFormat.FormatString = "dd.MM.yyyy"
        GridColumn305.DisplayFormat.FormatType = FormatType.DateTime
        GridColumn305.FieldName = "LastQueryDate"
        GridColumn305.Name = "GridColumn305"
        GridColumn305.OptionsColumn.AllowEdit = False
        GridColumn305.OptionsColumn.ReadOnly = True
        '
        'GridColumn307
        '
        GridColumn307.Caption = "Tckn'den Gsm Sorgulama Tarihi"
        GridColumn307.DisplayFormat.FormatString = "dd.MM.yyyy"
        GridColumn307.DisplayFormat.FormatType = FormatType.DateTime
        GridColumn307.FieldName = "LastGsmByTcQueryDate"
        GridColumn307.Name = "GridColumn307"
        GridColumn307.Visible = True
        GridColumn307.VisibleIndex = 14
        '
        'PanelControl13
        '
        Me.PanelControl13.Controls.Add(Me.btnCsmByTcResults)
        Me.PanelControl13.Controls.Add(Me.btnGsmByTcSetting)
        Me.PanelControl13.Controls.Add(Me.lblGsmByTcStatus)
        Me.PanelControl13.Controls.Add(Me.btnRefreshGsmByTc)
        Me.PanelControl13.Controls.Add(Me.btnDoGsmByTc)
        Me.PanelControl13.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl13.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl13.Name = "PanelControl13"
        Me.PanelControl13.Size = New System.Drawing.Size(1025, 30)
        Me.PanelControl13.TabIndex = 13
        '
        'btnCsmByTcResults
        '
        Me.btnCsmByTcResults.Location = New System.Drawing.Point(378, 5)
        Me.btnCsmByTcResults.Name = "btnCsmByTcResults"
        Me.btnCsmByTcResults.Size = New System.Drawing.Size(110, 20)
        Me.btnCsmByTcResults.TabIndex = 58
        Me.btnCsmByTcResults.Text = "Sorgu Sonuçları"
        '
        'btnGsmByTcSetting
        '
        Me.btnGsmByTcSetting.Location = New System.Drawing.Point(96, 5)
        Me.btnGsmByTcSetting.Name = "btnGsmByTcSetting"
        Me.btnGsmByTcSetting.Size = New System.Drawing.Size(119, 20)
        Me.btnGsmByTcSetting.TabIndex = 56
        Me.btnGsmByTcSetting.Text = "Tckn'den Gsm Ayarları"
        '
        'lblGsmByTcStatus
        '
        Me.lblGsmByTcStatus.AutoSize = True
        Me.lblGsmByTcStatus.Location = New System.Drawing.Point(430, 8)
        Me.lblGsmByTcStatus.Name = "lblGsmByTcStatus"
        Me.lblGsmByTcStatus.Size = New System.Drawing.Size(0, 13)
        Me.lblGsmByTcStatus.TabIndex = 55
        '
        'btnRefreshGsmByTc
        '
        Me.btnRefreshGsmByTc.Location = New System.Drawing.Point(7, 5)
        Me.btnRefreshGsmByTc.Name = "btnRefreshGsmByTc"
        Me.btnRefreshGsmByTc.Size = New System.Drawing.Size(83, 20)
        Me.btnRefreshGsmByTc.TabIndex = 9
        Me.btnRefreshGsmByTc.Text = "Listeyi Yenile"
        '
        'btnDoGsmByTc
        '
        Me.btnDoGsmByTc.Location = New System.Drawing.Point(221, 5)
        Me.btnDoGsmByTc.Name = "btnDoGsmByTc"
        Me.btnDoGsmByTc.Size = New System.Drawing.Size(151, 20)
        Me.btnDoGsmByTc.TabIndex = 5
        Me.btnDoGsmByTc.Text = "Toplu Tckn'den Gsm Sorgula"
        '
        'Tab4
        '
        Me.Tab4.Controls.Add(Me.dgIvr)
        Me.Tab4.Controls.Add(Me.PanelControl3)
        Me.Tab4.Name = "Tab4"
        Me.Tab4.PageVisible = False
        Me.Tab4.Size = New System.Drawing.Size(1025, 619)
        Me.Tab4.Text = "Sesli Mesaj Dinletme"
        '
        'dgIvr
        '
        dgIvr.ContextMenuStrip = cntMenu
        dgIvr.Cursor = System.Windows.Forms.Cursors.Default
        dgIvr.Dock = System.Windows.Forms.DockStyle.Fill
        dgIvr.Location = New System.Drawing.Point(0, 30)
        dgIvr.MainView = Me.dgvIvr
        dgIvr.Name = "dgIvr"
        dgIvr.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.btnEditIvr, Me.btnReportIvr, Me.btnDeleteIvr})
        dgIvr.Size = New System.Drawing.Size(1025, 589)
        dgIvr.TabIndex = 10
        dgIvr.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.dgvIvr})
        '
        'dgvIvr
        '
        dgvIvr.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {GridColumn27, GridColumn38, GridColumn28, GridColumn29, GridColumn30, GridColumn31, GridColumn33, GridColumn34, GridColumn36, GridColumn32, Me.colIvrReport, Me.colIvrEdit, Me.colDeleteIvr})
        dgvIvr.GridControl = dgIvr
        dgvIvr.Name = "dgvIvr"
        dgvIvr.OptionsFilter.ShowAllTableValuesInCheckedFilterPopup = False
        dgvIvr.OptionsView.EnableAppearanceEvenRow = True
        dgvIvr.OptionsView.EnableAppearanceOddRow = True
        dgvIvr.OptionsView.ShowFooter = True
        '
        'GridColumn27
        '
        GridColumn27.Caption = "CampainId"
        GridColumn27.FieldName = "MCampainId"
        GridColumn27.Name = "GridColumn27"
        GridColumn27.OptionsColumn.AllowEdit = False
        '
        'GridColumn38
        '
        GridColumn38.Caption = "Çalışma Durumu"
        GridColumn38.FieldName = "WorkingNow"
        GridColumn38.Name = "GridColumn38"
        GridColumn38.Visible = True
        GridColumn38.VisibleIndex = 0
        GridColumn38.Width = 81
        '
        'GridColumn28
        '
        GridColumn28.Caption = "Kampanya Adı"
        GridColumn28.FieldName = "CampainName"
        GridColumn28.Name = "GridColumn28"
        GridColumn28.OptionsColumn.AllowEdit = False
        GridColumn28.OptionsColumn.ReadOnly = True
        GridColumn28.Visible = True
        GridColumn28.VisibleIndex = 1
        GridColumn28.Width = 109
        '
        'GridColumn29
        '
        GridColumn29.Caption = "Durumu"
        GridColumn29.FieldName = "Status"
        GridColumn29.Name = "GridColumn29"
        GridColumn29.OptionsColumn.AllowEdit = False
        GridColumn29.OptionsColumn.ReadOnly = True
        GridColumn29.Visible = True
        GridColumn29.VisibleIndex = 2
        GridColumn29.Width = 109
        '
        'GridColumn30
        '
        GridColumn30.Caption = "Başlangıç Tarihi"
        GridColumn30.DisplayFormat.FormatString = "dd.MM.yyyy"
        GridColumn30.DisplayFormat.FormatType = FormatType.DateTime
        GridColumn30.FieldName = "StartDate"
        GridColumn30.Name = "GridColumn30"
        GridColumn30.OptionsColumn.AllowEdit = False
        GridColumn30.Visible = True
        GridColumn30.VisibleIndex = 3
        GridColumn30.Width = 81
        '
        'GridColumn31
        '
        GridColumn31.Caption = "Başlangıç Saati"
        GridColumn31.DisplayFormat.FormatString = "{0:00:00}"
        GridColumn31.DisplayFormat.FormatType = FormatType.Custom
        GridColumn31.FieldName = "StartHour"
        GridColumn31.GroupFormat.FormatString = "{0:00:00}"
        GridColumn31.GroupFormat.FormatType = FormatType.Custom
        GridColumn31.Name = "GridColumn31"
        GridColumn31.OptionsColumn.AllowEdit = False
        GridColumn31.OptionsColumn.ReadOnly = True
        GridColumn31.Visible = True
        GridColumn31.VisibleIndex = 4
        GridColumn31.Width = 81
        '
        'GridColumn33
        '
        GridColumn33.Caption = "Bitiş Tarihi"
        GridColumn33.DisplayFormat.FormatString = "dd.MM.yyyy"
        GridColumn33.DisplayFormat.FormatType = FormatType.DateTime
        GridColumn33.FieldName = "EndDate"
        GridColumn33.Name = "GridColumn33"
        GridColumn33.OptionsColumn.AllowEdit = False
        GridColumn33.OptionsColumn.ReadOnly = True
        GridColumn33.Visible = True
        GridColumn33.VisibleIndex = 5
        GridColumn33.Width = 81
        '
        'GridColumn34
        '
        GridColumn34.Caption = "Bitiş Saati"
        GridColumn34.DisplayFormat.FormatString = "{0:00:00}"
        GridColumn34.DisplayFormat.FormatType = FormatType.Custom
        GridColumn34.FieldName = "EndHour"
        GridColumn34.GroupFormat.FormatString = "{0:00:00}"
        GridColumn34.GroupFormat.FormatType = FormatType.Custom
        GridColumn34.Name = "GridColumn34"
        GridColumn34.OptionsColumn.AllowEdit = False
        GridColumn34.OptionsColumn.ReadOnly = True
        GridColumn34.Visible = True
        GridColumn34.VisibleIndex = 6
        GridColumn34.Width = 81
        '
        'GridColumn36
        '
        GridColumn36.Caption = "Çıkış Hattı"
        GridColumn36.FieldName = "Trunk"
        GridColumn36.Name = "GridColumn36"
        GridColumn36.OptionsColumn.AllowEdit = False
        GridColumn36.OptionsColumn.ReadOnly = True
        GridColumn36.Visible = True
        GridColumn36.VisibleIndex = 7
        GridColumn36.Width = 109
        '
        'GridColumn32
        '
        GridColumn32.Caption = "Mesaj/Kuyruk"
        GridColumn32.FieldName = "QueueName"
        GridColumn32.Name = "GridColumn32"
        GridColumn32.OptionsColumn.AllowEdit = False
        GridColumn32.Visible = True
        GridColumn32.VisibleIndex = 8
        GridColumn32.Width = 81
        '
        'colIvrReport
        '
        Me.colIvrReport.Caption = "Rapor"
        Me.colIvrReport.ColumnEdit = Me.btnReportIvr
        Me.colIvrReport.FieldName = "MCampainId"
        Me.colIvrReport.Name = "colIvrReport"
        Me.colIvrReport.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        Me.colIvrReport.Visible = True
        Me.colIvrReport.VisibleIndex = 9
        Me.colIvrReport.Width = 69
        '
        'btnReportIvr
        '
        Me.btnReportIvr.AutoHeight = False
        EditorButtonImageOptions23.EnableTransparency = False
        Me.btnReportIvr.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Rapor", -1, True, True, False, EditorButtonImageOptions23, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject89, SerializableAppearanceObject90, SerializableAppearanceObject91, SerializableAppearanceObject92, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.btnReportIvr.Name = "btnReportIvr"
        Me.btnReportIvr.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'colIvrEdit
        '
        Me.colIvrEdit.Caption = "Düzenle"
        Me.colIvrEdit.ColumnEdit = Me.btnEditIvr
        Me.colIvrEdit.FieldName = "MCampainId"
        Me.colIvrEdit.Name = "colIvrEdit"
        Me.colIvrEdit.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        Me.colIvrEdit.Visible = True
        Me.colIvrEdit.VisibleIndex = 10
        Me.colIvrEdit.Width = 77
        '
        'btnEditIvr
        '
        Me.btnEditIvr.AutoHeight = False
        EditorButtonImageOptions24.EnableTransparency = False
        Me.btnEditIvr.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Düzenle", -1, True, True, False, EditorButtonImageOptions24, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject93, SerializableAppearanceObject94, SerializableAppearanceObject95, SerializableAppearanceObject96, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.btnEditIvr.Name = "btnEditIvr"
        Me.btnEditIvr.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'colDeleteIvr
        '
        Me.colDeleteIvr.Caption = "Sil"
        Me.colDeleteIvr.ColumnEdit = Me.btnDeleteIvr
        Me.colDeleteIvr.FieldName = "MCampainId"
        Me.colDeleteIvr.Name = "colDeleteIvr"
        Me.colDeleteIvr.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        Me.colDeleteIvr.Visible = True
        Me.colDeleteIvr.VisibleIndex = 11
        Me.colDeleteIvr.Width = 40
        '
        'btnDeleteIvr
        '
        Me.btnDeleteIvr.AutoHeight = False
        EditorButtonImageOptions25.EnableTransparency = False
        Me.btnDeleteIvr.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Sil", -1, True, True, False, EditorButtonImageOptions25, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject97, SerializableAppearanceObject98, SerializableAppearanceObject99, SerializableAppearanceObject100, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.btnDeleteIvr.Name = "btnDeleteIvr"
        Me.btnDeleteIvr.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.Label1)
        Me.PanelControl3.Controls.Add(Me.btnAddIvr)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl3.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(1025, 30)
        Me.PanelControl3.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(135, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 13)
        Me.Label1.TabIndex = 6
        '
        'btnAddIvr
        '
        Me.btnAddIvr.Location = New System.Drawing.Point(7, 5)
        Me.btnAddIvr.Name = "btnAddIvr"
        Me.btnAddIvr.Size = New System.Drawing.Size(130, 20)
        Me.btnAddIvr.TabIndex = 5
        Me.btnAddIvr.Text = "+ Yeni Kampanya Ekle"
        '
        'Tab5
        '
        Me.Tab5.Controls.Add(Me.dgOto)
        Me.Tab5.Controls.Add(Me.PanelControl4)
        Me.Tab5.Name = "Tab5"
        Me.Tab5.PageVisible = False
        Me.Tab5.Size = New System.Drawing.Size(1025, 619)
        Me.Tab5.Text = "Otomatik Arama"
        '
        'dgOto
        '
        dgOto.ContextMenuStrip = cntMenu
        dgOto.Cursor = System.Windows.Forms.Cursors.Default
        dgOto.Dock = System.Windows.Forms.DockStyle.Fill
        dgOto.Location = New System.Drawing.Point(0, 30)
        dgOto.MainView = Me.dgvOto
        dgOto.Name = "dgOto"
        dgOto.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.btnEditOto, Me.btnReportOto, Me.chkCallParents, Me.btnDeleteOto})
        dgOto.Size = New System.Drawing.Size(1025, 589)
        dgOto.TabIndex = 14
        dgOto.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.dgvOto})
        '
        'dgvOto
        '
        dgvOto.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {GridColumn35, GridColumn39, GridColumn40, GridColumn41, GridColumn42, GridColumn43, GridColumn44, GridColumn45, GridColumn46, GridColumn47, Me.colOtoReport, Me.colOtoEdit, Me.colDeleteOto})
        dgvOto.GridControl = dgOto
        dgvOto.Name = "dgvOto"
        dgvOto.OptionsFilter.ShowAllTableValuesInCheckedFilterPopup = False
        dgvOto.OptionsView.EnableAppearanceEvenRow = True
        dgvOto.OptionsView.EnableAppearanceOddRow = True
        dgvOto.OptionsView.ShowFooter = True
        '
        'GridColumn35
        '
        GridColumn35.Caption = "CampainId"
        GridColumn35.FieldName = "OCampainId"
        GridColumn35.Name = "GridColumn35"
        GridColumn35.OptionsColumn.AllowEdit = False
        '
        'GridColumn39
        '
        GridColumn39.Caption = "Çalışma Durumu"
        GridColumn39.FieldName = "WorkingNow"
        GridColumn39.Name = "GridColumn39"
        GridColumn39.Visible = True
        GridColumn39.VisibleIndex = 0
        GridColumn39.Width = 81
        '
        'GridColumn40
        '
        GridColumn40.Caption = "Kampanya Adı"
        GridColumn40.FieldName = "CampainName"
        GridColumn40.Name = "GridColumn40"
        GridColumn40.OptionsColumn.AllowEdit = False
        GridColumn40.OptionsColumn.ReadOnly = True
        GridColumn40.Visible = True
        GridColumn40.VisibleIndex = 1
        GridColumn40.Width = 109
        '
        'GridColumn41
        '
        GridColumn41.Caption = "Durumu"
        GridColumn41.FieldName = "Status"
        GridColumn41.Name = "GridColumn41"
        GridColumn41.OptionsColumn.AllowEdit = False
        GridColumn41.OptionsColumn.ReadOnly = True
        GridColumn41.Visible = True
        GridColumn41.VisibleIndex = 2
        GridColumn41.Width = 109
        '
        'GridColumn42
        '
        GridColumn42.Caption = "Başlangıç Tarihi"
        GridColumn42.DisplayFormat.FormatString = "dd.MM.yyyy"
        GridColumn42.DisplayFormat.FormatType = FormatType.DateTime
        GridColumn42.FieldName = "StartDate"
        GridColumn42.Name = "GridColumn42"
        GridColumn42.OptionsColumn.AllowEdit = False
        GridColumn42.Visible = True
        GridColumn42.VisibleIndex = 3
        GridColumn42.Width = 81
        '
        'GridColumn43
        '
        GridColumn43.Caption = "Başlangıç Saati"
        GridColumn43.DisplayFormat.FormatString = "{0:00:00}"
        GridColumn43.DisplayFormat.FormatType = FormatType.Custom
        GridColumn43.FieldName = "StartHour"
        GridColumn43.GroupFormat.FormatString = "{0:00:00}"
        GridColumn43.GroupFormat.FormatType = FormatType.Custom
        GridColumn43.Name = "GridColumn43"
        GridColumn43.OptionsColumn.AllowEdit = False
        GridColumn43.OptionsColumn.ReadOnly = True
        GridColumn43.Visible = True
        GridColumn43.VisibleIndex = 4
        GridColumn43.Width = 81
        '
        'GridColumn44
        '
        GridColumn44.Caption = "Bitiş Tarihi"
        GridColumn44.DisplayFormat.FormatString = "dd.MM.yyyy"
        GridColumn44.DisplayFormat.FormatType = FormatType.DateTime
        GridColumn44.FieldName = "EndDate"
        GridColumn44.Name = "GridColumn44"
        GridColumn44.OptionsColumn.AllowEdit = False
        GridColumn44.OptionsColumn.ReadOnly = True
        GridColumn44.Visible = True
        GridColumn44.VisibleIndex = 5
        GridColumn44.Width = 81
        '
        'GridColumn45
        '
        GridColumn45.Caption = "Bitiş Saati"
        GridColumn45.DisplayFormat.FormatString = "{0:00:00}"
        GridColumn45.DisplayFormat.FormatType = FormatType.Custom
        GridColumn45.FieldName = "EndHour"
        GridColumn45.GroupFormat.FormatString = "{0:00:00}"
        GridColumn45.GroupFormat.FormatType = FormatType.Custom
        GridColumn45.Name = "GridColumn45"
        GridColumn45.OptionsColumn.AllowEdit = False
        GridColumn45.OptionsColumn.ReadOnly = True
        GridColumn45.Visible = True
        GridColumn45.VisibleIndex = 6
        GridColumn45.Width = 81
        '
        'GridColumn46
        '
        GridColumn46.Caption = "Çıkış Hattı"
        GridColumn46.FieldName = "Trunk"
        GridColumn46.Name = "GridColumn46"
        GridColumn46.OptionsColumn.AllowEdit = False
        GridColumn46.OptionsColumn.ReadOnly = True
        GridColumn46.Visible = True
        GridColumn46.VisibleIndex = 7
        GridColumn46.Width = 109
        '
        'GridColumn47
        '
        GridColumn47.Caption = "Kuyruk/Agent"
        GridColumn47.FieldName = "QueueName"
        GridColumn47.Name = "GridColumn47"
        GridColumn47.OptionsColumn.AllowEdit = False
        GridColumn47.Visible = True
        GridColumn47.VisibleIndex = 8
        GridColumn47.Width = 81
        '
        'colOtoReport
        '
        Me.colOtoReport.Caption = "Rapor"
        Me.colOtoReport.ColumnEdit = Me.btnReportOto
        Me.colOtoReport.FieldName = "OCampainId"
        Me.colOtoReport.Name = "colOtoReport"
        Me.colOtoReport.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        Me.colOtoReport.Visible = True
        Me.colOtoReport.VisibleIndex = 9
        Me.colOtoReport.Width = 69
        '
        'btnReportOto
        '
        Me.btnReportOto.AutoHeight = False
        EditorButtonImageOptions26.EnableTransparency = False
        Me.btnReportOto.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Rapor", -1, True, True, False, EditorButtonImageOptions26, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject101, SerializableAppearanceObject102, SerializableAppearanceObject103, SerializableAppearanceObject104, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.btnReportOto.Name = "btnReportOto"
        Me.btnReportOto.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'colOtoEdit
        '
        Me.colOtoEdit.Caption = "Düzenle"
        Me.colOtoEdit.ColumnEdit = Me.btnEditOto
        Me.colOtoEdit.FieldName = "OCampainId"
        Me.colOtoEdit.Name = "colOtoEdit"
        Me.colOtoEdit.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        Me.colOtoEdit.Visible = True
        Me.colOtoEdit.VisibleIndex = 10
        Me.colOtoEdit.Width = 77
        '
        'btnEditOto
        '
        Me.btnEditOto.AutoHeight = False
        EditorButtonImageOptions27.EnableTransparency = False
        Me.btnEditOto.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Düzenle", -1, True, True, False, EditorButtonImageOptions27, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject105, SerializableAppearanceObject106, SerializableAppearanceObject107, SerializableAppearanceObject108, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.btnEditOto.Name = "btnEditOto"
        Me.btnEditOto.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'colDeleteOto
        '
        Me.colDeleteOto.Caption = "Sil"
        Me.colDeleteOto.ColumnEdit = Me.btnDeleteOto
        Me.colDeleteOto.FieldName = "OCampainId"
        Me.colDeleteOto.Name = "colDeleteOto"
        Me.colDeleteOto.Visible = True
        Me.colDeleteOto.VisibleIndex = 11
        Me.colDeleteOto.Width = 40
        '
        'btnDeleteOto
        '
        Me.btnDeleteOto.AutoHeight = False
        EditorButtonImageOptions28.EnableTransparency = False
        Me.btnDeleteOto.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Sil", -1, True, True, False, EditorButtonImageOptions28, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject109, SerializableAppearanceObject110, SerializableAppearanceObject111, SerializableAppearanceObject112, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.btnDeleteOto.Name = "btnDeleteOto"
        Me.btnDeleteOto.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'chkCallParents
        '
        Me.chkCallParents.AutoHeight = False
        Me.chkCallParents.Name = "chkCallParents"
        Me.chkCallParents.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        Me.chkCallParents.ReadOnly = True
        Me.chkCallParents.ValueChecked = 1
        Me.chkCallParents.ValueUnchecked = 0
        '
        'PanelControl4
        '
        Me.PanelControl4.Controls.Add(Me.Label2)
        Me.PanelControl4.Controls.Add(Me.btnAddOtoCall)
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl4.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(1025, 30)
        Me.PanelControl4.TabIndex = 13
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(135, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(0, 13)
        Me.Label2.TabIndex = 6
        '
        'btnAddOtoCall
        '
        Me.btnAddOtoCall.Location = New System.Drawing.Point(7, 5)
        Me.btnAddOtoCall.Name = "btnAddOtoCall"
        Me.btnAddOtoCall.Size = New System.Drawing.Size(130, 20)
        Me.btnAddOtoCall.TabIndex = 5
        Me.btnAddOtoCall.Text = "+ Yeni Kampanya Ekle"
        '
        'Tab6
        '
        Me.Tab6.Controls.Add(Me.dgReport)
        Me.Tab6.Controls.Add(Me.PanelControl5)
        Me.Tab6.Name = "Tab6"
        Me.Tab6.PageVisible = False
        Me.Tab6.Size = New System.Drawing.Size(1025, 619)
        Me.Tab6.Text = "Raporlar"
        '
        'dgReport
        '
        dgReport.ContextMenuStrip = cntMenu
        dgReport.Cursor = System.Windows.Forms.Cursors.Default
        dgReport.Dock = System.Windows.Forms.DockStyle.Fill
        dgReport.Location = New System.Drawing.Point(0, 56)
        dgReport.MainView = Me.dgvReport
        dgReport.Name = "dgReport"
        dgReport.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit4, Me.RepositoryItemCheckEdit6, Me.RepositoryItemCheckEdit5, Me.RepositoryItemButtonEdit1})
        dgReport.Size = New System.Drawing.Size(1025, 563)
        dgReport.TabIndex = 10
        dgReport.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.dgvReport})
        '
        'dgvReport
        '
        dgvReport.Appearance.HeaderPanel.Options.UseTextOptions = True
        dgvReport.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        dgvReport.GridControl = dgReport
        dgvReport.Name = "dgvReport"
        dgvReport.OptionsFilter.ShowAllTableValuesInCheckedFilterPopup = False
        dgvReport.OptionsMenu.ShowGroupSummaryEditorItem = True
        dgvReport.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.True
        dgvReport.OptionsView.EnableAppearanceEvenRow = True
        dgvReport.OptionsView.EnableAppearanceOddRow = True
        dgvReport.OptionsView.ShowFooter = True
        '
        'RepositoryItemCheckEdit4
        '
        Me.RepositoryItemCheckEdit4.AutoHeight = False
        Me.RepositoryItemCheckEdit4.Name = "RepositoryItemCheckEdit4"
        Me.RepositoryItemCheckEdit4.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        Me.RepositoryItemCheckEdit4.ReadOnly = True
        Me.RepositoryItemCheckEdit4.ValueChecked = 1
        Me.RepositoryItemCheckEdit4.ValueUnchecked = 0
        '
        'RepositoryItemCheckEdit6
        '
        Me.RepositoryItemCheckEdit6.AutoHeight = False
        Me.RepositoryItemCheckEdit6.Name = "RepositoryItemCheckEdit6"
        Me.RepositoryItemCheckEdit6.ReadOnly = True
        Me.RepositoryItemCheckEdit6.ValueChecked = 1
        Me.RepositoryItemCheckEdit6.ValueUnchecked = 0
        '
        'RepositoryItemCheckEdit5
        '
        Me.RepositoryItemCheckEdit5.AutoHeight = False
        Me.RepositoryItemCheckEdit5.Name = "RepositoryItemCheckEdit5"
        Me.RepositoryItemCheckEdit5.ReadOnly = True
        Me.RepositoryItemCheckEdit5.ValueChecked = 1
        Me.RepositoryItemCheckEdit5.ValueUnchecked = 0
    End Sub

End Class
