Partial Class frmMain
    Inherits DevExpress.XtraEditors.XtraForm

    'Not: aşağıdaki yordam Windows Form Tasarımcısı için gerekli
    'Windows Form Tasarımcısı kullanılarak değiştirilebilir.  
    'Kod düzenleyicisini kullanarak değiştirmeyin.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject23 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject24 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions3 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject25 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject26 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions4 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.btnEditCustomer = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.btnDeleteCustomer = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.pnlNavBarInfo = New DevExpress.XtraEditors.PanelControl()
        Me.lnkHelp = New System.Windows.Forms.LinkLabel()
        Me.lblVersiyon = New System.Windows.Forms.Label()
        Me.pnlMain = New DevExpress.XtraEditors.PanelControl()
        Me.tabMenu = New DevExpress.XtraTab.XtraTabControl()
        Me.Tab0 = New DevExpress.XtraTab.XtraTabPage()
        Me.dgExtensions = New DevExpress.XtraGrid.GridControl()
        Me.cntMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnExportToExcel = New System.Windows.Forms.ToolStripMenuItem()
        Me.dgvExtensions = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn84 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn85 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn124 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn125 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEditExtension = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.btnEditExtension = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.colDeleteExtension = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.btnDeleteExtension = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.PanelControl8 = New DevExpress.XtraEditors.PanelControl()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnEditCrmSettings = New DevExpress.XtraEditors.SimpleButton()
        Me.btnRefreshExtensions = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnAddnewExtension = New DevExpress.XtraEditors.SimpleButton()
        Me.Tab10 = New DevExpress.XtraTab.XtraTabPage()
        Me.dgGroups = New DevExpress.XtraGrid.GridControl()
        Me.dgvGroups = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn247 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn248 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn249 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEditGroup = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.btnEditGroup = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.colDeleteGroup = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.btnDeleteGroup = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.PanelControl12 = New DevExpress.XtraEditors.PanelControl()
        Me.btnRefreshGroups = New DevExpress.XtraEditors.SimpleButton()
        Me.btnTransferGroup = New DevExpress.XtraEditors.SimpleButton()
        Me.btnAddNewGroup = New DevExpress.XtraEditors.SimpleButton()
        Me.Tab1 = New DevExpress.XtraTab.XtraTabPage()
        Me.dgCustomers = New DevExpress.XtraGrid.GridControl()
        Me.cntMenuCustomer = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.btnExportCustomerToExcel = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnExportCustomerToExcelOrg = New System.Windows.Forms.ToolStripMenuItem()
        Me.dgvCustomers = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.dgcColRecId = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.dgcColGroupName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.dgcColFileNo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn89 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn90 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn91 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn243 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn96 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn97 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn98 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn99 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn88 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn49 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn72 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn73 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn78 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn77 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn76 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn75 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn221 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn80 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn68 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn70 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn81 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn223 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn224 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn225 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn74 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn37 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn86 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn69 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn79 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn93 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn92 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn48 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn83 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn94 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn122 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn101 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn222 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn250 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCustomerEdit = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCustomerDelete = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.btnImportPayments = New DevExpress.XtraEditors.SimpleButton()
        Me.btnShowFileStatus = New DevExpress.XtraEditors.SimpleButton()
        Me.btnFileRotation = New DevExpress.XtraEditors.SimpleButton()
        Me.btnRefreshCustomers = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSaveExport = New DevExpress.XtraEditors.SimpleButton()
        Me.btnLoadExport = New DevExpress.XtraEditors.SimpleButton()
        Me.btnAddnewCustomer = New DevExpress.XtraEditors.SimpleButton()
        Me.btnImportCstomer = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControl14 = New DevExpress.XtraEditors.PanelControl()
        Me.btnUpdateCustomerLayout = New DevExpress.XtraEditors.SimpleButton()
        Me.btnDeleteCustomerLayout = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSaveCustomerLayout = New DevExpress.XtraEditors.SimpleButton()
        Me.cmbCustomerLayout = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Tab2 = New DevExpress.XtraTab.XtraTabPage()
        Me.dgSms = New DevExpress.XtraGrid.GridControl()
        Me.dgvSms = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn13 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn14 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn15 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn17 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn16 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn244 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn18 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn19 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn20 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn21 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn22 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn23 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn24 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn25 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn50 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn71 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn82 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn87 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn95 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn107 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn143 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn144 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn145 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn146 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn147 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn148 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn149 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn150 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn151 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn152 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn153 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn154 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn155 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn156 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn157 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn158 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn159 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn160 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn161 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn162 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn163 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn164 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn165 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn166 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn167 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn168 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn226 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn251 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn229 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn230 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn231 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemButtonEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.RepositoryItemButtonEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.btnSmsSettings = New DevExpress.XtraEditors.SimpleButton()
        Me.btnRefreshSms = New DevExpress.XtraEditors.SimpleButton()
        Me.btnEditSms = New DevExpress.XtraEditors.SimpleButton()
        Me.btnGetSmsBalance = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSendSms = New DevExpress.XtraEditors.SimpleButton()
        Me.Tab9 = New DevExpress.XtraTab.XtraTabPage()
        Me.dgTcknSms = New DevExpress.XtraGrid.GridControl()
        Me.dgvTcknSms = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn26 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn126 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn128 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn127 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn245 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn129 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn130 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn131 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn132 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn133 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn134 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn135 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn136 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn137 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn138 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn139 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn140 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn141 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn142 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn169 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn170 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn171 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn172 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn173 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn174 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn175 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn176 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn177 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn178 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn179 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn180 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn181 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn182 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn183 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn184 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn185 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn186 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn187 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn188 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn189 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn190 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn191 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn192 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn193 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn194 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn227 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn252 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn232 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn233 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn234 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn306 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemButtonEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.RepositoryItemButtonEdit6 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.PanelControl10 = New DevExpress.XtraEditors.PanelControl()
        Me.lblTcknStatus = New System.Windows.Forms.Label()
        Me.btnTcknSmsSettings = New DevExpress.XtraEditors.SimpleButton()
        Me.btnRefreshTcknSms = New DevExpress.XtraEditors.SimpleButton()
        Me.btnEditTcknSms = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSendTcknSms = New DevExpress.XtraEditors.SimpleButton()
        Me.Tab3 = New DevExpress.XtraTab.XtraTabPage()
        Me.dg118 = New DevExpress.XtraGrid.GridControl()
        Me.dgv118 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn100 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn102 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn103 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn104 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn105 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn246 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn106 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn108 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn109 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn110 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn111 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn113 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn114 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn115 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn116 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn117 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn118 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn119 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn120 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn121 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn123 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn195 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn196 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn197 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn198 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn199 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn200 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn201 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn202 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn203 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn204 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn205 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn206 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn207 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn208 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn209 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn210 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn211 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn212 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn213 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn214 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn215 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn216 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn217 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn218 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn219 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn228 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn253 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn235 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn236 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn237 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn220 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PanelControl9 = New DevExpress.XtraEditors.PanelControl()
        Me.btn118Results = New DevExpress.XtraEditors.SimpleButton()
        Me.btn118Setting = New DevExpress.XtraEditors.SimpleButton()
        Me.lbl118Status = New System.Windows.Forms.Label()
        Me.btnRefresh118 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnGet118Balance = New DevExpress.XtraEditors.SimpleButton()
        Me.btnDo118 = New DevExpress.XtraEditors.SimpleButton()
        Me.Tab11 = New DevExpress.XtraTab.XtraTabPage()
        Me.dgGsmByTc = New DevExpress.XtraGrid.GridControl()
        Me.dgvGsmByTc = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn254 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn255 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn256 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn257 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn258 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn259 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn260 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn261 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn262 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn263 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn264 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn265 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn266 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn267 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn268 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn269 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn270 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn271 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn272 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn273 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn274 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn275 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn276 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn277 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn278 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn279 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn280 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn281 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn282 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn283 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn284 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn285 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn286 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn287 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn288 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn289 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn290 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn291 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn292 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn293 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn294 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn295 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn296 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn297 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn298 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn299 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn300 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn301 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn302 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn303 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn304 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn305 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn307 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PanelControl13 = New DevExpress.XtraEditors.PanelControl()
        Me.btnCsmByTcResults = New DevExpress.XtraEditors.SimpleButton()
        Me.btnGsmByTcSetting = New DevExpress.XtraEditors.SimpleButton()
        Me.lblGsmByTcStatus = New System.Windows.Forms.Label()
        Me.btnRefreshGsmByTc = New DevExpress.XtraEditors.SimpleButton()
        Me.btnDoGsmByTc = New DevExpress.XtraEditors.SimpleButton()
        Me.Tab4 = New DevExpress.XtraTab.XtraTabPage()
        Me.dgIvr = New DevExpress.XtraGrid.GridControl()
        Me.dgvIvr = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn27 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn38 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn28 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn29 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn30 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn31 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn33 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn34 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn36 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn32 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colIvrReport = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.btnReportIvr = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.colIvrEdit = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.btnEditIvr = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.colDeleteIvr = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.btnDeleteIvr = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnAddIvr = New DevExpress.XtraEditors.SimpleButton()
        Me.Tab5 = New DevExpress.XtraTab.XtraTabPage()
        Me.dgOto = New DevExpress.XtraGrid.GridControl()
        Me.dgvOto = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn35 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn39 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn40 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn41 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn42 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn43 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn44 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn45 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn46 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn47 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colOtoReport = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.btnReportOto = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.colOtoEdit = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.btnEditOto = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.colDeleteOto = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.btnDeleteOto = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.chkCallParents = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnAddOtoCall = New DevExpress.XtraEditors.SimpleButton()
        Me.Tab6 = New DevExpress.XtraTab.XtraTabPage()
        Me.dgReport = New DevExpress.XtraGrid.GridControl()
        Me.dgvReport = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.RepositoryItemCheckEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.RepositoryItemCheckEdit6 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.RepositoryItemCheckEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl()
        Me.btnAgentAramaReport = New DevExpress.XtraEditors.SimpleButton()
        Me.btnAgentPortfoy = New DevExpress.XtraEditors.SimpleButton()
        Me.btnAgentReport2 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPromiseReport2 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnFileReport = New DevExpress.XtraEditors.SimpleButton()
        Me.btnReportCalls = New DevExpress.XtraEditors.SimpleButton()
        Me.btnReportAgentTimes = New DevExpress.XtraEditors.SimpleButton()
        Me.btnReportAgents = New DevExpress.XtraEditors.SimpleButton()
        Me.btnReportWorks = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPromiseReport = New DevExpress.XtraEditors.SimpleButton()
        Me.btnMissedCalls = New DevExpress.XtraEditors.SimpleButton()
        Me.btnAllCalls = New DevExpress.XtraEditors.SimpleButton()
        Me.btnTrunkReport = New DevExpress.XtraEditors.SimpleButton()
        Me.Tab7 = New DevExpress.XtraTab.XtraTabPage()
        Me.dgCdr = New DevExpress.XtraGrid.GridControl()
        Me.dgvCdr = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn60 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn61 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn62 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn63 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn64 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn65 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn66 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn67 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCheckEdit7 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.RepositoryItemCheckEdit8 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.RepositoryItemCheckEdit9 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.RepositoryItemButtonEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.PanelControl6 = New DevExpress.XtraEditors.PanelControl()
        Me.ddlSourceDest = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtPhoneNo = New DevExpress.XtraEditors.TextEdit()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtEndDate = New DevExpress.XtraEditors.DateEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtStartDate = New DevExpress.XtraEditors.DateEdit()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.btnShowCdr = New DevExpress.XtraEditors.SimpleButton()
        Me.Tab8 = New DevExpress.XtraTab.XtraTabPage()
        Me.dgVoice = New DevExpress.XtraGrid.GridControl()
        Me.dgvVoice = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn51 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn52 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn53 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn54 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn55 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn56 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn57 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn58 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn59 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.btnPlayRecord = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.PanelControl7 = New DevExpress.XtraEditors.PanelControl()
        Me.btnExportVoice = New DevExpress.XtraEditors.SimpleButton()
        Me.ddlSourceDestV = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtPhoneNoV = New DevExpress.XtraEditors.TextEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtEndDateV = New DevExpress.XtraEditors.DateEdit()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtStartDateV = New DevExpress.XtraEditors.DateEdit()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnShowVoiceRecord = New DevExpress.XtraEditors.SimpleButton()
        Me.Tab999 = New DevExpress.XtraTab.XtraTabPage()
        Me.dgLogs = New DevExpress.XtraGrid.GridControl()
        Me.dgvLogs = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn238 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn239 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn240 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn241 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn242 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemButtonEdit9 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.PanelControl11 = New DevExpress.XtraEditors.PanelControl()
        Me.txtEndDateLog = New DevExpress.XtraEditors.DateEdit()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtStartDateLog = New DevExpress.XtraEditors.DateEdit()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnShowLogs = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCalisilanKlasoruAc = New DevExpress.XtraEditors.SimpleButton()
        Me.tmrIvrStatus = New System.Windows.Forms.Timer(Me.components)
        Me.tmrIvr = New System.Windows.Forms.Timer(Me.components)
        Me.tmrOto = New System.Windows.Forms.Timer(Me.components)
        Me.tmrOtoStatus = New System.Windows.Forms.Timer(Me.components)
        Me.tmrImport = New System.Windows.Forms.Timer(Me.components)
        Me.GridColumn112 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.cntMenu118 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SorguSonuçlarınıExceleGönderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.btnEditCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnDeleteCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlNavBarInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlNavBarInfo.SuspendLayout()
        CType(Me.pnlMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMain.SuspendLayout()
        CType(Me.tabMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMenu.SuspendLayout()
        Me.Tab0.SuspendLayout()
        CType(Me.dgExtensions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cntMenu.SuspendLayout()
        CType(Me.dgvExtensions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnEditExtension, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnDeleteExtension, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl8.SuspendLayout()
        Me.Tab10.SuspendLayout()
        CType(Me.dgGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnEditGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnDeleteGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl12.SuspendLayout()
        Me.Tab1.SuspendLayout()
        CType(Me.dgCustomers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cntMenuCustomer.SuspendLayout()
        CType(Me.dgvCustomers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.PanelControl14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl14.SuspendLayout()
        CType(Me.cmbCustomerLayout.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab2.SuspendLayout()
        CType(Me.dgSms, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvSms, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        Me.Tab9.SuspendLayout()
        CType(Me.dgTcknSms, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvTcknSms, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl10.SuspendLayout()
        Me.Tab3.SuspendLayout()
        CType(Me.dg118, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv118, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl9.SuspendLayout()
        Me.Tab11.SuspendLayout()
        CType(Me.dgGsmByTc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvGsmByTc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl13.SuspendLayout()
        Me.Tab4.SuspendLayout()
        CType(Me.dgIvr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvIvr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnReportIvr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnEditIvr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnDeleteIvr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        Me.Tab5.SuspendLayout()
        CType(Me.dgOto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvOto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnReportOto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnEditOto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnDeleteOto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCallParents, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        Me.Tab6.SuspendLayout()
        CType(Me.dgReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl5.SuspendLayout()
        Me.Tab7.SuspendLayout()
        CType(Me.dgCdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvCdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl6.SuspendLayout()
        CType(Me.ddlSourceDest.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhoneNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEndDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEndDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStartDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStartDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab8.SuspendLayout()
        CType(Me.dgVoice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvVoice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnPlayRecord, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl7.SuspendLayout()
        CType(Me.ddlSourceDestV.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhoneNoV.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEndDateV.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEndDateV.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStartDateV.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStartDateV.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab999.SuspendLayout()
        CType(Me.dgLogs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvLogs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl11.SuspendLayout()
        CType(Me.txtEndDateLog.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEndDateLog.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStartDateLog.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStartDateLog.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cntMenu118.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnEditCustomer
        '
        Me.btnEditCustomer.AutoHeight = False
        EditorButtonImageOptions1.EnableTransparency = False
        Me.btnEditCustomer.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Düzenle", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject10, SerializableAppearanceObject11, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.btnEditCustomer.Name = "btnEditCustomer"
        Me.btnEditCustomer.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'btnDeleteCustomer
        '
        Me.btnDeleteCustomer.AutoHeight = False
        EditorButtonImageOptions2.EnableTransparency = False
        Me.btnDeleteCustomer.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Sil", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, SerializableAppearanceObject4, SerializableAppearanceObject23, SerializableAppearanceObject24, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.btnDeleteCustomer.Name = "btnDeleteCustomer"
        Me.btnDeleteCustomer.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'pnlNavBarInfo
        '
        Me.pnlNavBarInfo.Controls.Add(Me.lnkHelp)
        Me.pnlNavBarInfo.Controls.Add(Me.lblVersiyon)
        Me.pnlNavBarInfo.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlNavBarInfo.Location = New System.Drawing.Point(2, 646)
        Me.pnlNavBarInfo.Name = "pnlNavBarInfo"
        Me.pnlNavBarInfo.Size = New System.Drawing.Size(1027, 25)
        Me.pnlNavBarInfo.TabIndex = 1
        '
        'lnkHelp
        '
        Me.lnkHelp.AutoSize = True
        Me.lnkHelp.Location = New System.Drawing.Point(11, 5)
        Me.lnkHelp.Name = "lnkHelp"
        Me.lnkHelp.Size = New System.Drawing.Size(73, 13)
        Me.lnkHelp.TabIndex = 1
        Me.lnkHelp.TabStop = True
        Me.lnkHelp.Text = "Online Destek"
        '
        'lblVersiyon
        '
        Me.lblVersiyon.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblVersiyon.Location = New System.Drawing.Point(2, 2)
        Me.lblVersiyon.Name = "lblVersiyon"
        Me.lblVersiyon.Padding = New System.Windows.Forms.Padding(100, 0, 0, 0)
        Me.lblVersiyon.Size = New System.Drawing.Size(1023, 21)
        Me.lblVersiyon.TabIndex = 0
        Me.lblVersiyon.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlMain
        '
        Me.pnlMain.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Style3D
        Me.pnlMain.Controls.Add(Me.tabMenu)
        Me.pnlMain.Controls.Add(Me.pnlNavBarInfo)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(1031, 673)
        Me.pnlMain.TabIndex = 0
        '
        'tabMenu
        '
        Me.tabMenu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabMenu.Location = New System.Drawing.Point(2, 2)
        Me.tabMenu.Name = "tabMenu"
        Me.tabMenu.SelectedTabPage = Me.Tab0
        Me.tabMenu.Size = New System.Drawing.Size(1027, 644)
        Me.tabMenu.TabIndex = 1
        Me.tabMenu.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.Tab0, Me.Tab10, Me.Tab1, Me.Tab2, Me.Tab9, Me.Tab3, Me.Tab11, Me.Tab4, Me.Tab5, Me.Tab6, Me.Tab7, Me.Tab8, Me.Tab999})
        '
        'Tab0
        '
        Me.Tab0.Controls.Add(Me.dgExtensions)
        Me.Tab0.Controls.Add(Me.PanelControl8)
        Me.Tab0.Name = "Tab0"
        Me.Tab0.PageVisible = False
        Me.Tab0.Size = New System.Drawing.Size(1025, 619)
        Me.Tab0.Text = "Dahili Listesi"
        '
        'dgExtensions
        '
        Me.dgExtensions.ContextMenuStrip = Me.cntMenu
        Me.dgExtensions.Cursor = System.Windows.Forms.Cursors.Default
        Me.dgExtensions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgExtensions.Location = New System.Drawing.Point(0, 30)
        Me.dgExtensions.MainView = Me.dgvExtensions
        Me.dgExtensions.Name = "dgExtensions"
        Me.dgExtensions.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.btnEditExtension, Me.btnDeleteExtension})
        Me.dgExtensions.Size = New System.Drawing.Size(1025, 589)
        Me.dgExtensions.TabIndex = 11
        Me.dgExtensions.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.dgvExtensions})
        '
        'cntMenu
        '
        Me.cntMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnExportToExcel})
        Me.cntMenu.Name = "cntMenu"
        Me.cntMenu.Size = New System.Drawing.Size(153, 26)
        Me.cntMenu.Text = "Menu"
        '
        'btnExportToExcel
        '
        Me.btnExportToExcel.Name = "btnExportToExcel"
        Me.btnExportToExcel.Size = New System.Drawing.Size(152, 22)
        Me.btnExportToExcel.Text = "Excel'e Gönder"
        '
        'dgvExtensions
        '
        Me.dgvExtensions.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn84, Me.GridColumn85, Me.GridColumn124, Me.GridColumn125, Me.colEditExtension, Me.colDeleteExtension})
        Me.dgvExtensions.GridControl = Me.dgExtensions
        Me.dgvExtensions.Name = "dgvExtensions"
        Me.dgvExtensions.OptionsFilter.ShowAllTableValuesInCheckedFilterPopup = False
        Me.dgvExtensions.OptionsView.EnableAppearanceEvenRow = True
        Me.dgvExtensions.OptionsView.EnableAppearanceOddRow = True
        Me.dgvExtensions.OptionsView.ShowFooter = True
        '
        'GridColumn84
        '
        Me.GridColumn84.Caption = "Dahili"
        Me.GridColumn84.FieldName = "extension"
        Me.GridColumn84.Name = "GridColumn84"
        Me.GridColumn84.OptionsColumn.AllowEdit = False
        Me.GridColumn84.OptionsColumn.ReadOnly = True
        Me.GridColumn84.Visible = True
        Me.GridColumn84.VisibleIndex = 0
        Me.GridColumn84.Width = 116
        '
        'GridColumn85
        '
        Me.GridColumn85.Caption = "Adı Soyadı"
        Me.GridColumn85.FieldName = "name"
        Me.GridColumn85.Name = "GridColumn85"
        Me.GridColumn85.OptionsColumn.AllowEdit = False
        Me.GridColumn85.OptionsColumn.ReadOnly = True
        Me.GridColumn85.Visible = True
        Me.GridColumn85.VisibleIndex = 1
        Me.GridColumn85.Width = 410
        '
        'GridColumn124
        '
        Me.GridColumn124.Caption = "Düzenleme Yetkisi"
        Me.GridColumn124.FieldName = "IsEditor"
        Me.GridColumn124.Name = "GridColumn124"
        Me.GridColumn124.OptionsColumn.AllowEdit = False
        Me.GridColumn124.OptionsColumn.ReadOnly = True
        Me.GridColumn124.Visible = True
        Me.GridColumn124.VisibleIndex = 2
        Me.GridColumn124.Width = 99
        '
        'GridColumn125
        '
        Me.GridColumn125.Caption = "Yönetici Yetkisi"
        Me.GridColumn125.FieldName = "IsAdmin"
        Me.GridColumn125.Name = "GridColumn125"
        Me.GridColumn125.OptionsColumn.AllowEdit = False
        Me.GridColumn125.OptionsColumn.ReadOnly = True
        Me.GridColumn125.Visible = True
        Me.GridColumn125.VisibleIndex = 3
        Me.GridColumn125.Width = 99
        '
        'colEditExtension
        '
        Me.colEditExtension.Caption = "Düzenle"
        Me.colEditExtension.ColumnEdit = Me.btnEditExtension
        Me.colEditExtension.FieldName = "extension"
        Me.colEditExtension.Name = "colEditExtension"
        Me.colEditExtension.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        Me.colEditExtension.Visible = True
        Me.colEditExtension.VisibleIndex = 4
        Me.colEditExtension.Width = 131
        '
        'btnEditExtension
        '
        Me.btnEditExtension.AutoHeight = False
        EditorButtonImageOptions3.EnableTransparency = False
        Me.btnEditExtension.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Düzenle", -1, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject25, SerializableAppearanceObject26, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.btnEditExtension.Name = "btnEditExtension"
        Me.btnEditExtension.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'colDeleteExtension
        '
        Me.colDeleteExtension.Caption = "Sil"
        Me.colDeleteExtension.ColumnEdit = Me.btnDeleteExtension
        Me.colDeleteExtension.FieldName = "extension"
        Me.colDeleteExtension.Name = "colDeleteExtension"
        Me.colDeleteExtension.ShowButtonMode = DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum.ShowAlways
        Me.colDeleteExtension.Visible = True
        Me.colDeleteExtension.VisibleIndex = 5
        Me.colDeleteExtension.Width = 104
        '
        'btnDeleteExtension
        '
        Me.btnDeleteExtension.AutoHeight = False
        EditorButtonImageOptions4.EnableTransparency = False
        Me.btnDeleteExtension.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Sil", -1, True, True, False, EditorButtonImageOptions4, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject7, SerializableAppearanceObject8, SerializableAppearanceObject9, SerializableAppearanceObject12, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.btnDeleteExtension.Name = "btnDeleteExtension"
        Me.btnDeleteExtension.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'PanelControl8
        '
        Me.PanelControl8.Controls.Add(Me.SimpleButton2)
        Me.PanelControl8.Controls.Add(Me.btnEditCrmSettings)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
