' Runs the main form's startup and shutdown. On load it reads the application config and shows a
' wait form. It then makes sure the CrmUsers table has a UserTCKN column, reveals admin tabs from
' a comma-separated list, and hides report buttons according to config and form version. Only for
' the campaign tabs that are visible, it connects to Asterisk, fills the campaign lists and
' enables their timers, in that order. After the wait form closes it sets default dates and
' combos, logs the start, and switches grid columns to checked-list filter popups. On close it
' saves the layout, shuts down Asterisk and the dialers, logs, and ends the process; Option
' Compare Text makes every string equality here case-insensitive.
Option Compare Text

Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports Model.Dto.Config
Imports Model.Servis
Partial Public Class frmMain
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' loadFilter looks up columns by field name in dgvTcknSms, dgv118 and dgvGsmByTc, so each name
    ''' it uses must exist in that view.
    ''' </summary>
    Private WithEvents dgvTcknSms As DevExpress.XtraGrid.Views.Grid.GridView
    Private WithEvents dgv118 As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' Tab999 and its two log date editors are made visible and set only for agent numbers 999 and
    ''' 9999 during Load.
    ''' </summary>
    Friend WithEvents Tab999 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents txtEndDateLog As DevExpress.XtraEditors.DateEdit
    Friend WithEvents txtStartDateLog As DevExpress.XtraEditors.DateEdit
    Friend WithEvents btnAgentReport2 As DevExpress.XtraEditors.SimpleButton
    Private WithEvents dgvGsmByTc As DevExpress.XtraGrid.Views.Grid.GridView

    ''' <summary>
    ''' The order matters: the database probe and tab visibility come first, because the Tab4/Tab5
    ''' checks below decide whether Asterisk, the campaign lists and their timers are started at
    ''' all. Setup that is not tied to a tab runs after the wait form closes.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' This config is read once and used three times: ServerIp for the label and the
        ' connection, SqlServerPort for the connection, and ShowOnlyMissedCallRepor to hide report
        ' buttons.
        Dim cfg As UygulamaConfig = AyarServis.SelvirenAyarlarınıOku
        lblVersiyon.Text = "Server : " & cfg.ServerIp


        ' The wait form is shown non-modally so Load keeps running. Its lblmsg text changes before
        ' each slow step, and Application.DoEvents lets it repaint.
        Dim wf As New WaitForm()
        wf.Show()

        Dim con As MySql.Data.MySqlClient.MySqlConnection
        Dim probeSql As String
        Dim probeCmd As MySql.Data.MySqlClient.MySqlCommand
        Dim probeReader As MySql.Data.MySqlClient.MySqlDataReader
        ' Connects to the phonebook database with a 60-second timeout and the latin5 character
        ' set.
        con = New MySql.Data.MySqlClient.MySqlConnection("server=" & cfg.ServerIp & ";user=asistan;database=phonebook;port=" &
                                                      cfg.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
        ' Because 0=1 is never true, the query returns no rows and only checks that the UserTCKN
        ' column exists. If the column is absent the server raises an error, which the Catch below
        ' handles.
        probeSql = "Select UserTCKN from CrmUsers Where 0=1"
        probeCmd = New MySql.Data.MySqlClient.MySqlCommand(probeSql, con)
        ' The connection is opened outside the Try, so only failures of the probe query lead to
        ' the ALTER below.
        con.Open()
        Try

            probeReader = probeCmd.ExecuteReader()
        Catch
            ' The Catch treats any exception from the probe as a missing column and adds UserTCKN
            ' as a nullable varchar(11) on the same open connection.
            Dim alterSql As String = "Alter Table CrmUsers Add Column UserTCKN varchar(11) null;"
            Dim alterCmd As New MySql.Data.MySqlClient.MySqlCommand(alterSql, con)
            alterCmd.ExecuteNonQuery()
        End Try
        ' The connection is closed here whether the probe succeeded or the column was just added.
        con.Close()

        ' AdminTabs holds tab suffixes such as "4,5", which reveal pages named Tab4 and Tab5.
        ' Empty items from ",," or a trailing comma are skipped, and suffixes with no matching
        ' page change nothing. Items are not trimmed, so "4, 5" yields " 5" and the page name "Tab
        ' 5", which matches no page.
        If publicitems.AdminTabs <> "" Then
            Dim sItems() As String = publicitems.AdminTabs.Split(",")
            For Each s As String In sItems
                If s <> "" Then
                    For Each pg As DevExpress.XtraTab.XtraTabPage In tabMenu.TabPages
                        ' Page names are compared case-insensitively under Option Compare Text,
                        ' and the inner loop stops at the first page that matches.
                        If pg.Name = "Tab" & s Then
                            pg.PageVisible = True
                            Exit For
                        End If
                    Next
                End If
            Next
        End If

        ' Both agent numbers get the same extra tab, and its log date range starts and ends on the
        ' current date and time.
        If publicitems.AgentNumber = "999" Or publicitems.AgentNumber = "9999" Then
            Tab999.PageVisible = True
            txtStartDateLog.DateTime = Now
            txtEndDateLog.DateTime = Now
        End If

        ' The setting is a string, so "True" or "true" both switch the form to missed-calls-only
        ' mode. Every other report button is hidden, and the missed-calls button moves to the
        ' top-left position (7, 5) so no gap is left.
        If cfg.ShowOnlyMissedCallRepor = "True" Then
            btnAllCalls.Visible = False
            btnTrunkReport.Visible = False
            btnAgentReport2.Visible = False
            btnPromiseReport.Visible = False
            btnPromiseReport2.Visible = False
            btnFileReport.Visible = False
            btnReportWorks.Visible = False
            btnReportAgents.Visible = False
            btnReportAgentTimes.Visible = False
            btnReportCalls.Visible = False
            btnMissedCalls.Location = New Point(7, 5)
        End If

        ' Any FormVersion other than "2", including an empty one, hides btnReportCalls, even if it
        ' was already hidden above.
        If publicitems.FormVersion <> "2" Then
            btnReportCalls.Visible = False
        End If

        ' Lets the wait form paint before the campaign steps, which can take a while.
        Application.DoEvents()

        ' Tab4 and Tab5 are the message and call campaign tabs. The Asterisk connection is made
        ' before either campaign list is filled, and only when at least one of those tabs is
        ' visible.
        If Tab4.PageVisible = True Or Tab5.PageVisible = True Then
            ' Only one Asterisk connection is made, even when both campaign tabs are visible.
            wf.lblmsg.Text = "Asterisk Bağlantısı kuruluyor."
            Application.DoEvents()
            InitAsteriskManager()
        End If
        If Tab4.PageVisible = True Then
            wf.lblmsg.Text = "Mesaj Kampanyaları Yükleniyor."
            Application.DoEvents()
            FillIvrs()
        End If
        If Tab5.PageVisible = True Then
            wf.lblmsg.Text = "Arama Kampanyaları Yükleniyor."
            Application.DoEvents()
            FillOtoCalls()
        End If

        ' The timers are enabled only after FillIvrs and FillOtoCalls have both returned, so no
        ' campaign timer fires during loading. Each visible tab turns on a status timer and a work
        ' timer; a hidden tab leaves both of its timers off.
        If Tab4.PageVisible = True Then
            wf.lblmsg.Text = "Mesaj Kampanyaları Başlatılıyor."
            Application.DoEvents()
            tmrIvrStatus.Enabled = True
            tmrIvr.Enabled = True
        End If

        If Tab5.PageVisible = True Then
            wf.lblmsg.Text = "Arama Kampanyaları Başlatılıyor."
            Application.DoEvents()
            tmrOtoStatus.Enabled = True
            tmrOto.Enabled = True
        End If



        Application.DoEvents()
        ' The wait form closes before the remaining setup, which only sets control values.
        wf.Close()

        ' Both call-report date editors default to the current date and time.
        txtStartDate.DateTime = Now
        txtEndDate.DateTime = Now

        ' Each CmbItem pairs display text with a value. "Arayan Numara" (caller number) is 0 and
        ' "Aranan Numara" (called number) is 1, and selecting index 0 makes the caller number the
        ' default.
        Dim itm1 As CmbItem
        itm1 = New CmbItem("Arayan Numara", 0)
        ddlSourceDest.Properties.Items.Add(itm1)

        itm1 = New CmbItem("Aranan Numara", 1)
        ddlSourceDest.Properties.Items.Add(itm1)
        ddlSourceDest.SelectedIndex = 0


        txtStartDateV.DateTime = Now
        txtEndDateV.DateTime = Now

        ' The voice search combo gets its own CmbItem instances with the same text and values, and
        ' also defaults to the caller number.
        itm1 = New CmbItem("Arayan Numara", 0)
        ddlSourceDestV.Properties.Items.Add(itm1)

        itm1 = New CmbItem("Aranan Numara", 1)
        ddlSourceDestV.Properties.Items.Add(itm1)
        ddlSourceDestV.SelectedIndex = 0

        ' Both report grids are set to read-only.
        dgvReport.OptionsBehavior.Editable = False
        dgvCdr.OptionsBehavior.Editable = False

        ' The start is logged only after all startup steps succeed; an exception above leaves Load
        ' before this line.
        log.WriteLog("Application Started", "", "Program Kullanıcı Tarafından Başlatıldı")

        ' loadFilter runs last, after the form is set up and the grids are in place.
        loadFilter()

    End Sub

    ''' <summary>
    ''' Sets each listed column's filter popup to a checked list. All five record grids share the
    ''' same base set of field names, and each adds its own date columns: FileCloseDate on
    ''' dgvCustomers, LastTcknSmsDate on dgvTcknSms, LastQueryDate on dgv118, and both LastQueryDate
    ''' and LastGsmByTcQueryDate on dgvGsmByTc.
    ''' </summary>
    Private Sub loadFilter()
        dgvCustomers.Columns("GroupName").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvCustomers.Columns("FileDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvCustomers.Columns("FileStatus").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvCustomers.Columns("IcraDairesi").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvCustomers.Columns("FileType").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvCustomers.Columns("NextCallDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvCustomers.Columns("Agent").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvCustomers.Columns("CreatedDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvCustomers.Columns("LastCallDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvCustomers.Columns("FileStatus2").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvCustomers.Columns("PromiseDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvCustomers.Columns("City").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvCustomers.Columns("UyapCheckedDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvCustomers.Columns("RotatedDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvCustomers.Columns("TebligatDurumu").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvCustomers.Columns("TebligatTarihi").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvCustomers.Columns("TebligatTarihi").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvCustomers.Columns("FileCloseDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList

        ' dgvSms uses only the base field set, with no extra date column.
        dgvSms.Columns("GroupName").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvSms.Columns("FileDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvSms.Columns("FileStatus").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvSms.Columns("IcraDairesi").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvSms.Columns("FileType").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvSms.Columns("NextCallDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvSms.Columns("Agent").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvSms.Columns("CreatedDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvSms.Columns("LastCallDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvSms.Columns("FileStatus2").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvSms.Columns("PromiseDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvSms.Columns("City").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvSms.Columns("UyapCheckedDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvSms.Columns("RotatedDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvSms.Columns("TebligatDurumu").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvSms.Columns("TebligatTarihi").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList

        ' dgvTcknSms adds LastTcknSmsDate to the base set.
        dgvTcknSms.Columns("GroupName").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvTcknSms.Columns("FileDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvTcknSms.Columns("FileStatus").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvTcknSms.Columns("IcraDairesi").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvTcknSms.Columns("FileType").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvTcknSms.Columns("NextCallDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvTcknSms.Columns("Agent").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvTcknSms.Columns("CreatedDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvTcknSms.Columns("LastCallDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvTcknSms.Columns("FileStatus2").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvTcknSms.Columns("PromiseDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvTcknSms.Columns("City").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvTcknSms.Columns("UyapCheckedDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvTcknSms.Columns("RotatedDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvTcknSms.Columns("TebligatDurumu").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvTcknSms.Columns("TebligatTarihi").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvTcknSms.Columns("LastTcknSmsDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList

        ' dgv118 adds LastQueryDate to the base set.
        dgv118.Columns("GroupName").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgv118.Columns("FileDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgv118.Columns("FileStatus").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgv118.Columns("IcraDairesi").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgv118.Columns("FileType").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgv118.Columns("NextCallDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgv118.Columns("Agent").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgv118.Columns("CreatedDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgv118.Columns("LastCallDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgv118.Columns("FileStatus2").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgv118.Columns("PromiseDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgv118.Columns("City").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgv118.Columns("UyapCheckedDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgv118.Columns("RotatedDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgv118.Columns("TebligatDurumu").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgv118.Columns("TebligatTarihi").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgv118.Columns("LastQueryDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList

        ' dgvGsmByTc adds both LastQueryDate and LastGsmByTcQueryDate to the base set.
        dgvGsmByTc.Columns("GroupName").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvGsmByTc.Columns("FileDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvGsmByTc.Columns("FileStatus").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvGsmByTc.Columns("IcraDairesi").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvGsmByTc.Columns("FileType").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvGsmByTc.Columns("NextCallDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvGsmByTc.Columns("Agent").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvGsmByTc.Columns("CreatedDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvGsmByTc.Columns("LastCallDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvGsmByTc.Columns("FileStatus2").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvGsmByTc.Columns("PromiseDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvGsmByTc.Columns("City").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvGsmByTc.Columns("UyapCheckedDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvGsmByTc.Columns("RotatedDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvGsmByTc.Columns("TebligatDurumu").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvGsmByTc.Columns("TebligatTarihi").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvGsmByTc.Columns("LastQueryDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvGsmByTc.Columns("LastGsmByTcQueryDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList

        ' The voice grid filters only on source and destination number.
        dgvVoice.Columns("src").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvVoice.Columns("dst").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
    End Sub

    ''' <summary>
    ''' The layout is saved first, while the grids still exist. The Asterisk connection is closed
    ''' before the dialers are stopped.
    ''' </summary>
    Private Sub frmMain_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SaveLayout()
        CloseAsteriskManager()
        ' Each dialer's status is set to "Bitti" (finished) before the list is cleared. With an
        ' empty list, the range 0 To -1 runs no iterations.
        For i As Integer = 0 To iDialers.Count - 1
            iDialers(i).DialerStatus = "Bitti"
        Next
        iDialers.Clear()
        ' The close is logged before Environment.Exit, because that call ends the process and
        ' nothing after it runs.
        log.WriteLog("Application Closed", "", "Program Kullanıcı Tarafından Kapatıldı")
        ' Any exception from Environment.Exit is caught and ignored, so the FormClosed handler
        ' returns normally.
        Try
          Environment.Exit(0)
        Catch
        End Try

    End Sub

End Class
