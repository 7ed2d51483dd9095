<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SelectCustomers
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
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnOk = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleLabel8 = New System.Windows.Forms.Label()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CheckEdit1 = New DevExpress.XtraEditors.CheckEdit()
        Me.SpinEdit1 = New DevExpress.XtraEditors.SpinEdit()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.dgCustomers = New DevExpress.XtraGrid.GridControl()
        Me.dgvCustomers = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn26 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn17 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn90 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn89 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn91 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn49 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn72 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn73 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn78 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn77 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn76 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn75 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn68 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn70 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn37 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn86 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn80 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn69 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn79 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn81 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn88 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn93 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn92 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn48 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn83 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn94 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn122 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn101 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn13 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn14 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn15 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn16 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumnRotatedDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.btnEditCustomer = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.btnDeleteCustomer = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.dgCustomers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvCustomers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnEditCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnDeleteCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.Usuario32
        Me.PictureBox1.Location = New System.Drawing.Point(6, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 30
        Me.PictureBox1.TabStop = False
        '
        'btnOk
        '
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOk.Location = New System.Drawing.Point(848, 706)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 1
        Me.btnOk.Text = "Kaydet"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(929, 706)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "İptal"
        '
        'SimpleLabel8
        '
        Me.SimpleLabel8.Location = New System.Drawing.Point(44, 9)
        Me.SimpleLabel8.Name = "SimpleLabel8"
        Me.SimpleLabel8.Size = New System.Drawing.Size(293, 31)
        Me.SimpleLabel8.TabIndex = 40
        Me.SimpleLabel8.Text = "Föy seçebileceğiniz yardımcı ekrandır."
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.Label1)
        Me.GroupControl3.Controls.Add(Me.CheckEdit1)
        Me.GroupControl3.Controls.Add(Me.SpinEdit1)
        Me.GroupControl3.Controls.Add(Me.Label13)
        Me.GroupControl3.Controls.Add(Me.Label17)
        Me.GroupControl3.Controls.Add(Me.Label20)
        Me.GroupControl3.Controls.Add(Me.Label21)
        Me.GroupControl3.Controls.Add(Me.Label25)
        Me.GroupControl3.Location = New System.Drawing.Point(3, 3)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(591, 321)
        Me.GroupControl3.TabIndex = 42
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(50, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(111, 13)
        Me.Label1.TabIndex = 53
        Me.Label1.Text = "Durumu (Aktif/Pasif) :"
        '
        'CheckEdit1
        '
        Me.CheckEdit1.Location = New System.Drawing.Point(167, 29)
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.CheckEdit1.Properties.Caption = ""
        Me.CheckEdit1.Size = New System.Drawing.Size(28, 19)
        Me.CheckEdit1.TabIndex = 52
        '
        'SpinEdit1
        '
        Me.SpinEdit1.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit1.Location = New System.Drawing.Point(167, 54)
        Me.SpinEdit1.Name = "SpinEdit1"
        Me.SpinEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SpinEdit1.Properties.MaxValue = New Decimal(New Integer() {60, 0, 0, 0})
        Me.SpinEdit1.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SpinEdit1.Size = New System.Drawing.Size(55, 20)
        Me.SpinEdit1.TabIndex = 49
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(29, 234)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(543, 36)
        Me.Label13.TabIndex = 47
        Me.Label13.Text = "2- Ürün Kartına ait Birim tanımları kontrol edilir, Birimler açılmamış ise açılır." & _
    " Açılmış ise güncel veriler kullanılarak güncellenir."
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(29, 190)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(543, 36)
        Me.Label17.TabIndex = 46
        Me.Label17.Text = "1- Stok Kodları Referans alınarak Yeni açılan ve Güncellenen her Ürün Kartını(Stok" & _
    " Kartını) kontrol eder. Kart açılmamış ise açılır. Açılmış ise güncel veriler kullanılarak " & _
    "güncellenir."
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label20.Location = New System.Drawing.Point(29, 174)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(400, 16)
        Me.Label20.TabIndex = 45
        Me.Label20.Text = "Entegrasyon Adımları"
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label21.Location = New System.Drawing.Point(10, 122)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(562, 44)
        Me.Label21.TabIndex = 44
        Me.Label21.Text = """Ürünleri Otomatik Entegre Et"" Seçeneği seçildiğinde, Sitenize Entegre edilmemiş ü" & _
    "rünleri her bir ""Entegrasyon Peryodu"" aralığında çekilerek entegre edilir."
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(5, 61)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(156, 13)
        Me.Label25.TabIndex = 42
        Me.Label25.Text = "Entegrasyon Peryodu(dakika) :"
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XtraTabControl1.Location = New System.Drawing.Point(3, 50)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(1011, 650)
        Me.XtraTabControl1.TabIndex = 85
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.dgCustomers)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(1009, 625)
        Me.XtraTabPage1.Text = "Föy Listesi"
        '
        'dgCustomers
        '
        Me.dgCustomers.Cursor = System.Windows.Forms.Cursors.Default
        Me.dgCustomers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgCustomers.Location = New System.Drawing.Point(0, 0)
        Me.dgCustomers.MainView = Me.dgvCustomers
        Me.dgCustomers.Name = "dgCustomers"
        Me.dgCustomers.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.btnEditCustomer, Me.btnDeleteCustomer})
        Me.dgCustomers.Size = New System.Drawing.Size(1009, 625)
        Me.dgCustomers.TabIndex = 9
        Me.dgCustomers.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.dgvCustomers})
        '
        'dgvCustomers
        '
        Me.dgvCustomers.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn26, Me.GridColumn1, Me.GridColumn2, Me.GridColumn9, Me.GridColumn3, Me.GridColumn17, Me.GridColumn90, Me.GridColumn89, Me.GridColumn91, Me.GridColumn6, Me.GridColumn4, Me.GridColumn49, Me.GridColumn5, Me.GridColumn11, Me.GridColumn10, Me.GridColumn12, Me.GridColumn72, Me.GridColumn73, Me.GridColumn78, Me.GridColumn77, Me.GridColumn76, Me.GridColumn75, Me.GridColumn68, Me.GridColumn70, Me.GridColumn7, Me.GridColumn37, Me.GridColumn8, Me.GridColumn86, Me.GridColumn80, Me.GridColumn69, Me.GridColumn79, Me.GridColumn81, Me.GridColumn88, Me.GridColumn93, Me.GridColumn92, Me.GridColumn48, Me.GridColumn83, Me.GridColumn94, Me.GridColumn122, Me.GridColumn101, Me.GridColumn13, Me.GridColumn14, Me.GridColumn15, Me.GridColumn16, Me.GridColumnRotatedDate})
        Me.dgvCustomers.GridControl = Me.dgCustomers
        Me.dgvCustomers.Name = "dgvCustomers"
        Me.dgvCustomers.OptionsFilter.ShowAllTableValuesInCheckedFilterPopup = False
        Me.dgvCustomers.OptionsView.EnableAppearanceEvenRow = True
        Me.dgvCustomers.OptionsView.EnableAppearanceOddRow = True
        Me.dgvCustomers.OptionsView.ShowFooter = True
        '
        'GridColumn26
        '
        Me.GridColumn26.Caption = "RecId"
        Me.GridColumn26.FieldName = "RecId"
        Me.GridColumn26.Name = "GridColumn26"
        Me.GridColumn26.OptionsColumn.AllowEdit = False
        Me.GridColumn26.OptionsColumn.ReadOnly = True
        Me.GridColumn26.Width = 40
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
        Me.GridColumn1.Width = 54
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Föy No"
        Me.GridColumn2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn2.FieldName = "FileNo"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.AllowEdit = False
        Me.GridColumn2.OptionsColumn.ReadOnly = True
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        Me.GridColumn2.Width = 58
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
        Me.GridColumn9.VisibleIndex = 2
        Me.GridColumn9.Width = 71
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Hukuki Durumu"
        Me.GridColumn3.FieldName = "FileStatus"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.AllowEdit = False
        Me.GridColumn3.OptionsColumn.ReadOnly = True
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 3
        Me.GridColumn3.Width = 83
        '
        'GridColumn17
        '
        Me.GridColumn17.Caption = "Borçlu Türü"
        Me.GridColumn17.FieldName = "FileCompany"
        Me.GridColumn17.Name = "GridColumn17"
        Me.GridColumn17.OptionsColumn.AllowEdit = False
        Me.GridColumn17.OptionsColumn.ReadOnly = True
        Me.GridColumn17.Visible = True
        Me.GridColumn17.VisibleIndex = 4
        '
        'GridColumn90
        '
        Me.GridColumn90.Caption = "Esas No"
        Me.GridColumn90.FieldName = "EsasNo"
        Me.GridColumn90.Name = "GridColumn90"
        Me.GridColumn90.OptionsColumn.AllowEdit = False
        Me.GridColumn90.OptionsColumn.ReadOnly = True
        Me.GridColumn90.Width = 49
        '
        'GridColumn89
        '
        Me.GridColumn89.Caption = "İcra Dairesi"
        Me.GridColumn89.FieldName = "IcraDairesi"
        Me.GridColumn89.Name = "GridColumn89"
        Me.GridColumn89.OptionsColumn.AllowEdit = False
        Me.GridColumn89.OptionsColumn.ReadOnly = True
        Me.GridColumn89.Width = 66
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
        Me.GridColumn91.Width = 90
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "Adı Soyadı"
        Me.GridColumn6.FieldName = "Name0"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.OptionsColumn.AllowEdit = False
        Me.GridColumn6.OptionsColumn.ReadOnly = True
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 5
        Me.GridColumn6.Width = 63
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Cep Telefonu"
        Me.GridColumn4.FieldName = "Phone0"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.AllowEdit = False
        Me.GridColumn4.OptionsColumn.ReadOnly = True
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 6
        Me.GridColumn4.Width = 77
        '
        'GridColumn49
        '
        Me.GridColumn49.Caption = "İş Telefonu"
        Me.GridColumn49.FieldName = "Phone1"
        Me.GridColumn49.Name = "GridColumn49"
        Me.GridColumn49.OptionsColumn.AllowEdit = False
        Me.GridColumn49.OptionsColumn.ReadOnly = True
        Me.GridColumn49.Visible = True
        Me.GridColumn49.VisibleIndex = 7
        Me.GridColumn49.Width = 46
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "Ev Telefonu"
        Me.GridColumn5.FieldName = "Phone2"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.OptionsColumn.AllowEdit = False
        Me.GridColumn5.OptionsColumn.ReadOnly = True
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 8
        Me.GridColumn5.Width = 46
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
        'GridColumn10
        '
        Me.GridColumn10.Caption = "Dosya Türü"
        Me.GridColumn10.FieldName = "FileType"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.OptionsColumn.AllowEdit = False
        Me.GridColumn10.OptionsColumn.ReadOnly = True
        Me.GridColumn10.Width = 71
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
        'GridColumn68
        '
        Me.GridColumn68.Caption = "Sonraki Arama Tarihi"
        Me.GridColumn68.DisplayFormat.FormatString = "dd.MM.yyyy"
        Me.GridColumn68.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.GridColumn68.FieldName = "NextCallDate"
        Me.GridColumn68.Name = "GridColumn68"
        Me.GridColumn68.OptionsColumn.AllowEdit = False
        Me.GridColumn68.OptionsColumn.ReadOnly = True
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
        Me.GridColumn70.VisibleIndex = 11
        Me.GridColumn70.Width = 52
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
        Me.GridColumn86.VisibleIndex = 9
        Me.GridColumn86.Width = 104
        '
        'GridColumn80
        '
        Me.GridColumn80.Caption = "Gelişme Sonucu"
        Me.GridColumn80.FieldName = "FileStatus2"
        Me.GridColumn80.Name = "GridColumn80"
        Me.GridColumn80.OptionsColumn.AllowEdit = False
        Me.GridColumn80.OptionsColumn.ReadOnly = True
        Me.GridColumn80.Visible = True
        Me.GridColumn80.VisibleIndex = 10
        Me.GridColumn80.Width = 94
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
        'GridColumn81
        '
        Me.GridColumn81.Caption = "Borç Tutarı"
        Me.GridColumn81.FieldName = "Total"
        Me.GridColumn81.Name = "GridColumn81"
        Me.GridColumn81.OptionsColumn.AllowEdit = False
        Me.GridColumn81.OptionsColumn.ReadOnly = True
        '
        'GridColumn88
        '
        Me.GridColumn88.Caption = "Şehir"
        Me.GridColumn88.FieldName = "City"
        Me.GridColumn88.Name = "GridColumn88"
        Me.GridColumn88.OptionsColumn.AllowEdit = False
        Me.GridColumn88.OptionsColumn.ReadOnly = True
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
        Me.GridColumn48.Visible = True
        Me.GridColumn48.VisibleIndex = 12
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
        Me.GridColumn83.Visible = True
        Me.GridColumn83.VisibleIndex = 13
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
        Me.GridColumn94.Visible = True
        Me.GridColumn94.VisibleIndex = 14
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
        Me.GridColumn122.Visible = True
        Me.GridColumn122.VisibleIndex = 16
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
        Me.GridColumn101.Visible = True
        Me.GridColumn101.VisibleIndex = 15
        '
        'GridColumn13
        '
        Me.GridColumn13.Caption = "Tebligat Durumu"
        Me.GridColumn13.FieldName = "TebligatDurumu"
        Me.GridColumn13.Name = "GridColumn13"
        Me.GridColumn13.OptionsColumn.AllowEdit = False
        Me.GridColumn13.OptionsColumn.ReadOnly = True
        Me.GridColumn13.Visible = True
        Me.GridColumn13.VisibleIndex = 17
        '
        'GridColumn14
        '
        Me.GridColumn14.Caption = "Ek Alan 1"
        Me.GridColumn14.FieldName = "EkAlan1"
        Me.GridColumn14.Name = "GridColumn14"
        Me.GridColumn14.OptionsColumn.AllowEdit = False
        Me.GridColumn14.OptionsColumn.ReadOnly = True
        Me.GridColumn14.Visible = True
        Me.GridColumn14.VisibleIndex = 18
        '
        'GridColumn15
        '
        Me.GridColumn15.Caption = "Ek Alan 2"
        Me.GridColumn15.FieldName = "EkAlan2"
        Me.GridColumn15.Name = "GridColumn15"
        Me.GridColumn15.OptionsColumn.AllowEdit = False
        Me.GridColumn15.OptionsColumn.ReadOnly = True
        Me.GridColumn15.Visible = True
        Me.GridColumn15.VisibleIndex = 19
        '
        'GridColumn16
        '
        Me.GridColumn16.Caption = "Ek Alan 3"
        Me.GridColumn16.FieldName = "EkAlan3"
        Me.GridColumn16.Name = "GridColumn16"
        Me.GridColumn16.OptionsColumn.AllowEdit = False
        Me.GridColumn16.OptionsColumn.ReadOnly = True
        Me.GridColumn16.Visible = True
        Me.GridColumn16.VisibleIndex = 20
        '
        'GridColumnRotatedDate
        '
        Me.GridColumnRotatedDate.Caption = "Agent Rotasyon Tarihi"
        Me.GridColumnRotatedDate.FieldName = "RotatedDate"
        Me.GridColumnRotatedDate.Name = "GridColumnRotatedDate"
        Me.GridColumnRotatedDate.Visible = True
        Me.GridColumnRotatedDate.VisibleIndex = 21
        '
        'btnEditCustomer
        '
        Me.btnEditCustomer.AutoHeight = False
        EditorButtonImageOptions1.EnableTransparency = False
        Me.btnEditCustomer.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Düzenle", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.btnEditCustomer.Name = "btnEditCustomer"
        Me.btnEditCustomer.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'btnDeleteCustomer
        '
        Me.btnDeleteCustomer.AutoHeight = False
        EditorButtonImageOptions2.EnableTransparency = False
        Me.btnDeleteCustomer.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Sil", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.btnDeleteCustomer.Name = "btnDeleteCustomer"
        Me.btnDeleteCustomer.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'SelectCustomers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 741)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.SimpleLabel8)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnCancel)
        Me.MinimizeBox = False
        Me.Name = "SelectCustomers"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Föy Seç"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        CType(Me.dgCustomers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvCustomers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnEditCustomer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnDeleteCustomer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnOk As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleLabel8 As System.Windows.Forms.Label
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CheckEdit1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents SpinEdit1 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents dgvCustomers As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn26 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn90 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn89 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn91 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn49 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn12 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn72 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn73 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn78 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn77 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn76 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn75 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn68 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn70 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn37 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn86 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn80 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn69 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn79 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn81 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn88 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn93 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn92 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn48 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn83 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn94 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn122 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn101 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents btnEditCustomer As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents btnDeleteCustomer As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents dgCustomers As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridColumn13 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn14 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn15 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn16 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn17 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumnRotatedDate As DevExpress.XtraGrid.Columns.GridColumn
End Class
