Partial Class frmMain
    Inherits DevExpress.XtraEditors.XtraForm

    'Windows Form Designer tarafından gerektirilir
    'NOT: Aşağıdaki yordam Windows Form Tasarımcısı için gerekli
    'Windows Form Tasarımcısı kullanılarak değiştirilebilir.  
    'Kod düzenleyicisinde kullanılarak değiştirilmeyin.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim SerializableAppearanceObject100 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject111 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject147 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject148 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject149 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject150 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject151 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject152 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject153 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject154 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject155 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject156 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject157 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject159 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject160 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject161 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        GridColumn160.DisplayFormat.FormatString = "dd.MM.yyyy"
        GridColumn160.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        GridColumn160.FieldName = "BirthDate"
        GridColumn160.Name = "GridColumn160"
        GridColumn160.OptionsColumn.AllowEdit = False
        GridColumn160.OptionsColumn.ReadOnly = True
        '
        'GridColumn161
        '
        GridColumn161.Caption = "Baba Adı"
        GridColumn161.FieldName = "FatherName"
        GridColumn161.Name = "GridColumn161"
        GridColumn161.OptionsColumn.AllowEdit = False
        GridColumn161.OptionsColumn.ReadOnly = True
        '
        'GridColumn162
        '
        GridColumn162.Caption = "Ana Adı"
        GridColumn162.FieldName = "MotherName"
        GridColumn162.Name = "GridColumn162"
        GridColumn162.OptionsColumn.AllowEdit = False
        GridColumn162.OptionsColumn.ReadOnly = True
        '
        'GridColumn163
        '
        GridColumn163.AppearanceCell.Options.UseTextOptions = True
        GridColumn163.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        GridColumn163.Caption = "Araç Durumu"
        GridColumn163.FieldName = "AracAktif"
        GridColumn163.Name = "GridColumn163"
        GridColumn163.OptionsColumn.AllowEdit = False
        GridColumn163.OptionsColumn.ReadOnly = True
        GridColumn163.Width = 69
        '
        'GridColumn164
        '
        GridColumn164.AppearanceCell.Options.UseTextOptions = True
        GridColumn164.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        GridColumn164.Caption = "Sgk Durumu"
        GridColumn164.FieldName = "SgkAktif"
        GridColumn164.Name = "GridColumn164"
        GridColumn164.OptionsColumn.AllowEdit = False
        GridColumn164.OptionsColumn.ReadOnly = True
        GridColumn164.Width = 69
        '
        'GridColumn165
        '
        GridColumn165.AppearanceCell.Options.UseTextOptions = True
        GridColumn165.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        GridColumn165.Caption = "Bagkur Durumu"
        GridColumn165.FieldName = "BagKurAktif"
        GridColumn165.Name = "GridColumn165"
        GridColumn165.OptionsColumn.AllowEdit = False
        GridColumn165.OptionsColumn.ReadOnly = True
        GridColumn165.Width = 69
        '
        'GridColumn166
        '
        GridColumn166.AppearanceCell.Options.UseTextOptions = True
        GridColumn166.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        GridColumn166.Caption = "Kamu Çalışanı Durumu"
        GridColumn166.FieldName = "KamuSgkAktif"
        GridColumn166.Name = "GridColumn166"
        GridColumn166.OptionsColumn.AllowEdit = False
        GridColumn166.OptionsColumn.ReadOnly = True
        GridColumn166.Width = 97
        '
        'GridColumn167
        '
        GridColumn167.AppearanceCell.Options.UseTextOptions = True
        GridColumn167.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        GridColumn167.Caption = "Emekli Durumu"
        GridColumn167.FieldName = "EmekliAktif"
        GridColumn167.Name = "GridColumn167"
        GridColumn167.OptionsColumn.AllowEdit = False
        GridColumn167.OptionsColumn.ReadOnly = True
        GridColumn167.Width = 69
        '
        'GridColumn168
        '
        GridColumn168.Caption = "Agent Atama Tarihi"
        GridColumn168.DisplayFormat.FormatString = "dd.MM.yyyy"
        GridColumn168.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        GridColumn168.FieldName = "RotatedDate"
        GridColumn168.Name = "GridColumn168"
        GridColumn168.OptionsColumn.AllowEdit = False
        GridColumn168.OptionsColumn.ReadOnly = True
        '
        'GridColumn226
        '
        GridColumn226.Caption = "Tebligat Durumu"
        GridColumn226.FieldName = "TebligatDurumu"
        GridColumn226.Name = "GridColumn226"
        GridColumn226.OptionsColumn.AllowEdit = False
        GridColumn226.OptionsColumn.ReadOnly = True
        GridColumn226.Visible = True
        GridColumn226.VisibleIndex = 11
        '
        'GridColumn251
        '
        GridColumn251.Caption = "Tebligat Tarihi"
        GridColumn251.DisplayFormat.FormatString = "dd.MM.yyyy"
        GridColumn251.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        GridColumn251.FieldName = "TebligatTarihi"
        GridColumn251.Name = "GridColumn251"
        GridColumn251.OptionsColumn.AllowEdit = False
        GridColumn251.OptionsColumn.ReadOnly = True
        GridColumn251.Visible = True
        GridColumn251.VisibleIndex = 12
        '
        'GridColumn229
        '
        GridColumn229.Caption = "Ek alan 1"
        GridColumn229.FieldName = "EkAlan1"
        GridColumn229.Name = "GridColumn229"
        GridColumn229.OptionsColumn.AllowEdit = False
        GridColumn229.OptionsColumn.ReadOnly = True
        '
        'GridColumn230
        '
        GridColumn230.Caption = "Ek Alan 2"
        GridColumn230.FieldName = "EkAlan2"
        GridColumn230.Name = "GridColumn230"
        GridColumn230.OptionsColumn.AllowEdit = False
        GridColumn230.OptionsColumn.ReadOnly = True
        '
        'GridColumn231
        '
        GridColumn231.Caption = "Ek Alan 3"
        GridColumn231.FieldName = "EkAlan3"
        GridColumn231.Name = "GridColumn231"
        GridColumn231.OptionsColumn.AllowEdit = False
        GridColumn231.OptionsColumn.ReadOnly = True
        '
        'RepositoryItemButtonEdit3
        '
        Me.RepositoryItemButtonEdit3.AutoHeight = False
        Dim editorButtonImageOptions34 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        editorButtonImageOptions34.EnableTransparency = False
        Me.RepositoryItemButtonEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Düzenle", -1, True, True, False, editorButtonImageOptions34, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject100, SerializableAppearanceObject111, SerializableAppearanceObject147, SerializableAppearanceObject148, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.RepositoryItemButtonEdit3.Name = "RepositoryItemButtonEdit3"
        Me.RepositoryItemButtonEdit3.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'RepositoryItemButtonEdit4
        '
        Me.RepositoryItemButtonEdit4.AutoHeight = False
        Dim editorButtonImageOptions35 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        editorButtonImageOptions35.EnableTransparency = False
        Me.RepositoryItemButtonEdit4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Sil", -1, True, True, False, editorButtonImageOptions35, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject149, SerializableAppearanceObject150, SerializableAppearanceObject151, SerializableAppearanceObject152, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.RepositoryItemButtonEdit4.Name = "RepositoryItemButtonEdit4"
        Me.RepositoryItemButtonEdit4.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.btnSmsSettings)
        Me.PanelControl2.Controls.Add(Me.btnRefreshSms)
        Me.PanelControl2.Controls.Add(Me.btnEditSms)
        Me.PanelControl2.Controls.Add(Me.btnGetSmsBalance)
        Me.PanelControl2.Controls.Add(Me.btnSendSms)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl2.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(1025, 30)
        Me.PanelControl2.TabIndex = 9
        '
        'btnSmsSettings
        '
        Me.btnSmsSettings.Location = New System.Drawing.Point(96, 5)
        Me.btnSmsSettings.Name = "btnSmsSettings"
        Me.btnSmsSettings.Size = New System.Drawing.Size(83, 20)
        Me.btnSmsSettings.TabIndex = 10
        Me.btnSmsSettings.Text = "Sms Ayarları"
        '
        'btnRefreshSms
        '
        Me.btnRefreshSms.Location = New System.Drawing.Point(7, 5)
        Me.btnRefreshSms.Name = "btnRefreshSms"
        Me.btnRefreshSms.Size = New System.Drawing.Size(83, 20)
        Me.btnRefreshSms.TabIndex = 9
        Me.btnRefreshSms.Text = "Listeyi Yenile"
        '
        'btnEditSms
        '
        Me.btnEditSms.Location = New System.Drawing.Point(185, 5)
        Me.btnEditSms.Name = "btnEditSms"
        Me.btnEditSms.Size = New System.Drawing.Size(138, 20)
        Me.btnEditSms.TabIndex = 8
        Me.btnEditSms.Text = "Sms Şablonları Düzenle"
        '
        'btnGetSmsBalance
        '
        Me.btnGetSmsBalance.Location = New System.Drawing.Point(445, 5)
        Me.btnGetSmsBalance.Name = "btnGetSmsBalance"
        Me.btnGetSmsBalance.Size = New System.Drawing.Size(110, 20)
        Me.btnGetSmsBalance.TabIndex = 7
        Me.btnGetSmsBalance.Text = "Bakiye Sorgula"
        '
        'btnSendSms
        '
        Me.btnSendSms.Location = New System.Drawing.Point(329, 5)
        Me.btnSendSms.Name = "btnSendSms"
        Me.btnSendSms.Size = New System.Drawing.Size(110, 20)
        Me.btnSendSms.TabIndex = 5
        Me.btnSendSms.Text = "Toplu Sms Gönder"
        '
        'Tab9
        '
        Me.Tab9.Controls.Add(Me.dgTcknSms)
        Me.Tab9.Controls.Add(Me.PanelControl10)
        Me.Tab9.Name = "Tab9"
        Me.Tab9.PageVisible = False
        Me.Tab9.Size = New System.Drawing.Size(1025, 619)
        Me.Tab9.Text = "Tckn Sms Gönder"
        '
        'dgTcknSms
        '
        Me.dgTcknSms.ContextMenuStrip = Me.cntMenu
        Me.dgTcknSms.Cursor = System.Windows.Forms.Cursors.Default
        Me.dgTcknSms.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgTcknSms.Location = New System.Drawing.Point(0, 30)
        Me.dgTcknSms.MainView = Me.dgvTcknSms
        Me.dgTcknSms.Name = "dgTcknSms"
        Me.dgTcknSms.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemButtonEdit5, Me.RepositoryItemButtonEdit6})
        Me.dgTcknSms.Size = New System.Drawing.Size(1025, 589)
        Me.dgTcknSms.TabIndex = 11
        Me.dgTcknSms.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.dgvTcknSms})
        '
        'dgvTcknSms
        '
        Me.dgvTcknSms.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn2, Me.GridColumn26, Me.GridColumn126, Me.GridColumn128, Me.GridColumn127, Me.GridColumn245, Me.GridColumn129, Me.GridColumn130, Me.GridColumn131, Me.GridColumn132, Me.GridColumn133, Me.GridColumn134, Me.GridColumn135, Me.GridColumn136, Me.GridColumn137, Me.GridColumn138, Me.GridColumn139, Me.GridColumn140, Me.GridColumn141, Me.GridColumn142, Me.GridColumn169, Me.GridColumn170, Me.GridColumn171, Me.GridColumn172, Me.GridColumn173, Me.GridColumn174, Me.GridColumn175, Me.GridColumn176, Me.GridColumn177, Me.GridColumn178, Me.GridColumn179, Me.GridColumn180, Me.GridColumn181, Me.GridColumn182, Me.GridColumn183, Me.GridColumn184, Me.GridColumn185, Me.GridColumn186, Me.GridColumn187, Me.GridColumn188, Me.GridColumn189, Me.GridColumn190, Me.GridColumn191, Me.GridColumn192, Me.GridColumn193, Me.GridColumn194, Me.GridColumn227, Me.GridColumn252, Me.GridColumn232, Me.GridColumn233, Me.GridColumn234, Me.GridColumn306})
        Me.dgvTcknSms.GridControl = Me.dgTcknSms
        Me.dgvTcknSms.Name = "dgvTcknSms"
        Me.dgvTcknSms.OptionsFilter.ShowAllTableValuesInCheckedFilterPopup = False
        Me.dgvTcknSms.OptionsView.EnableAppearanceEvenRow = True
        Me.dgvTcknSms.OptionsView.EnableAppearanceOddRow = True
        Me.dgvTcknSms.OptionsView.ShowFooter = True
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "RecId"
        Me.GridColumn2.FieldName = "RecId"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.AllowEdit = False
        Me.GridColumn2.OptionsColumn.ReadOnly = True
        Me.GridColumn2.Width = 38
        '
        'GridColumn26
        '
        Me.GridColumn26.Caption = "Kurum Adı"
        Me.GridColumn26.FieldName = "GroupName"
        Me.GridColumn26.Name = "GridColumn26"
        Me.GridColumn26.OptionsColumn.AllowEdit = False
        Me.GridColumn26.OptionsColumn.ReadOnly = True
        Me.GridColumn26.Visible = True
        Me.GridColumn26.VisibleIndex = 0
        Me.GridColumn26.Width = 52
        '
        'GridColumn126
        '
        Me.GridColumn126.Caption = "Föy No"
        Me.GridColumn126.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn126.FieldName = "FileNo"
        Me.GridColumn126.Name = "GridColumn126"
        Me.GridColumn126.OptionsColumn.AllowEdit = False
        Me.GridColumn126.OptionsColumn.ReadOnly = True
        Me.GridColumn126.Visible = True
        Me.GridColumn126.VisibleIndex = 1
        Me.GridColumn126.Width = 56
        '
        'GridColumn128
        '
        Me.GridColumn128.Caption = "Hukuki Durumu"
        Me.GridColumn128.FieldName = "FileStatus"
        Me.GridColumn128.Name = "GridColumn128"
        Me.GridColumn128.OptionsColumn.AllowEdit = False
        Me.GridColumn128.OptionsColumn.ReadOnly = True
        Me.GridColumn128.Visible = True
        Me.GridColumn128.VisibleIndex = 2
        Me.GridColumn128.Width = 80
        '
        'GridColumn127
        '
        Me.GridColumn127.Caption = "Dosya Tarihi"
        Me.GridColumn127.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.GridColumn127.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn127.FieldName = "FileDate"
        Me.GridColumn127.Name = "GridColumn127"
        Me.GridColumn127.OptionsColumn.AllowEdit = False
        Me.GridColumn127.OptionsColumn.ReadOnly = True
        Me.GridColumn127.Visible = True
        Me.GridColumn127.VisibleIndex = 3
        Me.GridColumn127.Width = 68
        '
        'GridColumn245
        '
        Me.GridColumn245.Caption = "Borçlu Türü"
        Me.GridColumn245.FieldName = "FileCompany"
        Me.GridColumn245.Name = "GridColumn245"
        Me.GridColumn245.OptionsColumn.AllowEdit = False
        Me.GridColumn245.OptionsColumn.ReadOnly = True
        Me.GridColumn245.Visible = True
        Me.GridColumn245.VisibleIndex = 4
        '
        'GridColumn129
        '
        Me.GridColumn129.Caption = "Esas No"
        Me.GridColumn129.FieldName = "EsasNo"
        Me.GridColumn129.Name = "GridColumn129"
        Me.GridColumn129.OptionsColumn.AllowEdit = False
        Me.GridColumn129.OptionsColumn.ReadOnly = True
        Me.GridColumn129.Width = 49
        '
        'GridColumn130
        '
        Me.GridColumn130.Caption = "İcra Dairesi"
        Me.GridColumn130.FieldName = "IcraDairesi"
        Me.GridColumn130.Name = "GridColumn130"
        Me.GridColumn130.OptionsColumn.AllowEdit = False
        Me.GridColumn130.OptionsColumn.ReadOnly = True
        Me.GridColumn130.Width = 66
        '
        'GridColumn131
        '
        Me.GridColumn131.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn131.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn131.Caption = "Uyap Sorgulandı"
        Me.GridColumn131.FieldName = "UyapChecked"
        Me.GridColumn131.Name = "GridColumn131"
        Me.GridColumn131.OptionsColumn.AllowEdit = False
        Me.GridColumn131.OptionsColumn.ReadOnly = True
        Me.GridColumn131.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.GridColumn131.Width = 90
        '
        'GridColumn132
        '
        Me.GridColumn132.Caption = "Adı Soyadı"
        Me.GridColumn132.FieldName = "Name0"
        Me.GridColumn132.Name = "GridColumn132"
        Me.GridColumn132.OptionsColumn.AllowEdit = False
        Me.GridColumn132.OptionsColumn.ReadOnly = True
        Me.GridColumn132.Visible = True
        Me.GridColumn132.VisibleIndex = 5
        Me.GridColumn132.Width = 61
        '
        'GridColumn133
        '
        Me.GridColumn133.Caption = "Cep Telefonu"
        Me.GridColumn133.FieldName = "Phone0"
        Me.GridColumn133.Name = "GridColumn133"
        Me.GridColumn133.OptionsColumn.AllowEdit = False
        Me.GridColumn133.OptionsColumn.ReadOnly = True
        Me.GridColumn133.Visible = True
        Me.GridColumn133.VisibleIndex = 6
        Me.GridColumn133.Width = 74
        '
        'GridColumn134
        '
        Me.GridColumn134.Caption = "İş Telefonu"
        Me.GridColumn134.FieldName = "Phone1"
        Me.GridColumn134.Name = "GridColumn134"
        Me.GridColumn134.OptionsColumn.AllowEdit = False
        Me.GridColumn134.OptionsColumn.ReadOnly = True
        Me.GridColumn134.Width = 46
        '
        'GridColumn135
        '
        Me.GridColumn135.Caption = "Ev Telefonu"
        Me.GridColumn135.FieldName = "Phone2"
        Me.GridColumn135.Name = "GridColumn135"
        Me.GridColumn135.OptionsColumn.AllowEdit = False
        Me.GridColumn135.OptionsColumn.ReadOnly = True
        Me.GridColumn135.Width = 46
        '
        'GridColumn136
        '
        Me.GridColumn136.Caption = "Müşteri No"
        Me.GridColumn136.FieldName = "FileAccount"
        Me.GridColumn136.Name = "GridColumn136"
        Me.GridColumn136.OptionsColumn.AllowEdit = False
        Me.GridColumn136.OptionsColumn.ReadOnly = True
        Me.GridColumn136.Width = 31
        '
        'GridColumn137
        '
        Me.GridColumn137.Caption = "Dosya Türü"
        Me.GridColumn137.FieldName = "FileType"
        Me.GridColumn137.Name = "GridColumn137"
        Me.GridColumn137.OptionsColumn.AllowEdit = False
        Me.GridColumn137.OptionsColumn.ReadOnly = True
        Me.GridColumn137.Width = 71
        '
        'GridColumn138
        '
        Me.GridColumn138.Caption = "Kapanma Tarihi"
        Me.GridColumn138.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.GridColumn138.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn138.FieldName = "FileCloseDate"
        Me.GridColumn138.Name = "GridColumn138"
        Me.GridColumn138.OptionsColumn.AllowEdit = False
        Me.GridColumn138.OptionsColumn.ReadOnly = True
        Me.GridColumn138.Width = 31
        '
        'GridColumn139
        '
        Me.GridColumn139.Caption = "1.Yakını"
        Me.GridColumn139.FieldName = "Name3"
        Me.GridColumn139.Name = "GridColumn139"
        Me.GridColumn139.OptionsColumn.AllowEdit = False
        Me.GridColumn139.OptionsColumn.ReadOnly = True
        '
        'GridColumn140
        '
        Me.GridColumn140.Caption = "1.Yakını Telefon"
        Me.GridColumn140.FieldName = "Phone3"
        Me.GridColumn140.Name = "GridColumn140"
        Me.GridColumn140.OptionsColumn.AllowEdit = False
        Me.GridColumn140.OptionsColumn.ReadOnly = True
        '
        'GridColumn141
        '
        Me.GridColumn141.Caption = "2.Yakını"
        Me.GridColumn141.FieldName = "Name4"
        Me.GridColumn141.Name = "GridColumn141"
        Me.GridColumn141.OptionsColumn.AllowEdit = False
        Me.GridColumn141.OptionsColumn.ReadOnly = True
        '
        'GridColumn142
        '
        Me.GridColumn142.Caption = "2.Yakını Telefon"
        Me.GridColumn142.FieldName = "Phone4"
        Me.GridColumn142.Name = "GridColumn142"
        Me.GridColumn142.OptionsColumn.AllowEdit = False
        Me.GridColumn142.OptionsColumn.ReadOnly = True
        '
        'GridColumn169
        '
        Me.GridColumn169.Caption = "3.Yakını"
        Me.GridColumn169.FieldName = "Name5"
        Me.GridColumn169.Name = "GridColumn169"
        Me.GridColumn169.OptionsColumn.AllowEdit = False
        Me.GridColumn169.OptionsColumn.ReadOnly = True
        '
        'GridColumn170
        '
        Me.GridColumn170.Caption = "3.Yakını Telefon"
        Me.GridColumn170.FieldName = "Phone5"
        Me.GridColumn170.Name = "GridColumn170"
        Me.GridColumn170.OptionsColumn.AllowEdit = False
        Me.GridColumn170.OptionsColumn.ReadOnly = True
        '
        'GridColumn171
        '
        Me.GridColumn171.Caption = "Sonraki Arama Tarihi"
        Me.GridColumn171.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.GridColumn171.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn171.FieldName = "NextCallDate"
        Me.GridColumn171.Name = "GridColumn171"
        Me.GridColumn171.OptionsColumn.AllowEdit = False
        Me.GridColumn171.OptionsColumn.ReadOnly = True
        Me.GridColumn171.Width = 46
        '
        'GridColumn172
        '
        Me.GridColumn172.Caption = "Not"
        Me.GridColumn172.FieldName = "Note"
        Me.GridColumn172.Name = "GridColumn172"
        Me.GridColumn172.OptionsColumn.AllowEdit = False
        Me.GridColumn172.OptionsColumn.ReadOnly = True
        '
        'GridColumn173
        '
        Me.GridColumn173.Caption = "Agent"
        Me.GridColumn173.FieldName = "Agent"
        Me.GridColumn173.Name = "GridColumn173"
        Me.GridColumn173.OptionsColumn.AllowEdit = False
        Me.GridColumn173.OptionsColumn.ReadOnly = True
        Me.GridColumn173.Visible = True
        Me.GridColumn173.VisibleIndex = 9
        Me.GridColumn173.Width = 43
        '
        'GridColumn174
        '
        Me.GridColumn174.Caption = "Sms Gönderildi"
        Me.GridColumn174.FieldName = "SentSms"
        Me.GridColumn174.Name = "GridColumn174"
        Me.GridColumn174.OptionsColumn.AllowEdit = False
        Me.GridColumn174.OptionsColumn.ReadOnly = True
        Me.GridColumn174.Visible = True
        Me.GridColumn174.VisibleIndex = 10
        '
        'GridColumn175
        '
        Me.GridColumn175.Caption = "Mesaj Dinleme"
        Me.GridColumn175.FieldName = "MessageCount"
        Me.GridColumn175.Name = "GridColumn175"
        Me.GridColumn175.OptionsColumn.AllowEdit = False
        Me.GridColumn175.OptionsColumn.ReadOnly = True
        Me.GridColumn175.Width = 49
        '
        'GridColumn176
        '
        Me.GridColumn176.Caption = "Kayıt Tarihi"
        Me.GridColumn176.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.GridColumn176.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn176.FieldName = "CreatedDate"
        Me.GridColumn176.Name = "GridColumn176"
        Me.GridColumn176.OptionsColumn.AllowEdit = False
        Me.GridColumn176.OptionsColumn.ReadOnly = True
        Me.GridColumn176.Width = 46
        '
        'GridColumn177
        '
        Me.GridColumn177.Caption = "Son Görüşme Tarihi"
        Me.GridColumn177.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.GridColumn177.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn177.FieldName = "LastCallDate"
        Me.GridColumn177.Name = "GridColumn177"
        Me.GridColumn177.OptionsColumn.AllowEdit = False
        Me.GridColumn177.OptionsColumn.ReadOnly = True
        Me.GridColumn177.Visible = True
        Me.GridColumn177.VisibleIndex = 7
        Me.GridColumn177.Width = 73
        '
        'GridColumn178
        '
        Me.GridColumn178.Caption = "Gelişme Sonucu"
        Me.GridColumn178.FieldName = "FileStatus2"
        Me.GridColumn178.Name = "GridColumn178"
        Me.GridColumn178.OptionsColumn.AllowEdit = False
        Me.GridColumn178.OptionsColumn.ReadOnly = True
        Me.GridColumn178.Visible = True
        Me.GridColumn178.VisibleIndex = 8
        Me.GridColumn178.Width = 71
        '
        'GridColumn179
        '
        Me.GridColumn179.Caption = "Ödeme Sözü Tarihi"
        Me.GridColumn179.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.GridColumn179.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn179.FieldName = "PromiseDate"
        Me.GridColumn179.Name = "GridColumn179"
        Me.GridColumn179.OptionsColumn.AllowEdit = False
        Me.GridColumn179.OptionsColumn.ReadOnly = True
        Me.GridColumn179.Width = 46
        '
        'GridColumn180
        '
        Me.GridColumn180.Caption = "Ödeme Sözü Tutarı"
        Me.GridColumn180.FieldName = "PromiseValue"
        Me.GridColumn180.Name = "GridColumn180"
        Me.GridColumn180.OptionsColumn.AllowEdit = False
        Me.GridColumn180.OptionsColumn.ReadOnly = True
        '
        'GridColumn181
        '
        Me.GridColumn181.Caption = "Borç Tutarı"
        Me.GridColumn181.FieldName = "Total"
        Me.GridColumn181.Name = "GridColumn181"
        Me.GridColumn181.OptionsColumn.AllowEdit = False
        Me.GridColumn181.OptionsColumn.ReadOnly = True
        '
        'GridColumn182
        '
        Me.GridColumn182.Caption = "Şehir"
        Me.GridColumn182.FieldName = "City"
        Me.GridColumn182.Name = "GridColumn182"
        Me.GridColumn182.OptionsColumn.AllowEdit = False
        Me.GridColumn182.OptionsColumn.ReadOnly = True
        '
        'GridColumn183
        '
        Me.GridColumn183.Caption = "Uyap Sorgulama Sonucu"
        Me.GridColumn183.FieldName = "UyapCheckResult"
        Me.GridColumn183.Name = "GridColumn183"
        Me.GridColumn183.OptionsColumn.AllowEdit = False
        Me.GridColumn183.OptionsColumn.ReadOnly = True
        '
        'GridColumn184
        '
        Me.GridColumn184.Caption = "Uyap Sorgulama Tarihi"
        Me.GridColumn184.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.GridColumn184.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn184.FieldName = "UyapCheckedDate"
        Me.GridColumn184.Name = "GridColumn184"
        Me.GridColumn184.OptionsColumn.AllowEdit = False
        Me.GridColumn184.OptionsColumn.ReadOnly = True
        '
        'GridColumn185
        '
        Me.GridColumn185.Caption = "T.C. Kimlik No"
        Me.GridColumn185.FieldName = "TcNo"
        Me.GridColumn185.Name = "GridColumn185"
        Me.GridColumn185.OptionsColumn.AllowEdit = False
        Me.GridColumn185.OptionsColumn.ReadOnly = True
        '
        'GridColumn186
        '
        Me.GridColumn186.Caption = "Doğum Tarihi"
        Me.GridColumn186.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.GridColumn186.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn186.FieldName = "BirthDate"
        Me.GridColumn186.Name = "GridColumn186"
        Me.GridColumn186.OptionsColumn.AllowEdit = False
        Me.GridColumn186.OptionsColumn.ReadOnly = True
        '
        'GridColumn187
        '
        Me.GridColumn187.Caption = "Baba Adı"
        Me.GridColumn187.FieldName = "FatherName"
        Me.GridColumn187.Name = "GridColumn187"
        Me.GridColumn187.OptionsColumn.AllowEdit = False
        Me.GridColumn187.OptionsColumn.ReadOnly = True
        '
        'GridColumn188
        '
        Me.GridColumn188.Caption = "Ana Adı"
        Me.GridColumn188.FieldName = "MotherName"
        Me.GridColumn188.Name = "GridColumn188"
        Me.GridColumn188.OptionsColumn.AllowEdit = False
        Me.GridColumn188.OptionsColumn.ReadOnly = True
        '
        'GridColumn189
        '
        Me.GridColumn189.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn189.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn189.Caption = "Araç Durumu"
        Me.GridColumn189.FieldName = "AracAktif"
        Me.GridColumn189.Name = "GridColumn189"
        Me.GridColumn189.OptionsColumn.AllowEdit = False
        Me.GridColumn189.OptionsColumn.ReadOnly = True
        Me.GridColumn189.Width = 69
        '
        'GridColumn190
        '
        Me.GridColumn190.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn190.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn190.Caption = "Sgk Durumu"
        Me.GridColumn190.FieldName = "SgkAktif"
        Me.GridColumn190.Name = "GridColumn190"
        Me.GridColumn190.OptionsColumn.AllowEdit = False
        Me.GridColumn190.OptionsColumn.ReadOnly = True
        Me.GridColumn190.Width = 69
        '
        'GridColumn191
        '
        Me.GridColumn191.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn191.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn191.Caption = "Bagkur Durumu"
        Me.GridColumn191.FieldName = "BagKurAktif"
        Me.GridColumn191.Name = "GridColumn191"
        Me.GridColumn191.OptionsColumn.AllowEdit = False
        Me.GridColumn191.OptionsColumn.ReadOnly = True
        Me.GridColumn191.Width = 69
        '
        'GridColumn192
        '
        Me.GridColumn192.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn192.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn192.Caption = "Kamu Çalışanı Durumu"
        Me.GridColumn192.FieldName = "KamuSgkAktif"
        Me.GridColumn192.Name = "GridColumn192"
        Me.GridColumn192.OptionsColumn.AllowEdit = False
        Me.GridColumn192.OptionsColumn.ReadOnly = True
        Me.GridColumn192.Width = 97
        '
        'GridColumn193
        '
        Me.GridColumn193.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn193.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn193.Caption = "Emekli Durumu"
        Me.GridColumn193.FieldName = "EmekliAktif"
        Me.GridColumn193.Name = "GridColumn193"
        Me.GridColumn193.OptionsColumn.AllowEdit = False
        Me.GridColumn193.OptionsColumn.ReadOnly = True
        Me.GridColumn193.Width = 69
        '
        'GridColumn194
        '
        Me.GridColumn194.Caption = "Agent Atama Tarihi"
        Me.GridColumn194.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.GridColumn194.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn194.FieldName = "RotatedDate"
        Me.GridColumn194.Name = "GridColumn194"
        Me.GridColumn194.OptionsColumn.AllowEdit = False
        Me.GridColumn194.OptionsColumn.ReadOnly = True
        '
        'GridColumn227
        '
        Me.GridColumn227.Caption = "Tebligat Durumu"
        Me.GridColumn227.FieldName = "TebligatDurumu"
        Me.GridColumn227.Name = "GridColumn227"
        Me.GridColumn227.OptionsColumn.AllowEdit = False
        Me.GridColumn227.OptionsColumn.ReadOnly = True
        Me.GridColumn227.Visible = True
        Me.GridColumn227.VisibleIndex = 11
        '
        'GridColumn252
        '
        Me.GridColumn252.Caption = "Tebligat Tarihi"
        Me.GridColumn252.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.GridColumn252.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn252.FieldName = "TebligatTarihi"
        Me.GridColumn252.Name = "GridColumn252"
        Me.GridColumn252.OptionsColumn.AllowEdit = False
        Me.GridColumn252.OptionsColumn.ReadOnly = True
        Me.GridColumn252.Visible = True
        Me.GridColumn252.VisibleIndex = 12
        '
        'GridColumn232
        '
        Me.GridColumn232.Caption = "Ek Alan 1"
        Me.GridColumn232.FieldName = "EkAlan1"
        Me.GridColumn232.Name = "GridColumn232"
        Me.GridColumn232.OptionsColumn.AllowEdit = False
        Me.GridColumn232.OptionsColumn.ReadOnly = True
        '
        'GridColumn233
        '
        Me.GridColumn233.Caption = "Ek Alan 2"
        Me.GridColumn233.FieldName = "EkAlan2"
        Me.GridColumn233.Name = "GridColumn233"
        Me.GridColumn233.OptionsColumn.AllowEdit = False
        Me.GridColumn233.OptionsColumn.ReadOnly = True
        '
        'GridColumn234
        '
        Me.GridColumn234.Caption = "Ek Alan 3"
        Me.GridColumn234.FieldName = "EkAlan3"
        Me.GridColumn234.Name = "GridColumn234"
        Me.GridColumn234.OptionsColumn.AllowEdit = False
        Me.GridColumn234.OptionsColumn.ReadOnly = True
        '
        'GridColumn306
        '
        Me.GridColumn306.Caption = "Tckn Sms Gönderme Tarihi"
        Me.GridColumn306.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.GridColumn306.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn306.FieldName = "LastTcknSmsDate"
        Me.GridColumn306.Name = "GridColumn306"
        Me.GridColumn306.OptionsColumn.AllowEdit = False
        Me.GridColumn306.OptionsColumn.ReadOnly = True
        Me.GridColumn306.Visible = True
        Me.GridColumn306.VisibleIndex = 13
        '
        'RepositoryItemButtonEdit5
        '
        Me.RepositoryItemButtonEdit5.AutoHeight = False
        Dim editorButtonImageOptions36 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        editorButtonImageOptions36.EnableTransparency = False
        Me.RepositoryItemButtonEdit5.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Düzenle", -1, True, True, False, editorButtonImageOptions36, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject153, SerializableAppearanceObject154, SerializableAppearanceObject155, SerializableAppearanceObject156, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.RepositoryItemButtonEdit5.Name = "RepositoryItemButtonEdit5"
        Me.RepositoryItemButtonEdit5.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'RepositoryItemButtonEdit6
        '
        Me.RepositoryItemButtonEdit6.AutoHeight = False
        Dim editorButtonImageOptions37 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        editorButtonImageOptions37.EnableTransparency = False
        Me.RepositoryItemButtonEdit6.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Sil", -1, True, True, False, editorButtonImageOptions37, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject157, SerializableAppearanceObject159, SerializableAppearanceObject160, SerializableAppearanceObject161, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.RepositoryItemButtonEdit6.Name = "RepositoryItemButtonEdit6"
        Me.RepositoryItemButtonEdit6.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'PanelControl10
        '
        Me.PanelControl10.Controls.Add(Me.lblTcknStatus)
        Me.PanelControl10.Controls.Add(Me.btnTcknSmsSettings)
        Me.PanelControl10.Controls.Add(Me.btnRefreshTcknSms)
        Me.PanelControl10.Controls.Add(Me.btnEditTcknSms)
        Me.PanelControl10.Controls.Add(Me.btnSendTcknSms)
        Me.PanelControl10.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl10.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl10.Name = "PanelControl10"
        Me.PanelControl10.Size = New System.Drawing.Size(1025, 30)
        Me.PanelControl10.TabIndex = 10
        '
        'lblTcknStatus
        '
        Me.lblTcknStatus.AutoSize = True
        Me.lblTcknStatus.Location = New System.Drawing.Point(485, 8)
        Me.lblTcknStatus.Name = "lblTcknStatus"
        Me.lblTcknStatus.Size = New System.Drawing.Size(0, 13)
        Me.lblTcknStatus.TabIndex = 56
        '
        'btnTcknSmsSettings
        '
        Me.btnTcknSmsSettings.Location = New System.Drawing.Point(96, 5)
        Me.btnTcknSmsSettings.Name = "btnTcknSmsSettings"
        Me.btnTcknSmsSettings.Size = New System.Drawing.Size(108, 20)
        Me.btnTcknSmsSettings.TabIndex = 10
        Me.btnTcknSmsSettings.Text = "Tckn Sms Ayarları"
        '
        'btnRefreshTcknSms
        '
        Me.btnRefreshTcknSms.Location = New System.Drawing.Point(7, 5)
        Me.btnRefreshTcknSms.Name = "btnRefreshTcknSms"
        Me.btnRefreshTcknSms.Size = New System.Drawing.Size(83, 20)
        Me.btnRefreshTcknSms.TabIndex = 9
        Me.btnRefreshTcknSms.Text = "Listeyi Yenile"
        '
        'btnEditTcknSms
        '
        Me.btnEditTcknSms.Location = New System.Drawing.Point(210, 5)
        Me.btnEditTcknSms.Name = "btnEditTcknSms"
        Me.btnEditTcknSms.Size = New System.Drawing.Size(138, 20)
        Me.btnEditTcknSms.TabIndex = 8
        Me.btnEditTcknSms.Text = "Sms Şablonları Düzenle"
        '
        'btnSendTcknSms
        '
        Me.btnSendTcknSms.Location = New System.Drawing.Point(354, 5)
        Me.btnSendTcknSms.Name = "btnSendTcknSms"
        Me.btnSendTcknSms.Size = New System.Drawing.Size(110, 20)
        Me.btnSendTcknSms.TabIndex = 5
        Me.btnSendTcknSms.Text = "Toplu Sms Gönder"
        '
        'Tab3
        '
        Me.Tab3.Controls.Add(Me.dg118)
        Me.Tab3.Controls.Add(Me.PanelControl9)
        Me.Tab3.Name = "Tab3"
        Me.Tab3.PageVisible = False
        Me.Tab3.Size = New System.Drawing.Size(1025, 619)
        Me.Tab3.Text = "118 Sorgulama"
        '
        'dg118
        '
        Me.dg118.ContextMenuStrip = Me.cntMenu
        Me.dg118.Cursor = System.Windows.Forms.Cursors.Default
        Me.dg118.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dg118.Location = New System.Drawing.Point(0, 30)
        Me.dg118.MainView = Me.dgv118
        Me.dg118.Name = "dg118"
        Me.dg118.Size = New System.Drawing.Size(1025, 589)
        Me.dg118.TabIndex = 12
        Me.dg118.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.dgv118})
        '
        'dgv118
        '
        Me.dgv118.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn100, Me.GridColumn102, Me.GridColumn103, Me.GridColumn104, Me.GridColumn105, Me.GridColumn246, Me.GridColumn106, Me.GridColumn108, Me.GridColumn109, Me.GridColumn110, Me.GridColumn111, Me.GridColumn113, Me.GridColumn114, Me.GridColumn115, Me.GridColumn116, Me.GridColumn117, Me.GridColumn118, Me.GridColumn119, Me.GridColumn120, Me.GridColumn121, Me.GridColumn123, Me.GridColumn195, Me.GridColumn196, Me.GridColumn197, Me.GridColumn198, Me.GridColumn199, Me.GridColumn200, Me.GridColumn201, Me.GridColumn202, Me.GridColumn203, Me.GridColumn204, Me.GridColumn205, Me.GridColumn206, Me.GridColumn207, Me.GridColumn208, Me.GridColumn209, Me.GridColumn210, Me.GridColumn211, Me.GridColumn212, Me.GridColumn213, Me.GridColumn214, Me.GridColumn215, Me.GridColumn216, Me.GridColumn217, Me.GridColumn218, Me.GridColumn219, Me.GridColumn228, Me.GridColumn253, Me.GridColumn235, Me.GridColumn236, Me.GridColumn237, Me.GridColumn220})
        Me.dgv118.GridControl = Me.dg118
        Me.dgv118.Name = "dgv118"
        Me.dgv118.OptionsFilter.ShowAllTableValuesInCheckedFilterPopup = False
        Me.dgv118.OptionsView.EnableAppearanceEvenRow = True
        Me.dgv118.OptionsView.EnableAppearanceOddRow = True
        Me.dgv118.OptionsView.ShowFooter = True
        '
        'GridColumn100
        '
        Me.GridColumn100.Caption = "RecId"
        Me.GridColumn100.FieldName = "RecId"
        Me.GridColumn100.Name = "GridColumn100"
        Me.GridColumn100.OptionsColumn.AllowEdit = False
        Me.GridColumn100.OptionsColumn.ReadOnly = True
        Me.GridColumn100.Width = 38
        '
        'GridColumn102
        '
        Me.GridColumn102.Caption = "Kurum Adı"
        Me.GridColumn102.FieldName = "GroupName"
        Me.GridColumn102.Name = "GridColumn102"
        Me.GridColumn102.OptionsColumn.AllowEdit = False
        Me.GridColumn102.OptionsColumn.ReadOnly = True
        Me.GridColumn102.Visible = True
        Me.GridColumn102.VisibleIndex = 0
        Me.GridColumn102.Width = 52
        '
        'GridColumn103
        '
        Me.GridColumn103.Caption = "Föy No"
        Me.GridColumn103.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn103.FieldName = "FileNo"
        Me.GridColumn103.Name = "GridColumn103"
        Me.GridColumn103.OptionsColumn.AllowEdit = False
        Me.GridColumn103.OptionsColumn.ReadOnly = True
        Me.GridColumn103.Visible = True
        Me.GridColumn103.VisibleIndex = 1
        Me.GridColumn103.Width = 56
        '
        'GridColumn104
        '
        Me.GridColumn104.Caption = "Dosya Tarihi"
        Me.GridColumn104.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.GridColumn104.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn104.FieldName = "FileDate"
        Me.GridColumn104.Name = "GridColumn104"
        Me.GridColumn104.OptionsColumn.AllowEdit = False
        Me.GridColumn104.OptionsColumn.ReadOnly = True
        Me.GridColumn104.Visible = True
        Me.GridColumn104.VisibleIndex = 3
        Me.GridColumn104.Width = 68
        '
        'GridColumn105
        '
        Me.GridColumn105.Caption = "Hukuki Durumu"
        Me.GridColumn105.FieldName = "FileStatus"
        Me.GridColumn105.Name = "GridColumn105"
        Me.GridColumn105.OptionsColumn.AllowEdit = False
        Me.GridColumn105.OptionsColumn.ReadOnly = True
        Me.GridColumn105.Visible = True
        Me.GridColumn105.VisibleIndex = 2
        Me.GridColumn105.Width = 80
        '
        'GridColumn246
        '
        Me.GridColumn246.Caption = "Borçlu Türü"
        Me.GridColumn246.FieldName = "FileCompany"
        Me.GridColumn246.Name = "GridColumn246"
        Me.GridColumn246.OptionsColumn.AllowEdit = False
        Me.GridColumn246.OptionsColumn.ReadOnly = True
        Me.GridColumn246.Visible = True
        Me.GridColumn246.VisibleIndex = 4
        '
        'GridColumn106
        '
        Me.GridColumn106.Caption = "Esas No"
        Me.GridColumn106.FieldName = "EsasNo"
        Me.GridColumn106.Name = "GridColumn106"
        Me.GridColumn106.OptionsColumn.AllowEdit = False
        Me.GridColumn106.OptionsColumn.ReadOnly = True
        Me.GridColumn106.Width = 49
        '
        'GridColumn108
        '
        Me.GridColumn108.Caption = "İcra Dairesi"
        Me.GridColumn108.FieldName = "IcraDairesi"
        Me.GridColumn108.Name = "GridColumn108"
        Me.GridColumn108.OptionsColumn.AllowEdit = False
        Me.GridColumn108.OptionsColumn.ReadOnly = True
        Me.GridColumn108.Width = 66
        '
        'GridColumn109
        '
        Me.GridColumn109.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn109.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn109.Caption = "Uyap Sorgulandı"
        Me.GridColumn109.FieldName = "UyapChecked"
        Me.GridColumn109.Name = "GridColumn109"
        Me.GridColumn109.OptionsColumn.AllowEdit = False
        Me.GridColumn109.OptionsColumn.ReadOnly = True
        Me.GridColumn109.UnboundType = DevExpress.Data.UnboundColumnType.[String]
        Me.GridColumn109.Width = 90
        '
        'GridColumn110
        '
        Me.GridColumn110.Caption = "Adı Soyadı"
        Me.GridColumn110.FieldName = "Name0"
        Me.GridColumn110.Name = "GridColumn110"
        Me.GridColumn110.OptionsColumn.AllowEdit = False
        Me.GridColumn110.OptionsColumn.ReadOnly = True
        Me.GridColumn110.Visible = True
        Me.GridColumn110.VisibleIndex = 5
        Me.GridColumn110.Width = 61
        '
        'GridColumn111
        '
        Me.GridColumn111.Caption = "Cep Telefonu"
        Me.GridColumn111.FieldName = "Phone0"
        Me.GridColumn111.Name = "GridColumn111"
        Me.GridColumn111.OptionsColumn.AllowEdit = False
        Me.GridColumn111.OptionsColumn.ReadOnly = True
        Me.GridColumn111.Visible = True
        Me.GridColumn111.VisibleIndex = 6
        Me.GridColumn111.Width = 74
        '
        'GridColumn113
        '
        Me.GridColumn113.Caption = "İş Telefonu"
        Me.GridColumn113.FieldName = "Phone1"
        Me.GridColumn113.Name = "GridColumn113"
        Me.GridColumn113.OptionsColumn.AllowEdit = False
        Me.GridColumn113.OptionsColumn.ReadOnly = True
        Me.GridColumn113.Width = 46
        '
        'GridColumn114
        '
        Me.GridColumn114.Caption = "Ev Telefonu"
        Me.GridColumn114.FieldName = "Phone2"
        Me.GridColumn114.Name = "GridColumn114"
        Me.GridColumn114.OptionsColumn.AllowEdit = False
        Me.GridColumn114.OptionsColumn.ReadOnly = True
        Me.GridColumn114.Width = 46
        '
        'GridColumn115
        '
        Me.GridColumn115.Caption = "Müşteri No"
        Me.GridColumn115.FieldName = "FileAccount"
        Me.GridColumn115.Name = "GridColumn115"
        Me.GridColumn115.OptionsColumn.AllowEdit = False
        Me.GridColumn115.OptionsColumn.ReadOnly = True
        Me.GridColumn115.Width = 31
        '
        'GridColumn116
        '
        Me.GridColumn116.Caption = "Dosya Türü"
        Me.GridColumn116.FieldName = "FileType"
        Me.GridColumn116.Name = "GridColumn116"
        Me.GridColumn116.OptionsColumn.AllowEdit = False
        Me.GridColumn116.OptionsColumn.ReadOnly = True
        Me.GridColumn116.Width = 71
        '
        'GridColumn117
        '
        Me.GridColumn117.Caption = "Kapanma Tarihi"
        Me.GridColumn117.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.GridColumn117.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn117.FieldName = "FileCloseDate"
        Me.GridColumn117.Name = "GridColumn117"
        Me.GridColumn117.OptionsColumn.AllowEdit = False
        Me.GridColumn117.OptionsColumn.ReadOnly = True
        Me.GridColumn117.Width = 31
        '
        'GridColumn118
        '
        Me.GridColumn118.Caption = "1.Yakını"
        Me.GridColumn118.FieldName = "Name3"
        Me.GridColumn118.Name = "GridColumn118"
        Me.GridColumn118.OptionsColumn.AllowEdit = False
        Me.GridColumn118.OptionsColumn.ReadOnly = True
        '
        'GridColumn119
        '
        Me.GridColumn119.Caption = "1.Yakını Telefon"
        Me.GridColumn119.FieldName = "Phone3"
        Me.GridColumn119.Name = "GridColumn119"
        Me.GridColumn119.OptionsColumn.AllowEdit = False
        Me.GridColumn119.OptionsColumn.ReadOnly = True
        '
        'GridColumn120
        '
        Me.GridColumn120.Caption = "2.Yakını"
        Me.GridColumn120.FieldName = "Name4"
        Me.GridColumn120.Name = "GridColumn120"
        Me.GridColumn120.OptionsColumn.AllowEdit = False
        Me.GridColumn120.OptionsColumn.ReadOnly = True
        '
        'GridColumn121
        '
        Me.GridColumn121.Caption = "2.Yakını Telefon"
        Me.GridColumn121.FieldName = "Phone4"
        Me.GridColumn121.Name = "GridColumn121"
        Me.GridColumn121.OptionsColumn.AllowEdit = False
        Me.GridColumn121.OptionsColumn.ReadOnly = True
        '
        'GridColumn123
        '
        Me.GridColumn123.Caption = "3.Yakını"
        Me.GridColumn123.FieldName = "Name5"
        Me.GridColumn123.Name = "GridColumn123"
        Me.GridColumn123.OptionsColumn.AllowEdit = False
        Me.GridColumn123.OptionsColumn.ReadOnly = True
        '
        'GridColumn195
        '
        Me.GridColumn195.Caption = "3.Yakını Telefon"
        Me.GridColumn195.FieldName = "Phone5"
        Me.GridColumn195.Name = "GridColumn195"
        Me.GridColumn195.OptionsColumn.AllowEdit = False
        Me.GridColumn195.OptionsColumn.ReadOnly = True
        '
        'GridColumn196
        '
        Me.GridColumn196.Caption = "Sonraki Arama Tarihi"
        Me.GridColumn196.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.GridColumn196.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn196.FieldName = "NextCallDate"
        Me.GridColumn196.Name = "GridColumn196"
        Me.GridColumn196.OptionsColumn.AllowEdit = False
        Me.GridColumn196.OptionsColumn.ReadOnly = True
        Me.GridColumn196.Width = 46
        '
        'GridColumn197
        '
        Me.GridColumn197.Caption = "Not"
        Me.GridColumn197.FieldName = "Note"
        Me.GridColumn197.Name = "GridColumn197"
        Me.GridColumn197.OptionsColumn.AllowEdit = False
        Me.GridColumn197.OptionsColumn.ReadOnly = True
        '
        'GridColumn198
        '
        Me.GridColumn198.Caption = "Agent"
        Me.GridColumn198.FieldName = "Agent"
        Me.GridColumn198.Name = "GridColumn198"
        Me.GridColumn198.OptionsColumn.AllowEdit = False
        Me.GridColumn198.OptionsColumn.ReadOnly = True
        Me.GridColumn198.Visible = True
        Me.GridColumn198.VisibleIndex = 9
        Me.GridColumn198.Width = 43
        '
        'GridColumn199
        '
        Me.GridColumn199.Caption = "Sms Gönderildi"
        Me.GridColumn199.FieldName = "SentSms"
        Me.GridColumn199.Name = "GridColumn199"
        Me.GridColumn199.OptionsColumn.AllowEdit = False
        Me.GridColumn199.OptionsColumn.ReadOnly = True
        Me.GridColumn199.Visible = True
        Me.GridColumn199.VisibleIndex = 10
        '
        'GridColumn200
        '
        Me.GridColumn200.Caption = "Mesaj Dinleme"
        Me.GridColumn200.FieldName = "MessageCount"
        Me.GridColumn200.Name = "GridColumn200"
        Me.GridColumn200.OptionsColumn.AllowEdit = False
        Me.GridColumn200.OptionsColumn.ReadOnly = True
        Me.GridColumn200.Width = 49
        '
        'GridColumn201
        '
        Me.GridColumn201.Caption = "Kayıt Tarihi"
        Me.GridColumn201.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.GridColumn201.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn201.FieldName = "CreatedDate"
        Me.GridColumn201.Name = "GridColumn201"
        Me.GridColumn201.OptionsColumn.AllowEdit = False
        Me.GridColumn201.OptionsColumn.ReadOnly = True
        Me.GridColumn201.Width = 46
        '
        'GridColumn202
        '
        Me.GridColumn202.Caption = "Son Görüşme Tarihi"
        Me.GridColumn202.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.GridColumn202.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn202.FieldName = "LastCallDate"
        Me.GridColumn202.Name = "GridColumn202"
        Me.GridColumn202.OptionsColumn.AllowEdit = False
        Me.GridColumn202.OptionsColumn.ReadOnly = True
        Me.GridColumn202.Visible = True
        Me.GridColumn202.VisibleIndex = 7
        Me.GridColumn202.Width = 73
        '
        'GridColumn203
        '
        Me.GridColumn203.Caption = "Gelişme Sonucu"
        Me.GridColumn203.FieldName = "FileStatus2"
        Me.GridColumn203.Name = "GridColumn203"
        Me.GridColumn203.OptionsColumn.AllowEdit = False
        Me.GridColumn203.OptionsColumn.ReadOnly = True
        Me.GridColumn203.Visible = True
        Me.GridColumn203.VisibleIndex = 8
        Me.GridColumn203.Width = 71
        '
        'GridColumn204
        '
        Me.GridColumn204.Caption = "Ödeme Sözü Tarihi"
        Me.GridColumn204.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.GridColumn204.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn204.FieldName = "PromiseDate"
        Me.GridColumn204.Name = "GridColumn204"
        Me.GridColumn204.OptionsColumn.AllowEdit = False
        Me.GridColumn204.OptionsColumn.ReadOnly = True
        Me.GridColumn204.Width = 46
        '
        'GridColumn205
        '
        Me.GridColumn205.Caption = "Ödeme Sözü Tutarı"
        Me.GridColumn205.FieldName = "PromiseValue"
        Me.GridColumn205.Name = "GridColumn205"
        Me.GridColumn205.OptionsColumn.AllowEdit = False
        Me.GridColumn205.OptionsColumn.ReadOnly = True
        '
        'GridColumn206
        '
        Me.GridColumn206.Caption = "Borç Tutarı"
        Me.GridColumn206.FieldName = "Total"
        Me.GridColumn206.Name = "GridColumn206"
        Me.GridColumn206.OptionsColumn.AllowEdit = False
        Me.GridColumn206.OptionsColumn.ReadOnly = True
        '
        'GridColumn207
        '
        Me.GridColumn207.Caption = "Şehir"
        Me.GridColumn207.FieldName = "City"
        Me.GridColumn207.Name = "GridColumn207"
        Me.GridColumn207.OptionsColumn.AllowEdit = False
        Me.GridColumn207.OptionsColumn.ReadOnly = True
        Me.GridColumn207.Visible = True
        Me.GridColumn207.VisibleIndex = 13
        '
        'GridColumn208
        '
        Me.GridColumn208.Caption = "Uyap Sorgulama Sonucu"
        Me.GridColumn208.FieldName = "UyapCheckResult"
        Me.GridColumn208.Name = "GridColumn208"
        Me.GridColumn208.OptionsColumn.AllowEdit = False
        Me.GridColumn208.OptionsColumn.ReadOnly = True
        '
        'GridColumn209
        '
        Me.GridColumn209.Caption = "Uyap Sorgulama Tarihi"
        Me.GridColumn209.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.GridColumn209.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn209.FieldName = "UyapCheckedDate"
        Me.GridColumn209.Name = "GridColumn209"
        Me.GridColumn209.OptionsColumn.AllowEdit = False
        Me.GridColumn209.OptionsColumn.ReadOnly = True
        '
        'GridColumn210
        '
        Me.GridColumn210.Caption = "T.C. Kimlik No"
        Me.GridColumn210.FieldName = "TcNo"
        Me.GridColumn210.Name = "GridColumn210"
        Me.GridColumn210.OptionsColumn.AllowEdit = False
        Me.GridColumn210.OptionsColumn.ReadOnly = True
        '
        'GridColumn211
        '
        Me.GridColumn211.Caption = "Doğum Tarihi"
        Me.GridColumn211.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.GridColumn211.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn211.FieldName = "BirthDate"
        Me.GridColumn211.Name = "GridColumn211"
        Me.GridColumn211.OptionsColumn.AllowEdit = False
        Me.GridColumn211.OptionsColumn.ReadOnly = True
        '
        'GridColumn212
        '
        Me.GridColumn212.Caption = "Baba Adı"
        Me.GridColumn212.FieldName = "FatherName"
        Me.GridColumn212.Name = "GridColumn212"
        Me.GridColumn212.OptionsColumn.AllowEdit = False
        Me.GridColumn212.OptionsColumn.ReadOnly = True
        '
        'GridColumn213
        '
        Me.GridColumn213.Caption = "Ana Adı"
        Me.GridColumn213.FieldName = "MotherName"
        Me.GridColumn213.Name = "GridColumn213"
        Me.GridColumn213.OptionsColumn.AllowEdit = False
        Me.GridColumn213.OptionsColumn.ReadOnly = True
        '
        'GridColumn214
        '
        Me.GridColumn214.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn214.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn214.Caption = "Araç Durumu"
        Me.GridColumn214.FieldName = "AracAktif"
        Me.GridColumn214.Name = "GridColumn214"
        Me.GridColumn214.OptionsColumn.AllowEdit = False
        Me.GridColumn214.OptionsColumn.ReadOnly = True
        Me.GridColumn214.Width = 69
        '
        'GridColumn215
        '
        Me.GridColumn215.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn215.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn215.Caption = "Sgk Durumu"
        Me.GridColumn215.FieldName = "SgkAktif"
        Me.GridColumn215.Name = "GridColumn215"
        Me.GridColumn215.OptionsColumn.AllowEdit = False
        Me.GridColumn215.OptionsColumn.ReadOnly = True
        Me.GridColumn215.Width = 69
        '
        'GridColumn216
        '
        Me.GridColumn216.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn216.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn216.Caption = "Bagkur Durumu"
        Me.GridColumn216.FieldName = "BagKurAktif"
        Me.GridColumn216.Name = "GridColumn216"
        Me.GridColumn216.OptionsColumn.AllowEdit = False
        Me.GridColumn216.OptionsColumn.ReadOnly = True
        Me.GridColumn216.Width = 69
        '
        'GridColumn217
        '
        Me.GridColumn217.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn217.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn217.Caption = "Kamu Çalışanı Durumu"
        Me.GridColumn217.FieldName = "KamuSgkAktif"
        Me.GridColumn217.Name = "GridColumn217"
        Me.GridColumn217.OptionsColumn.AllowEdit = False
        Me.GridColumn217.OptionsColumn.ReadOnly = True
        Me.GridColumn217.Width = 97
        '
        'GridColumn218
        '
        Me.GridColumn218.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn218.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn218.Caption = "Emekli Durumu"
        Me.GridColumn218.FieldName = "EmekliAktif"
        Me.GridColumn218.Name = "GridColumn218"
        Me.GridColumn218.OptionsColumn.AllowEdit = False
        Me.GridColumn218.OptionsColumn.ReadOnly = True
        Me.GridColumn218.Width = 69
        '
        'GridColumn219
        '
        Me.GridColumn219.Caption = "Agent Atama Tarihi"
        Me.GridColumn219.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.GridColumn219.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn219.FieldName = "RotatedDate"
        Me.GridColumn219.Name = "GridColumn219"
        Me.GridColumn219.OptionsColumn.AllowEdit = False
        Me.GridColumn219.OptionsColumn.ReadOnly = True
        '
        'GridColumn228
        '
        Me.GridColumn228.Caption = "Tebligat Durumu"
        Me.GridColumn228.FieldName = "TebligatDurumu"
        Me.GridColumn228.Name = "GridColumn228"
        Me.GridColumn228.OptionsColumn.AllowEdit = False
        Me.GridColumn228.OptionsColumn.ReadOnly = True
        Me.GridColumn228.Visible = True
        Me.GridColumn228.VisibleIndex = 11
        '
        'GridColumn253
        '
        Me.GridColumn253.Caption = "Tebligat Tarihi"
        Me.GridColumn253.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.GridColumn253.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn253.FieldName = "TebligatTarihi"
        Me.GridColumn253.Name = "GridColumn253"
        Me.GridColumn253.OptionsColumn.AllowEdit = False
        Me.GridColumn253.OptionsColumn.ReadOnly = True
        Me.GridColumn253.Visible = True
        Me.GridColumn253.VisibleIndex = 12
        '
        'GridColumn235
        '
        Me.GridColumn235.Caption = "Ek Alan 1"
        Me.GridColumn235.FieldName = "EkAlan1"
        Me.GridColumn235.Name = "GridColumn235"
    End Sub

End Class
