' Startup for the main form. The constructor creates the working folders and applies a pending
' config file (which ends the process). It then sets Turkish culture, builds the form, checks the
' database schema, asks for a login when no agent number is set, and loads status names and user
' permissions from MySQL. Last, it restores the saved grid layouts and hooks crash handlers. Grid
' layouts live under layout\<version>\<grid>\ as "Son Görünüm.xml", and the customer export layout
' lives in data\export.xml. Option Compare Text makes string comparisons here case-insensitive
' under the current culture.
Option Compare Text
Imports System.Threading
Imports DevExpress.Export
Imports DevExpress.Printing
Imports DevExpress.UserSkins
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports MySql.Data.MySqlClient
Imports System.Xml
Imports System.IO
Imports Model
Imports Model.Servis

Partial Public Class frmMain
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents btnEditCustomer As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents btnDeleteCustomer As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents btnCsmByTcResults As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmbCustomerLayout As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents PanelControl14 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnDeleteCustomerLayout As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSaveCustomerLayout As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label12 As Label
    Friend WithEvents btnUpdateCustomerLayout As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnExportVoice As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnImportPayments As DevExpress.XtraEditors.SimpleButton

    ''' <summary>
    ''' Used only by the two crash handlers below.
    ''' </summary>
    Dim log As New Logger
    Public iDialers As New List(Of iDialer)
    Public oDialers As New List(Of oDialer)
    Sub CopyAppSettings()
        Dim xwNew As New XmlDocument
        xwNew.Load(Application.StartupPath & "\Selvirenexeconfig")
        ' This is a plain text replace over the whole section's inner XML, so every occurrence is
        ' changed, in any setting.
        xwNew.SelectSingleNode("//applicationSettings").InnerXml = xwNew.SelectSingleNode("//applicationSettings").InnerXml.Replace("127.0.0.1", My.Settings.ServerIp)
        xwNew.Save(Application.StartupPath & "\Selviren.exe.config")
        ' Removing the pending file stops the constructor's File.Exists check from running this
        ' again on the next start.
        File.Delete(Application.StartupPath & "\Selvirenexeconfig")
        MessageBox.Show("Versiyon ayarları kaydedildi. Lütfen programı yeniden başlatın.", "Güncelleme", MessageBoxButtons.OK)
        ' The process exits here, before InitializeComponent, so the form is never built on this
        ' run.
        Environment.Exit(0)
    End Sub
    ''' <summary>
    ''' Order matters: folders and config first, culture before controls are created, the schema
    ''' check and login before the user-specific settings, and layouts after InitializeComponent has
    ''' created the grids.
    ''' </summary>
    Sub New()
        If Not Directory.Exists(Application.StartupPath & "\data") Then
            Directory.CreateDirectory(Application.StartupPath & "\data")
        End If
        If Not Directory.Exists(Application.StartupPath & "\import") Then
            Directory.CreateDirectory(Application.StartupPath & "\import")
        End If
        If Not Directory.Exists(Application.StartupPath & "\log") Then
            Directory.CreateDirectory(Application.StartupPath & "\log")
        End If
        ' When the pending config exists, CopyAppSettings ends the process and nothing below runs.
        If File.Exists(Application.StartupPath & "\Selvirenexeconfig") Then CopyAppSettings()

        ' Setting culture before InitializeComponent makes controls format numbers and dates the
        ' Turkish way. Text comparisons under Option Compare Text then also follow Turkish casing
        ' rules.
        Threading.Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo("tr")
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("tr-TR")
        InitializeComponent()
        BonusSkins.Register()
        ExportSettings.DefaultExportType = ExportType.WYSIWYG
        UpdateDb()
        ' If the login dialog closes with anything but OK, the application exits without loading
        ' settings.
        If publicitems.AgentNumber = "" Then
            Dim obj = New Login
            If obj.ShowDialog() <> DialogResult.OK Then
                Environment.Exit(0)
            End If
        End If
        ' LoadSettingsDb looks up the CrmUsers row by AgentNumber, so it must run after the login
        ' above.
        publicitems.LoadSettings()
        LoadSettingsDb()
        LoadLayout()
        ' These handlers are added only after startup loading, so exceptions thrown earlier in the
        ' constructor are not routed to them.
        AddHandler Application.ThreadException, AddressOf frmMain_UIThreadException
        AddHandler AppDomain.CurrentDomain.UnhandledException, AddressOf CurrentDomain_UnhandledException

        Me.Text = "Selviren Yönetim s" & publicitems._Version & " (" & publicitems.AgentNumber & ")"
    End Sub
    ''' <summary>
    ''' Reads the maximum length of Customers.FileNo. Any value other than 25 triggers the change: a
    ''' VARCHAR(20) column gives 20, and a longer column counts too. The ALTER batch then sets both
    ''' FileNo and FileAccount to VARCHAR(25). Once that succeeds, later starts read 25 and skip it.
    ''' Errors are logged and startup continues.
    ''' </summary>
    Private Sub UpdateDb()
        Try
            Dim ayarlar = AyarServis.SelvirenAyarlarınıOku()
            Using conn As New MySqlConnection("server=" & ayarlar.ServerIp & ";user=asistan;database=phonebook;port=" & ayarlar.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
            Dim cmd As New MySqlCommand("SELECT character_maximum_length FROM information_schema.columns WHERE table_name = 'Customers' AND column_name = 'FileNo'", conn)
            conn.Open()
            Dim len As Integer = publicitems.ChkNullToNumber(cmd.ExecuteScalar, 0)
            conn.Close()
            If len <> 25 Then
                ' Both ALTER statements run in one command on the same connection, which is
                ' reopened because it was closed after the length query.
                Dim cmd2 As New MySqlCommand("ALTER TABLE phonebook.Customers MODIFY FileNo VARCHAR(25); ALTER TABLE phonebook.Customers MODIFY FileAccount VARCHAR(25);", conn)
                conn.Open()
                cmd2.ExecuteNonQuery()
                conn.Close()
            End If
            End Using
        Catch ex As Exception
            publicitems.LogDb("Update db hata verdi", ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Two independent blocks, so a failure in the first does not stop the permission lookup.
    ''' </summary>
    Private Sub LoadSettingsDb()
        Try
            ' Reset first so repeated calls do not append to an earlier list.
            publicitems.FileStatusDb = ""
            Dim ayarlar = AyarServis.SelvirenAyarlarınıOku()
            Using conn As New MySqlConnection("server=" & ayarlar.ServerIp & ";user=asistan;database=phonebook;port=" & ayarlar.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
            Dim cmd As New MySqlCommand("SELECT * FROM StatusMessages order by StatusName", conn)
            conn.Open()
            Using myreader As MySqlDataReader = cmd.ExecuteReader()
            While myreader.Read
                ' Builds a comma-joined list in StatusName order with a trailing comma: rows "A"
                ' and "B" give "A,B,".
                publicitems.FileStatusDb &= myreader("StatusName") & ","
            End While
            End Using
            conn.Close()
            End Using
        Catch ex As Exception

        End Try
        Try
            Dim ayarlar = AyarServis.SelvirenAyarlarınıOku()
            Dim conn As New MySqlConnection("server=" & ayarlar.ServerIp & ";user=asistan;database=phonebook;port=" & ayarlar.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
            Dim cmd As New MySqlCommand("SELECT * FROM CrmUsers Where UserId=@UserId", conn)
            cmd.Parameters.AddWithValue("@UserId", publicitems.AgentNumber)
            conn.Open()
            Dim myreader As MySqlDataReader = cmd.ExecuteReader()
            ' With no matching user row, AdminTabs, FormVersion and IsPhoneActive keep their earlier
            ' values. Null columns become "", "1" and "True".
            If myreader.Read Then
                publicitems.AdminTabs = publicitems.ChkNullString(myreader("AdminTabs"), "")
                publicitems.FormVersion = publicitems.ChkNullString(myreader("FormVersion"), "1")
                publicitems.IsPhoneActive = publicitems.ChkNullString(myreader("IsPhoneActive"), "True")
            End If
            conn.Close()
        Catch ex As Exception
            ' A failed permission read is logged and shown to the user, but startup goes on with
            ' the current values.
            publicitems.LogDb("Kullanıcı yetkileri okunamadı", ex.ToString)
            MessageBox.Show("Kullanıcı yetkileri okunamadı.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Unhandled UI-thread exceptions are logged under "CrashUI" and the application closes.
    ''' </summary>
    Private Sub frmMain_UIThreadException(ByVal sender As Object, ByVal e As ThreadExceptionEventArgs)
        log.WriteLog("CrashUI", "", e.Exception.ToString)
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Exceptions from other threads are logged under "CrashDM". ExceptionObject is an Object,
    ''' hence Convert.ToString.
    ''' </summary>
    Private Sub CurrentDomain_UnhandledException(ByVal sender As Object, ByVal e As UnhandledExceptionEventArgs)
        log.WriteLog("CrashDM", "", Convert.ToString(e.ExceptionObject))
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Writes each grid's current layout into the per-version folders that LoadLayout creates.
    ''' LoadLayout reads the same file names back on the next start.
    ''' </summary>
    Private Sub SaveLayout()
        dgvCustomers.SaveLayoutToXml(Application.StartupPath & "\layout\" & publicitems._Version & "\Musteri\Son Görünüm.xml")
        dgvSms.SaveLayoutToXml(Application.StartupPath & "\layout\" & publicitems._Version & "\Sms\Son Görünüm.xml")
        dgvTcknSms.SaveLayoutToXml(Application.StartupPath & "\layout\" & publicitems._Version & "\TcknSms\Son Görünüm.xml")
        dgv118.SaveLayoutToXml(Application.StartupPath & "\layout\" & publicitems._Version & "\118\Son Görünüm.xml")
        dgvIvr.SaveLayoutToXml(Application.StartupPath & "\layout\" & publicitems._Version & "\Ivr\Son Görünüm.xml")
        dgvOto.SaveLayoutToXml(Application.StartupPath & "\layout\" & publicitems._Version & "\Oto\Son Görünüm.xml")
    End Sub
    ''' <summary>
    ''' CreateDirectory does nothing when a folder already exists, so these calls are harmless on
    ''' every start. The Rapor folder is created but no grid is restored from it here.
    ''' </summary>
    Private Sub LoadLayout()
        Directory.CreateDirectory(Application.StartupPath & "\layout\" & publicitems._Version & "\Musteri\")
        Directory.CreateDirectory(Application.StartupPath & "\layout\" & publicitems._Version & "\Sms\")
        Directory.CreateDirectory(Application.StartupPath & "\layout\" & publicitems._Version & "\TcknSms\")
        Directory.CreateDirectory(Application.StartupPath & "\layout\" & publicitems._Version & "\118\")
        Directory.CreateDirectory(Application.StartupPath & "\layout\" & publicitems._Version & "\Ivr\")
        Directory.CreateDirectory(Application.StartupPath & "\layout\" & publicitems._Version & "\Oto\")
        Directory.CreateDirectory(Application.StartupPath & "\layout\" & publicitems._Version & "\Rapor\")
        Try
            ' "Son Görünüm" is always the first entry, and the other saved customer layouts follow
            ' by file name. The comparison below is case-insensitive, so the last-view file is
            ' never listed twice.
            cmbCustomerLayout.Properties.Items.Add("Son Görünüm")
            For Each layoutname In Directory.GetFiles(Application.StartupPath & "\layout\" & publicitems._Version & "\Musteri\", "*.xml")
                If Path.GetFileNameWithoutExtension(layoutname) <> "Son Görünüm" Then cmbCustomerLayout.Properties.Items.Add(Path.GetFileNameWithoutExtension(layoutname))
            Next
            ' Sits in the same Try as the combo fill, which has already finished. Any exception is
            ' swallowed and the grid keeps its designer layout. The same pattern repeats for each
            ' grid below.
            dgvCustomers.RestoreLayoutFromXml(Application.StartupPath & "\layout\" & publicitems._Version & "\Musteri\Son Görünüm.xml")
        Catch

        End Try
        Try
            dgvSms.RestoreLayoutFromXml(Application.StartupPath & "\layout\" & publicitems._Version & "\Sms\Son Görünüm.xml")
        Catch

        End Try
        Try
            dgvTcknSms.RestoreLayoutFromXml(Application.StartupPath & "\layout\" & publicitems._Version & "\TcknSms\Son Görünüm.xml")
        Catch

        End Try
        Try
            dgv118.RestoreLayoutFromXml(Application.StartupPath & "\layout\" & publicitems._Version & "\118\Son Görünüm.xml")
        Catch

        End Try
        Try
            dgvIvr.RestoreLayoutFromXml(Application.StartupPath & "\layout\" & publicitems._Version & "\Ivr\Son Görünüm.xml")
        Catch

        End Try
        Try
            dgvOto.RestoreLayoutFromXml(Application.StartupPath & "\layout\" & publicitems._Version & "\Oto\Son Görünüm.xml")
        Catch

        End Try

        ' Set after the restores so that a saved layout cannot hide the customer footer.
        dgvCustomers.OptionsView.ShowFooter = True
    End Sub

    ''' <summary>
    ''' Backs up the customer layout to the registry under the version key, then loads the export
    ''' layout. The active filter is cloned first because restoring replaces it, and its conditions
    ''' are added back afterwards.
    ''' </summary>
    Private Sub LoadExportLayout()
        dgvCustomers.SaveLayoutToRegistry("HKEY_CURRENT_USER\Software\selvirenv" & publicitems._Version & "\Layout\" & "Musteri")
        Dim filter As ViewFilter = CType(dgvCustomers.ActiveFilter.Clone, ViewFilter)
        dgvCustomers.RestoreLayoutFromXml(Application.StartupPath & "\data\export.xml")
        For Each item As ViewColumnFilterInfo In filter
            dgvCustomers.ActiveFilter.Add(item)
        Next
    End Sub
    ''' <summary>
    ''' Same filter-preserving restore as LoadExportLayout, without the registry backup.
    ''' </summary>
    Private Sub btnLoadExport_Click(sender As Object, e As EventArgs) Handles btnLoadExport.Click
        Dim filter As ViewFilter = CType(dgvCustomers.ActiveFilter.Clone, ViewFilter)
        dgvCustomers.RestoreLayoutFromXml(Application.StartupPath & "\data\export.xml")
        For Each item As ViewColumnFilterInfo In filter
            dgvCustomers.ActiveFilter.Add(item)
        Next
    End Sub

    ''' <summary>
    ''' The live grid's filter is cleared before saving, so export.xml holds no filter. Loading it
    ''' later merges in whatever filter is active at that time.
    ''' </summary>
    Private Sub btnSaveExport_Click(sender As Object, e As EventArgs) Handles btnSaveExport.Click
        dgvCustomers.ActiveFilter.Clear()
        dgvCustomers.SaveLayoutToXml(Application.StartupPath & "\data\export.xml")
    End Sub
End Class
