' Builds three reports for the main form's grid: a count of each agent's customers by the status
' of their latest note, a per-agent call and promise summary, and per-trunk inbound and outbound
' call totals. Each button handler runs the same flow: it shows a ReportFilter dialog with both
' dates set to today, shows a WaitForm, queries MySQL for whole days from the start date's
' midnight to the end date's 23:59:59, then binds a DataTable to dgReport. The agent status report
' reshapes its grouped rows through PivotTable. Under Option Compare Text, string comparisons such
' as the "00:00:00" checks ignore case.
Option Compare Text

Imports MySql.Data.MySqlClient
Imports Serilog

Partial Public Class frmMain
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Agent status report: one row per agent, one column per note status, each cell holding how
    ''' many customers have that status on their latest note.
    ''' </summary>
    Private Sub btnAgentPortfoy_Click(sender As Object, e As EventArgs) Handles btnAgentPortfoy.Click
        ' The previous report is removed first, so the grid stays empty if the dialog is cancelled
        ' or the query fails.
        dgReport.DataSource = Nothing
        Dim frmfl As New ReportFilter
        frmfl.txtStartDate.DateTime = Now()
        frmfl.txtEndDate.DateTime = Now()
        If frmfl.ShowDialog = DialogResult.OK Then
            If frmfl.txtStartDate.Text <> "" And frmfl.txtEndDate.Text <> "" Then
                ' DoEvents lets the closed dialog repaint and the wait form draw before the query
                ' blocks the UI thread; the second call after Show is what makes the label
                ' visible.
                Application.DoEvents()
                Dim wForm As New WaitForm
                wForm.lblmsg.Text = "Rapor Oluşturuluyor... Lütfen Bekleyiniz."
                wForm.Show()
                Application.DoEvents()
                Try
                    Dim conf As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                    Dim sqlConnection1 As New MySqlConnection("server=" & conf.ServerIp & ";user=asistan;database=phonebook;port=" & conf.SqlServerPort & ";Connection Timeout=60000;password=YOUR_DB_PASSWORD;Character Set=latin5")

                    ' The correlated subquery keeps a note only if it is the customer's
                    ' highest-RecId note of NoteType 0. Each customer therefore counts once, by
                    ' its latest such note, and only when that note falls in the range. Agent is
                    ' "number-name", and the result columns are Durum(0), Agent(1) and Total(2),
                    ' in the order PivotTable is given below.
                    Dim sSqlstmt As String = "SELECT Report.Status Durum,Report.Agent Agent,Count(*) Total FROM  (Select Cn.CustomerId,CONCAT(Cast(Cn.AgentNumber as CHAR),'-',Cn.Agent) as Agent,Cn.Status From Customers C Inner Join CustomerNotes Cn on C.RecId=Cn.CustomerId Where Cn.CreatedDate >= @StartDate and Cn.CreatedDate <= @EndDate and Cn.RecId = (SELECT SCn.RecId FROM CustomerNotes SCn WHERE SCn.NoteType=0 and SCn.CustomerId = Cn.CustomerId ORDER BY SCn.RecId DESC Limit 1)) Report Group by Report.Status,Report.Agent;"
                    Dim DBAdapter1 As New MySqlDataAdapter(sSqlstmt, sqlConnection1)
                    DBAdapter1.SelectCommand.CommandTimeout = 60000
                    ' Dates go in as text bounds for whole days, so a start and end on the same
                    ' day cover 00:00:00 through 23:59:59 of that day.
                    DBAdapter1.SelectCommand.Parameters.AddWithValue("@StartDate", frmfl.txtStartDate.DateTime.ToString("yyyy-MM-dd 00:00:00"))
                    DBAdapter1.SelectCommand.Parameters.AddWithValue("@EndDate", frmfl.txtEndDate.DateTime.ToString("yyyy-MM-dd 23:59:59"))
                    Dim DBDS1 As New DataSet
                    ' Fill opens and closes the connection itself, so it is never opened
                    ' explicitly here.
                    DBAdapter1.Fill(DBDS1)

                    ' Clearing the view's columns lets the grid build new ones for the new table's
                    ' shape instead of keeping the previous report's columns.
                    dgvReport.Columns.Clear()
                    ' Status becomes the column header, Agent the row label and Total the cell
                    ' value.
                    dgReport.DataSource = PivotTable(DBDS1.Tables(0), 0, 1, 2)

                Catch ex As Exception
                    ' On failure the error is logged and the grid stays empty; the wait form is
                    ' closed below either way.
                    log.WriteLog("AgentReport", "", ex.ToString())
                End Try
                wForm.Close()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Turns a long table into a wide one in three passes over the same rows: create columns,
    ''' create rows, then fill cells. Column order follows the first appearance of each header
    ''' value.
    ''' </summary>
    Private Function PivotTable(ByVal oldTable As DataTable, ByVal headerCol As Integer, ByVal leftCol As Integer, ByVal valCol As Integer) As DataTable
        Dim oColPivot As New DataTable
        ' The row-label column takes its name from the source's leftCol column; it is untyped, so
        ' labels are stored as text.
        oColPivot.Columns.Add(oldTable.Columns.Item(leftCol).ColumnName)
        Dim pk(1) As DataColumn
        pk(0) = oColPivot.Columns.Item(0)
        ' The key on the row-label column lets Rows.Find locate an agent's row and makes a second
        ' Add of the same label throw.
        oColPivot.PrimaryKey = pk

        For Each oRowNewCol As DataRow In oldTable.Rows
            ' A null header value gets the fixed column "Boş" instead. Every new column defaults
            ' to 0, so an agent with no rows for a status shows zero rather than an empty cell.
            If Not oRowNewCol.Item(headerCol) Is DBNull.Value Then
                If Not oColPivot.Columns.Contains(oRowNewCol.Item(headerCol)) Then
                    oColPivot.Columns.Add(oRowNewCol.Item(headerCol)).DefaultValue = 0
                End If
            Else
                If Not oColPivot.Columns.Contains("Boş") Then
                    oColPivot.Columns.Add("Boş").DefaultValue = 0
                End If
            End If
        Next
        ' One Add per source row. Repeats of a label break the key and throw, and the empty Catch
        ' swallows that. With rows (A,"1001-Ali",5) and (B,"1001-Ali",3), only the first Add
        ' succeeds and one row results.
        For Each oRowNewRow As DataRow In oldTable.Rows
            Try
                oColPivot.Rows.Add(oRowNewRow.Item(leftCol))
            Catch
            End Try
        Next
        For Each oRowHeader As DataRow In oldTable.Rows
            Try
                If Not oRowHeader.Item(headerCol) Is DBNull.Value Then
                    ' Looks up the agent's row and writes the count into the status column:
                    ' (2,"1001-Ali",7) sets row "1001-Ali", column "2" to 7. The source query
                    ' groups by status and agent, so each cell is written at most once. Any
                    ' failure skips only that cell.
                    oColPivot.Rows.Find(oRowHeader.Item(leftCol)).Item(oRowHeader.Item(headerCol)) = oRowHeader.Item(valCol)
                Else
                    oColPivot.Rows.Find(oRowHeader.Item(leftCol)).Item("Boş") = oRowHeader.Item(valCol)
                End If
            Catch
            End Try
        Next
        Return oColPivot
    End Function

    ''' <summary>
    ''' Per-agent activity report that combines note counts, call-detail records and payment
    ''' promises for the date range into one row per active extension.
    ''' </summary>
    Private Sub btnAgentAramaReport_Click(sender As Object, e As EventArgs) Handles btnAgentAramaReport.Click
        dgReport.DataSource = Nothing
        Dim frmfl As New ReportFilter
        frmfl.txtStartDate.DateTime = Now()
        frmfl.txtEndDate.DateTime = Now()
        If frmfl.ShowDialog = DialogResult.OK Then
            If frmfl.txtStartDate.Text <> "" And frmfl.txtEndDate.Text <> "" Then
                Application.DoEvents()
                Dim wForm As New WaitForm
                wForm.lblmsg.Text = "Rapor Oluşturuluyor... Lütfen Bekleyiniz."
                wForm.Show()
                Application.DoEvents()
                Try
                    ' Count columns are typed integers so the grid can sort and format them
                    ' numerically. The duration columns are text because SEC_TO_TIME returns a
                    ' time value already shaped as hh:mm:ss.
                    Dim dtc As New DataTable
                    dtc.Columns.Add("Agent")
                    dtc.Columns.Add("customercount", System.Type.GetType("System.Int32"))
                    dtc.Columns.Add("callcounttotalbilled", System.Type.GetType("System.Int32"))
                    dtc.Columns.Add("connectcount", System.Type.GetType("System.Int32"))
                    dtc.Columns.Add("callcounttotal", System.Type.GetType("System.Int32"))
                    dtc.Columns.Add("promisecount", System.Type.GetType("System.Int32"))
                    dtc.Columns.Add("promisesum", System.Type.GetType("System.Int64"))
                    dtc.Columns.Add("inouttotalavg", System.Type.GetType("System.String"))
                    dtc.Columns.Add("inouttotalsum", System.Type.GetType("System.String"))

                    Dim conf As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                    Dim sqlConnection1 As New MySqlConnection("server=" & conf.ServerIp & ";user=asistan;database=phonebook;port=" & conf.SqlServerPort & ";Connection Timeout=3000;password=YOUR_DB_PASSWORD;Character Set=latin5")

                    ' Starts from asterisk.users and left joins each aggregate by extension, so
                    ' agents with no activity still appear with nulls. Billed calls need
                    ' billsec>0. Total attempts need only duration>0, and outbound attempts also
                    ' count Busy results. Inbound calls are matched on dst, outbound on src over
                    ' SIP channels, and the outside party's number must be longer than 6
                    ' characters. The average divides by how many of inavg and outavg exist: 60
                    ' and 120 give 180/2=90, shown as 00:01:30. 60 alone gives 60/1. Neither gives
                    ' 0/GREATEST(0,1)=0.
                    Dim sString As String = "select CONCAT(extension,'-',name) extension, " &
                                            "customercount," &
                                            "(IFNULL(incountbilled,0)+IFNULL(outcountbilled,0)) callcounttotalbilled," &
                                            "connectcount," &
                                            "(IFNULL(incounttotal,0) + IFNULL(outcounttotal,0)) callcounttotal," &
                                            "promisecount," &
                                            "promisesum," &
                                            "SEC_TO_TIME((IFNULL(inavg,0)+IFNULL(outavg,0))/GREATEST((inavg IS NOT NULL)+(outavg IS NOT NULL),1)) inouttotalavg," &
                                            "SEC_TO_TIME(IFNULL(insum,0)+IFNULL(outsum,0)) inouttotalsum " &
                                            "from asterisk.users usr " &
                                            "left join (select count(*) connectcount,count(DISTINCT FileAccount) customercount,AgentNumber from CustomerNotes Where NoteType<>2 and CreatedDate >= @StartDate and CreatedDate <= @EndDate Group By AgentNumber) Notes on usr.extension = Notes.AgentNumber " &
                                            "left join (select count(*) incountbilled,sum(billsec) insum,avg(billsec) inavg,dst  from asteriskcdrdb.cdr where calldate >= @StartDate and calldate <= @EndDate and  billsec>0 and lastapp = 'Dial' and length(" &
                                            "src)>6 Group By dst) inbound on usr.extension = inbound.dst  " &
                                            "left join (select count(*) outcountbilled,sum(billsec) outsum,avg(billsec) outavg,src from asteriskcdrdb.cdr where calldate >= @StartDate and calldate <= @EndDate and billsec>0 and lastapp = 'Dial' and length(dst)>6 and channel like 'SIP/%' Group By " &
                                            "src) outbound  on usr.extension = outbound.src  " &
                                            "left join (select count(*) promisecount,sum(PromiseValue) promisesum,AgentNumber from CustomerPromises Where CreatedDate >= @StartDate and CreatedDate <= @EndDate Group By AgentNumber) Promise on usr.extension = Promise.AgentNumber " &
                                            "left join (select count(*) incounttotal,dst  from asteriskcdrdb.cdr  where calldate >= @StartDate and calldate <= @EndDate and duration>0 and lastapp = 'Dial' and length(src)>6 Group By dst) inboundtotal  on usr.extension = inboundtotal.dst  " &
                                            "left join (select count(*) outcounttotal,src from asteriskcdrdb.cdr  where calldate >= @StartDate and calldate <= @EndDate and duration>0 and ((lastapp = 'Dial' or lastapp = 'Busy') or (lastapp = 'NoOp' and disposition='BUSY'))  and " &
                                            "length(dst)>6 and channel like 'SIP/%' Group By src) outboundtotal  on usr.extension = outboundtotal.src  Where length(extension) >=3 Group By extension,name"

                    Dim cmd = New MySqlCommand(sString, sqlConnection1)
                    cmd.CommandTimeout = 60000
                    ' Every subquery reads the same two parameters, so one pair of whole-day
                    ' bounds applies to notes, calls and promises alike.
                    cmd.Parameters.AddWithValue("@StartDate", frmfl.txtStartDate.DateTime.ToString("yyyy-MM-dd 00:00:00"))
                    cmd.Parameters.AddWithValue("@EndDate", frmfl.txtEndDate.DateTime.ToString("yyyy-MM-dd 23:59:59"))

                    ' The connection is opened explicitly because a data reader, unlike Fill,
                    ' needs an open connection.
                    sqlConnection1.Open()
                    Dim rd As MySqlDataReader = cmd.ExecuteReader()
                    Do While rd.Read()
                        Try
                            ' A row is kept only if some metric is non-zero or some duration
                            ' differs from "00:00:00", which drops the idle extensions the left
                            ' joins bring in. Each value passes through ChkNullToNumber or
                            ' ChkNullString with a fallback, since agents without matching rows
                            ' return nulls.
                            If ChkNullToNumber(rd("customercount"), 0) > 0 Or
                                ChkNullToNumber(rd("callcounttotalbilled"), 0) > 0 Or
                                ChkNullToNumber(rd("connectcount"), 0) > 0 Or
                                ChkNullToNumber(rd("callcounttotal"), 0) > 0 Or
                                ChkNullToNumber(rd("promisecount"), 0) > 0 Or
                                ChkNullToNumber(rd("promisesum"), 0) > 0 Or
                                 ChkNullString(rd("inouttotalavg"), "") <> "00:00:00" Or
                                 ChkNullString(rd("inouttotalsum"), "") <> "00:00:00" Then
                                ' Values are added by position and must follow the column order
                                ' declared above: label, six counts, average, sum.
                                dtc.Rows.Add(ChkNullString(rd("extension"), ""),
                                         ChkNullToNumber(rd("customercount"), 0),
                                         ChkNullToNumber(rd("callcounttotalbilled"), 0),
                                         ChkNullToNumber(rd("connectcount"), 0),
                                         ChkNullToNumber(rd("callcounttotal"), 0),
                                         ChkNullToNumber(rd("promisecount"), 0),
                                         ChkNullToNumber(rd("promisesum"), 0),
                                         ChkNullString(rd("inouttotalavg"), ""),
                                         ChkNullString(rd("inouttotalsum"), ""))
                            End If
                        Catch ex As Exception
                            ' A bad row is logged under its own key and the loop goes on, so one
                            ' row cannot stop the rest of the report.
                            log.WriteLog("AgentReportAgent", "", ex.ToString())
                        End Try
                    Loop
                    sqlConnection1.Close()

                    ' Columns are renamed only after filling, since the code above refers to the
                    ' short names. The grid uses these names as headers, and the formatting below
                    ' looks them up by the new names.
                    dtc.Columns("customercount").ColumnName = "Benzersiz Müşteri"
                    dtc.Columns("callcounttotalbilled").ColumnName = "Toplam Görüşme Adedi"
                    dtc.Columns("connectcount").ColumnName = "Görüşme Notu"
                    dtc.Columns("callcounttotal").ColumnName = "Toplam Arama Adedi"
                    dtc.Columns("promisecount").ColumnName = "Alınan Ödeme Sözü Adedi"
                    dtc.Columns("promisesum").ColumnName = "Alınan Ödeme Sözü Tutarı"
                    dtc.Columns("inouttotalavg").ColumnName = "Toplam Görüşme Ortalaması"
                    dtc.Columns("inouttotalsum").ColumnName = "Toplam Görüşme Süresi"

                    ' The grid's columns are created when the table is bound, so the Columns("…")
                    ' lookups below only work after this assignment.
                    dgvReport.Columns.Clear()
                    dgReport.DataSource = dtc
                    ' "#,##0" adds thousands separators and drops decimals on the count and amount
                    ' columns; the two duration columns are text and keep their own format.
                    dgvReport.Columns("Benzersiz Müşteri").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    dgvReport.Columns("Benzersiz Müşteri").DisplayFormat.FormatString = "#,##0"
                    dgvReport.Columns("Toplam Görüşme Adedi").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    dgvReport.Columns("Toplam Görüşme Adedi").DisplayFormat.FormatString = "#,##0"
                    dgvReport.Columns("Görüşme Notu").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    dgvReport.Columns("Görüşme Notu").DisplayFormat.FormatString = "#,##0"
                    dgvReport.Columns("Toplam Arama Adedi").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    dgvReport.Columns("Toplam Arama Adedi").DisplayFormat.FormatString = "#,##0"
                    dgvReport.Columns("Alınan Ödeme Sözü Adedi").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    dgvReport.Columns("Alınan Ödeme Sözü Adedi").DisplayFormat.FormatString = "#,##0"
                    dgvReport.Columns("Alınan Ödeme Sözü Tutarı").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    dgvReport.Columns("Alınan Ödeme Sözü Tutarı").DisplayFormat.FormatString = "#,##0"
                Catch ex As Exception
                    log.WriteLog("AgentReport", "", ex.ToString())
                End Try
                wForm.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Per-trunk report: lists every trunk, then runs one inbound and one outbound aggregate query
    ''' for each trunk and keeps the trunks that carried calls.
    ''' </summary>
    Private Sub btnTrunkReport_Click(sender As Object, e As EventArgs) Handles btnTrunkReport.Click
        dgReport.DataSource = Nothing
        Dim frmfl As New ReportFilter
        frmfl.txtStartDate.DateTime = Now()
        frmfl.txtEndDate.DateTime = Now()
        If frmfl.ShowDialog = DialogResult.OK Then
            If frmfl.txtStartDate.Text <> "" And frmfl.txtEndDate.Text <> "" Then
                Application.DoEvents()
                Dim wForm As New WaitForm
                wForm.lblmsg.Text = "Rapor Oluşturuluyor... Lütfen Bekleyiniz."
                wForm.Show()
                Application.DoEvents()
                Try

                    ' Counts are integers. Durations are text built below as
                    ' hours:minutes:seconds, with hours able to go past 24.
                    Dim dtc As New DataTable
                    dtc.Columns.Add("Trunk")
                    dtc.Columns.Add("incount", System.Type.GetType("System.Int32"))
                    dtc.Columns.Add("insum", System.Type.GetType("System.String"))
                    dtc.Columns.Add("inavg", System.Type.GetType("System.String"))
                    dtc.Columns.Add("outcount", System.Type.GetType("System.Int32"))
                    dtc.Columns.Add("outsum", System.Type.GetType("System.String"))
                    dtc.Columns.Add("outavg", System.Type.GetType("System.String"))

                    Dim conf As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                    Dim sqlConnection1 As New MySqlConnection("server=" & conf.ServerIp & ";user=asistan;database=phonebook;port=" & conf.SqlServerPort & ";Connection Timeout=3000;password=YOUR_DB_PASSWORD;Character Set=latin5")
                    ' Each trunk becomes "tech/channelid", the prefix its CDR channel names start
                    ' with; the queries below match it with LIKE.
                    Dim sString As String = "select CONCAT(t.tech,'/',t.channelid) Trunk from asterisk.trunks t"

                    Dim cmd = New MySqlCommand(sString, sqlConnection1)
                    cmd.CommandTimeout = 60000
                    cmd.Parameters.AddWithValue("@StartDate", frmfl.txtStartDate.DateTime.ToString("yyyy-MM-dd 00:00:00"))
                    cmd.Parameters.AddWithValue("@EndDate", frmfl.txtEndDate.DateTime.ToString("yyyy-MM-dd 23:59:59"))

                    ' This connection stays open while the trunk list is read. Each per-trunk
                    ' query opens its own connection because a MySQL connection cannot run a
                    ' second command while a reader is open on it.
                    sqlConnection1.Open()
                    Try
                    Dim rd As MySqlDataReader = cmd.ExecuteReader()
                    Do While rd.Read()
                        Dim inttmp As Integer
                        Dim insum As String = ""
                        Dim inavg As String = ""
                        Dim sqlConnectionin As New MySqlConnection("server=" & conf.ServerIp & ";user=asistan;database=phonebook;port=" & conf.SqlServerPort & ";Connection Timeout=3000;password=YOUR_DB_PASSWORD;Character Set=latin5")
                        ' ct is the leg that arrived on the trunk, and ci is the answered Dial leg
                        ' it was passed to. The two are paired when ct.dstchannel and ci.channel
                        ' match once each loses its last character, for example "X;1" and "X;2"
                        ' both become "X;".
                        Dim sStringin As String = "select count(*) incount,sum(ci.billsec) insum,avg(ci.billsec) inavg " &
                                                  "from asteriskcdrdb.cdr ct inner join asteriskcdrdb.cdr ci on left(ct.dstchannel, char_length(ct.dstchannel) - 1)  = left(ci.channel, char_length(ci.channel) - 1) " &
                                                  "where ct.calldate >= @StartDate and ct.calldate <= @EndDate and ci.billsec>0 and ci.lastapp='Dial' and ct.channel like CONCAT(@Trunk,'%') "

                        Dim cmdin = New MySqlCommand(sStringin, sqlConnectionin)

                        cmdin.Parameters.AddWithValue("@StartDate", frmfl.txtStartDate.DateTime.ToString("yyyy-MM-dd 00:00:00"))
                        cmdin.Parameters.AddWithValue("@EndDate", frmfl.txtEndDate.DateTime.ToString("yyyy-MM-dd 23:59:59"))
                        ' The trunk name is bound as a parameter, and CONCAT(@Trunk,'%') turns it
                        ' into a prefix match on the channel.
                        cmdin.Parameters.AddWithValue("@Trunk", rd("Trunk"))

                        sqlConnectionin.Open()
                        Try
                        Dim rdin As MySqlDataReader = cmdin.ExecuteReader()
                        ' An aggregate without GROUP BY always returns one row. With no matches
                        ' the count is 0 and the sum and average fall back to 0, giving
                        ' "000:00:00".
                        If rdin.Read() Then
                            inttmp = ChkNullToNumber(rdin("incount"), 0)
                            ' TimeSpan's Hours wraps at 24, so whole days are added back as hours.
                            ' 90061 seconds is 1 day 01:01:01 and shows as "025:01:01". "000" pads
                            ' the hours to at least three digits.
                            Dim ts As New TimeSpan(0, 0, ChkNullToNumber(rdin("insum"), 0))
                            Dim hrs As Integer = ts.Hours + ts.Days * 24
                            insum = String.Format("{0}:{1}:{2}", hrs.ToString("000"), ts.Minutes.ToString("00"), ts.Seconds.ToString("00"))
                            Dim tsa As New TimeSpan(0, 0, ChkNullToNumber(rdin("inavg"), 0))
                            Dim hrsa As Integer = tsa.Hours + tsa.Days * 24
                            inavg = String.Format("{0}:{1}:{2}", hrsa.ToString("000"), tsa.Minutes.ToString("00"), tsa.Seconds.ToString("00"))
                        End If
                        Finally
                        ' Finally closes the inbound connection even when the query throws, before
                        ' the outbound query opens its own.
                        sqlConnectionin.Close()
                        End Try
                        Dim outtmp As Integer
                        Dim outsum As String = ""
                        Dim outavg As String = ""
                        Dim sqlConnectionout As New MySqlConnection("server=" & conf.ServerIp & ";user=asistan;database=phonebook;port=" & conf.SqlServerPort & ";Connection Timeout=3000;password=YOUR_DB_PASSWORD;Character Set=latin5")
                        ' Outbound calls are answered CDR rows whose destination channel starts
                        ' with the trunk prefix.
                        Dim sStringout As String = "select count(*) outcount,sum(billsec) outsum,avg(billsec) outavg " &
                                                  "from asteriskcdrdb.cdr " &
                                                  "where calldate >= @StartDate and calldate <= @EndDate and billsec>0 and dstchannel like CONCAT(@Trunk,'%')"
                        Dim cmdout = New MySqlCommand(sStringout, sqlConnectionout)

                        cmdout.Parameters.AddWithValue("@StartDate", frmfl.txtStartDate.DateTime.ToString("yyyy-MM-dd 00:00:00"))
                        cmdout.Parameters.AddWithValue("@EndDate", frmfl.txtEndDate.DateTime.ToString("yyyy-MM-dd 23:59:59"))
                        cmdout.Parameters.AddWithValue("@Trunk", rd("Trunk"))

                        sqlConnectionout.Open()
                        Try
                        Dim rdout As MySqlDataReader = cmdout.ExecuteReader()
                        If rdout.Read() Then
                            outtmp = ChkNullToNumber(rdout("outcount"), 0)
                            ' Same formatting as inbound: 3725 seconds gives "001:02:05".
                            Dim ts As New TimeSpan(0, 0, ChkNullToNumber(rdout("outsum"), 0))
                            Dim hrs As Integer = ts.Hours + ts.Days * 24
                            outsum = String.Format("{0}:{1}:{2}", hrs.ToString("000"), ts.Minutes.ToString("00"), ts.Seconds.ToString("00"))

                            Dim tsa As New TimeSpan(0, 0, ChkNullToNumber(rdout("outavg"), 0))
                            Dim hrsa As Integer = tsa.Hours + tsa.Days * 24
                            outavg = String.Format("{0}:{1}:{2}", hrsa.ToString("000"), tsa.Minutes.ToString("00"), tsa.Seconds.ToString("00"))
                        End If
                        Finally
                        sqlConnectionout.Close()
                        End Try
                        ' Trunks with no inbound and no outbound calls in the range are left out
                        ' of the report.
                        If inttmp > 0 Or outtmp > 0 Then
                            dtc.Rows.Add(rd("Trunk"), inttmp, insum, inavg, outtmp, outsum, outavg)
                        End If
                    Loop
                    Finally
                    ' The outer Finally closes the trunk-list connection even if a per-trunk query
                    ' fails. The exception then reaches the outer Catch, and the grid stays empty.
                    sqlConnection1.Close()
                    End Try

                    dtc.Columns("Trunk").ColumnName = "Çıkış Hattı"
                    dtc.Columns("incount").ColumnName = "Gelen Arama Toplamı"
                    dtc.Columns("insum").ColumnName = "Gelen Arama Toplam Süresi"
                    dtc.Columns("inavg").ColumnName = "Gelen Arama Ortalama Süresi"
                    dtc.Columns("outcount").ColumnName = "Giden Arama Toplamı"
                    dtc.Columns("outsum").ColumnName = "Giden Arama Toplam Süresi"
                    dtc.Columns("outavg").ColumnName = "Giden Arama Ortalama Süresi"

                    ' No display formatting is set here, since counts are plain integers and
                    ' durations are already text.
                    dgvReport.Columns.Clear()
                    dgReport.DataSource = dtc
                Catch ex As Exception
                    log.WriteLog("TrunkReport", "", ex.ToString())
                End Try
                wForm.Close()
            End If
        End If
    End Sub

End Class
