' Two handlers on the main form build agent reports for a date range picked in a ReportFilter
' dialog and bind the result to dgReport. Both follow the same sequence: clear the grid, take the
' dates, show a WaitForm, query MySQL with connection settings from
' AyarServis.SelvirenAyarlarınıOku, bind the table, then close the wait form. The work report is
' aggregated in SQL, then its duration sums are reformatted row by row. The agent report is filled
' straight from an adapter, and publicitems.FormVersion picks its query. Option Compare Text makes
' the = and <> string comparisons in this file case-insensitive.
Option Compare Text

Imports MySql.Data.MySqlClient

Partial Public Class frmMain
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Builds one row per agent from CrmUsersStatus. Time-of-day columns are averaged over the
    ''' range, duration and count columns are summed, and durations are shown as
    ''' hours:minutes:seconds.
    ''' </summary>
    Private Sub btnReportWorks_Click(sender As Object, e As EventArgs) Handles btnReportWorks.Click
        ' Cleared before the dialog, so a cancelled dialog leaves the grid empty rather than
        ' showing the old report.
        dgReport.DataSource = Nothing
        Dim frm = New ReportFilter
        ' Both pickers default to today, so confirming without changes reports on the current day
        ' only.
        frm.txtStartDate.DateTime = Now()
        frm.txtEndDate.DateTime = Now()
        ' Both the OK result and non-empty date texts are required. Plain And evaluates both text
        ' checks, which is harmless here.
        If frm.ShowDialog = Windows.Forms.DialogResult.OK AndAlso (frm.txtStartDate.Text <> "" And frm.txtEndDate.Text <> "") Then
            ' The query below runs on the UI thread, so these DoEvents calls let the dialog
            ' disappear and the wait form paint before the form blocks.
            Application.DoEvents()
            Dim waitFrm As New WaitForm
            waitFrm.lblmsg.Text = "Rapor Oluşturuluyor... Lütfen Bekleyiniz."
            waitFrm.Show()
            Application.DoEvents()
            Try
                ' Every column is String because values are formatted here before display. The
                ' English names are working keys until the rename further down.
                Dim dt As New DataTable
                dt.Columns.Add("Agent", Type.GetType("System.String"))
                dt.Columns.Add("StartTime", Type.GetType("System.String"))
                dt.Columns.Add("FirstCall", Type.GetType("System.String"))
                dt.Columns.Add("Active", Type.GetType("System.String"))
                dt.Columns.Add("OnPhone", Type.GetType("System.String"))
                dt.Columns.Add("Dnd0", Type.GetType("System.String"))
                dt.Columns.Add("Dnd1", Type.GetType("System.String"))
                dt.Columns.Add("Dnd2", Type.GetType("System.String"))
                dt.Columns.Add("Dnd3", Type.GetType("System.String"))
                dt.Columns.Add("LastCall", Type.GetType("System.String"))
                dt.Columns.Add("EndTime", Type.GetType("System.String"))
                dt.Columns.Add("Rejected", Type.GetType("System.String"))
                dt.Columns.Add("Missed", Type.GetType("System.String"))
                dt.Columns.Add("SentSms", Type.GetType("System.String"))
                dt.Columns.Add("TcknSentSms", Type.GetType("System.String"))
                dt.Columns.Add("Query118", Type.GetType("System.String"))
                dt.Columns.Add("QueryByTckn", Type.GetType("System.String"))
                Dim agent As String
                Dim StartTime, FirstCall, LastCall, EndTime, Active, OnPhone, Dnd0, Dnd1, Dnd2, Dnd3, Rejected, Missed, SentSms, TcknSentSms, Query118, QueryByTckn As String
                ' Settings are read on each click, so a changed server address or port takes
                ' effect without a restart.
                Dim selvirenAyar = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                ' The latin5 character set is the Turkish single-byte encoding, while the agent
                ' report uses utf8.
                Dim conn As New MySqlConnection("server=" & selvirenAyar.ServerIp & ";user=asistan;database=phonebook;port=" & selvirenAyar.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                ' Averaging via TIME_TO_SEC gives a mean clock time: StartTime values of 08:00:00
                ' and 09:00:00 yield 08:30:00. The inner join drops agents with no status rows in
                ' the range, and grouping by name and UserId gives one row per agent.
                Dim SQL As String = "SELECT name,UserId,SEC_TO_TIME(AVG(TIME_TO_SEC(`StartTime`))) StartTime, SEC_TO_TIME(AVG(TIME_TO_SEC(`LastCall`))) LastCall, SEC_TO_TIME(AVG(TIME_TO_SEC(`FirstCall`))) FirstCall, SEC_TO_TIME(AVG(TIME_TO_SEC(`EndTime`))) EndTime, Sum(Active) Active,Sum(Dnd0) Dnd0,Sum(Dnd1) Dnd1,Sum(Dnd2) Dnd2,Sum(Dnd3) Dnd3,Sum(OnPhone) OnPhone, Sum(Rejected) Rejected,Sum(Missed) Missed,Sum(SentSms) SentSms,Sum(TcknSentSms) TcknSentSms,Sum(Query118) Query118,Sum(QueryByTckn) QueryByTckn from asterisk.users Inner Join phonebook.CrmUsersStatus on users.extension=CrmUsersStatus.UserId Where LogDate >= @StartDate and LogDate <= @EndDate Group By name,UserId;"

                Dim cmd As New MySqlCommand(SQL, conn)
                ' MySqlCommand.CommandTimeout is in seconds, separate from the 60-second
                ' Connection Timeout used when opening.
                cmd.CommandTimeout = 60000
                ' Start is pinned to midnight and end to 23:59:59, so both days are included
                ' whole. Picking the same date for both covers that one full day.
                cmd.Parameters.AddWithValue("@StartDate", frm.txtStartDate.DateTime.ToString("yyyy-MM-dd 00:00:00"))
                cmd.Parameters.AddWithValue("@EndDate", frm.txtEndDate.DateTime.ToString("yyyy-MM-dd 23:59:59"))

                conn.Open()
                ' The Finally closes the connection even when reading or formatting a row throws.
                ' The exception then still reaches the outer Catch.
                Try
                Dim reader As MySqlDataReader = cmd.ExecuteReader()

                ' Data is accessible through the DataReader object here.

                While reader.Read()

                    ' The agent label is UserId then a hyphen then name, e.g. extension 101 gives
                    ' "101-" followed by the name.
                    agent = publicitems.ChkNullString(reader("UserId"), "") & "-" & publicitems.ChkNullString(reader("name"), "")
                    StartTime = publicitems.ChkNullString(reader("StartTime"), "")
                    FirstCall = publicitems.ChkNullString(reader("FirstCall"), "")
                    LastCall = publicitems.ChkNullString(reader("LastCall"), "")
                    EndTime = publicitems.ChkNullString(reader("EndTime"), "")
                    ' The summed value is taken as seconds. Days are folded into hours so long
                    ' totals aren't cut at 24 hours: 90061 seconds is 1 day 1:01:01 and prints as
                    ' "25:01:01", and 59 seconds prints as "0:00:59".
                    Dim duration As New TimeSpan(0, 0, publicitems.ChkNullToNumber(reader("Active"), 0))
                    Active = String.Format("{0}:{1}:{2}", (duration.Hours + (duration.Days * 24)).ToString("##0"), duration.Minutes.ToString("00"), duration.Seconds.ToString("00"))
                    duration = New TimeSpan(0, 0, publicitems.ChkNullToNumber(reader("OnPhone"), 0))
                    OnPhone = String.Format("{0}:{1}:{2}", (duration.Hours + (duration.Days * 24)).ToString("##0"), duration.Minutes.ToString("00"), duration.Seconds.ToString("00"))
                    duration = New TimeSpan(0, 0, publicitems.ChkNullToNumber(reader("Dnd0"), 0))
                    Dnd0 = String.Format("{0}:{1}:{2}", (duration.Hours + (duration.Days * 24)).ToString("##0"), duration.Minutes.ToString("00"), duration.Seconds.ToString("00"))
                    duration = New TimeSpan(0, 0, publicitems.ChkNullToNumber(reader("Dnd1"), 0))
                    Dnd1 = String.Format("{0}:{1}:{2}", (duration.Hours + (duration.Days * 24)).ToString("##0"), duration.Minutes.ToString("00"), duration.Seconds.ToString("00"))
                    duration = New TimeSpan(0, 0, publicitems.ChkNullToNumber(reader("Dnd2"), 0))
                    Dnd2 = String.Format("{0}:{1}:{2}", (duration.Hours + (duration.Days * 24)).ToString("##0"), duration.Minutes.ToString("00"), duration.Seconds.ToString("00"))
                    duration = New TimeSpan(0, 0, publicitems.ChkNullToNumber(reader("Dnd3"), 0))
                    Dnd3 = String.Format("{0}:{1}:{2}", (duration.Hours + (duration.Days * 24)).ToString("##0"), duration.Minutes.ToString("00"), duration.Seconds.ToString("00"))

                    ' Count columns are passed through as text without duration formatting.
                    Rejected = publicitems.ChkNullString(reader("Rejected"), "")
                    Missed = publicitems.ChkNullString(reader("Missed"), "")
                    SentSms = publicitems.ChkNullString(reader("SentSms"), "")
                    TcknSentSms = publicitems.ChkNullString(reader("TcknSentSms"), "")
                    Query118 = publicitems.ChkNullString(reader("Query118"), "")
                    QueryByTckn = publicitems.ChkNullString(reader("QueryByTckn"), "")

                    ' The array follows the column order added above, not the variable order:
                    ' LastCall and EndTime come after the Dnd columns. Any new column must go in
                    ' the same position here.
                    dt.Rows.Add(New Object() {agent, StartTime, FirstCall, Active, OnPhone, Dnd0, Dnd1, Dnd2, Dnd3, LastCall, EndTime, Rejected, Missed, SentSms, TcknSentSms, Query118, QueryByTckn})

                End While
                Finally
                    conn.Close()
                End Try

                ' Renaming happens after all rows are added, so earlier lookups by the English
                ' keys stay valid. The Agent column keeps its name.
                dt.Columns("StartTime").ColumnName = "Giriş Saati"
                dt.Columns("FirstCall").ColumnName = "İlk Arama Saati"
                dt.Columns("LastCall").ColumnName = "Son Arama Saati"
                dt.Columns("EndTime").ColumnName = "Çıkış Saati"
                dt.Columns("Active").ColumnName = "Aktif Beklemede"
                dt.Columns("OnPhone").ColumnName = "Telefonda"
                dt.Columns("Dnd0").ColumnName = "Molada"
                dt.Columns("Dnd1").ColumnName = "Yemekte"
                dt.Columns("Dnd2").ColumnName = "İşlem Yapılıyor"
                dt.Columns("Dnd3").ColumnName = "İhtiyaç Molası"
                dt.Columns("Rejected").ColumnName = "Red Edilen Çağrı"
                dt.Columns("Missed").ColumnName = "Cevapsız Çağrı"
                dt.Columns("SentSms").ColumnName = "Gönderilen Sms"
                dt.Columns("TcknSentSms").ColumnName = "Gönderilen Tckn Sms"
                dt.Columns("Query118").ColumnName = "118 Sorgulama"
                dt.Columns("QueryByTckn").ColumnName = "Tckn'den Gsm Sorgulama"
                ' Clears columns left in the view by a previous report, so the grid builds them
                ' again from the new table's columns.
                dgvReport.Columns.Clear()
                dgReport.DataSource = dt

            Catch ex As Exception
                ' String.Contains is case-sensitive regardless of Option Compare Text, so only
                ' messages containing "Timeout" with this casing get the short notice. Other
                ' errors show the full exception text.
                If ex.Message.Contains("Timeout") Then
                    MessageBox.Show("İşlem zaman aşımına uğradı. Lütfen tarih arama kriterlerini gözden geçirip tekrar deneyin.", "Zaman Aşımı")
                Else
                    MessageBox.Show(ex.ToString, "Hata")
                End If
            End Try
            ' The Catch swallows errors, so this line runs on both success and failure. The wait
            ' form stays visible while the error message box is open.
            waitFrm.Close()
        End If
    End Sub

    ''' <summary>
    ''' Lists every agent in asterisk.users with per-agent note and promise counts for the range.
    ''' Because correlated subqueries are used instead of a join, agents with no activity still
    ''' appear.
    ''' </summary>
    Private Sub btnReportAgents_Click(sender As Object, e As EventArgs) Handles btnReportAgents.Click
        dgReport.DataSource = Nothing
        Dim frm = New ReportFilter
        frm.txtStartDate.DateTime = Now()
        frm.txtEndDate.DateTime = Now()
        If frm.ShowDialog = Windows.Forms.DialogResult.OK AndAlso (frm.txtStartDate.Text <> "" And frm.txtEndDate.Text <> "") Then
            Application.DoEvents()
            Dim waitFrm As New WaitForm
            waitFrm.lblmsg.Text = "Rapor Oluşturuluyor... Lütfen Bekleyiniz."
            waitFrm.Show()
            Application.DoEvents()
            Try
                Dim selvirenAyar = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                ' The connection string mirrors the work report except for utf8.
                Dim conn As New MySqlConnection("server=" & selvirenAyar.ServerIp & ";user=asistan;database=phonebook;port=" & selvirenAyar.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=utf8")
                Dim SQL As String = ""
                ' Under Option Compare Text this comparison ignores case. Version "2" adds the
                ' reached and not-reached customer columns, filtered on Status.
                If publicitems.FormVersion = "2" Then
                    ' Promises taken are filtered by CreatedDate, while fulfilled promises are
                    ' filtered by PromiseDate with IsPayed=1, so the two can cover different
                    ' records. SUM over no rows returns NULL, so amount cells can be empty while
                    ' counts show 0. Length(extension)>2 keeps an extension like 101 and drops 12.
                    SQL = "SELECT Concat(name,'(',CAST(extension AS char(10)),')') Agent, (Select COUNT(DISTINCT cn.FileAccount) from CustomerNotes cn Where cn.AgentNumber=users.extension and CreatedDate >= @StartDate and CreatedDate <= @EndDate) 'Müşteri', (Select COUNT(DISTINCT cn.CustomerId) from CustomerNotes cn Where cn.AgentNumber=users.extension and CreatedDate >= @StartDate and CreatedDate <= @EndDate) 'Föy', (Select COUNT(DISTINCT cn.FileAccount) from CustomerNotes cn Where cn.AgentNumber=users.extension and CreatedDate >= @StartDate and CreatedDate <= @EndDate and Status='Görüşüldü') 'Ulaşılan Müşteri', (Select COUNT(DISTINCT cn.FileAccount) from CustomerNotes cn Where cn.AgentNumber=users.extension and CreatedDate >= @StartDate and CreatedDate <= @EndDate and Status='Ulaşılamadı') 'Ulaşılamayan Müşteri', (Select COUNT(RecId) from CustomerPromises cp Where cp.AgentNumber=users.extension and CreatedDate >= @StartDate and CreatedDate <= @EndDate) 'Alınan Söz Adet', (Select Sum(PromiseValue) from CustomerPromises cp Where cp.AgentNumber=users.extension and CreatedDate >= @StartDate and CreatedDate <= @EndDate) 'Alınan Söz Tutar', (Select Count(RecId) from CustomerPromises cp Where cp.AgentNumber=users.extension and PromiseDate >= @StartDate and PromiseDate <= @EndDate and IsPayed=1) 'Gerçekleşen Söz Adet', (Select Sum(PayedValue) from CustomerPromises cp Where cp.AgentNumber=users.extension and PromiseDate >= @StartDate and PromiseDate <= @EndDate and IsPayed=1) 'Gerçekleşen Söz Tutar' from asterisk.users  Where Length(users.extension)>2"
                Else
                    SQL = "SELECT Concat(name,'(',CAST(extension AS char(10)),')') Agent, (Select COUNT(DISTINCT cn.FileAccount) from CustomerNotes cn Where cn.AgentNumber=users.extension and CreatedDate >= @StartDate and CreatedDate <= @EndDate) 'Müşteri', (Select COUNT(DISTINCT cn.CustomerId) from CustomerNotes cn Where cn.AgentNumber=users.extension and CreatedDate >= @StartDate and CreatedDate <= @EndDate) 'Föy', (Select COUNT(RecId) from CustomerPromises cp Where cp.AgentNumber=users.extension and CreatedDate >= @StartDate and CreatedDate <= @EndDate) 'Alınan Söz Adet', (Select Sum(PromiseValue) from CustomerPromises cp Where cp.AgentNumber=users.extension and CreatedDate >= @StartDate and CreatedDate <= @EndDate) 'Alınan Söz Tutar', (Select Count(RecId) from CustomerPromises cp Where cp.AgentNumber=users.extension and PromiseDate >= @StartDate and PromiseDate <= @EndDate and IsPayed=1) 'Gerçekleşen Söz Adet', (Select Sum(PayedValue) from CustomerPromises cp Where cp.AgentNumber=users.extension and PromiseDate >= @StartDate and PromiseDate <= @EndDate and IsPayed=1) 'Gerçekleşen Söz Tutar' from asterisk.users  Where Length(users.extension)>2"

                End If
                ' Column aliases in the SQL become the DataTable column names directly, so no
                ' rename step is needed here.
                Dim adap As New MySqlDataAdapter(SQL, conn)
                ' As in the work report, this value is in seconds.
                adap.SelectCommand.CommandTimeout = 60000
                adap.SelectCommand.Parameters.AddWithValue("@StartDate", frm.txtStartDate.DateTime.ToString("yyyy-MM-dd 00:00:00"))
                adap.SelectCommand.Parameters.AddWithValue("@EndDate", frm.txtEndDate.DateTime.ToString("yyyy-MM-dd 23:59:59"))
                Dim dt As New DataTable
                ' The connection is opened before Fill, and Fill leaves an already-open connection
                ' open, so the Finally below closes it.
                conn.Open()
                Try
                    adap.Fill(dt)
                Finally
                    conn.Close()
                End Try
                dgvReport.Columns.Clear()
                ' Binding to DefaultView rather than the table itself. The report's rows and
                ' columns are the same either way.
                dgReport.DataSource = dt.DefaultView

            Catch ex As Exception
                If ex.Message.Contains("Timeout") Then
                    MessageBox.Show("İşlem zaman aşımına uğradı. Lütfen tarih arama kriterlerini gözden geçirip tekrar deneyin.", "Zaman Aşımı")
                Else
                    MessageBox.Show(ex.ToString, "Hata")
                End If
            End Try
            ' Runs after both success and handled errors, as in the work report.
            waitFrm.Close()
        End If
    End Sub

End Class
