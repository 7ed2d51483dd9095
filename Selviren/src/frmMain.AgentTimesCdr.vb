' Builds three on-demand reports for the main form from a MySQL server whose address and port come
' from the settings service. The agent-times report asks for a date range through ReportFilter and
' lists extensions from asterisk.users. For each extension it runs three aggregate CDR queries,
' formats the counts and durations, and binds the collected table to dgReport. The calls report
' fills the same grid from one statement whose correlated subqueries count CustomerNotes outcomes
' per extension. The CDR button filters raw call records by the form's own date boxes and an
' optional phone number into dgCdr; every handler shows a WaitForm meanwhile and reports timeouts
' apart from other errors.
Option Compare Text

Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrintingLinks
Imports MySql.Data.MySqlClient
Imports Serilog
Imports Serilog.Context

Partial Public Class frmMain
    Inherits DevExpress.XtraEditors.XtraForm

#Region "OtomasyonIslemleri"

#End Region
#Region "Raporlama"

    ''' <summary>
    ''' Produces one row per extension that had at least one incoming or outgoing call in the chosen
    ''' range. Each row comes from three queries, for incoming, outgoing and combined calls, each on
    ''' its own short-lived connection. The range always covers whole days: the start date is sent
    ''' as 00:00:00 and the end date as 23:59:59, so picking today for both dates covers the full
    ''' current day.
    ''' </summary>
    Private Sub btnReportAgentTimes_Click(sender As Object, e As EventArgs) Handles btnReportAgentTimes.Click
        dgReport.DataSource = Nothing
        Dim frmFilter As New ReportFilter()
        ' Both dates default to today, so confirming the dialog without changes reports on the
        ' current day only.
        frmFilter.txtStartDate.DateTime = Now
        frmFilter.txtEndDate.DateTime = Now

        If frmFilter.ShowDialog() = DialogResult.OK Then
            ' This parses as (Text = "") = False, so it is true only when both date boxes hold
            ' text; otherwise the handler silently does nothing.
            If frmFilter.txtStartDate.Text = "" = False And frmFilter.txtEndDate.Text = "" = False Then
                ' DoEvents before and after Show lets the wait form paint before the blocking
                ' database work starts on the UI thread.
                Application.DoEvents()
                Dim frmWait = New WaitForm()
                frmWait.lblmsg.Text = "Rapor Oluşturuluyor... Lütfen Bekleyiniz."
                frmWait.Show()
                Application.DoEvents()

                Try


                    ' The row array added for each agent is positional, so the order of these Add
                    ' calls must match the order of values in that array.
                    Dim dtReport As New DataTable
                    dtReport.Columns.Add("Agent")
                    dtReport.Columns.Add("incount", Type.GetType("System.Int32"))
                    dtReport.Columns.Add("insum", Type.GetType("System.String"))
                    dtReport.Columns.Add("inavg", Type.GetType("System.String"))
                    dtReport.Columns.Add("outcount", Type.GetType("System.Int32"))
                    dtReport.Columns.Add("outsum", Type.GetType("System.String"))
                    dtReport.Columns.Add("outavg", Type.GetType("System.String"))
                    dtReport.Columns.Add("inoutcount", Type.GetType("System.Int32"))
                    dtReport.Columns.Add("inoutsum", Type.GetType("System.String"))
                    dtReport.Columns.Add("inoutavg", Type.GetType("System.String"))
                    ' Columns are renamed to Turkish captions after creation; these names become
                    ' the grid headers once the view's columns are cleared and regenerated from
                    ' this table.
                    dtReport.Columns("incount").ColumnName = "Gelen Arama Sayısı"
                    dtReport.Columns("insum").ColumnName = "Gelen Arama Süresi"
                    dtReport.Columns("inavg").ColumnName = "Gelen Ort. Arama Süresi"
                    dtReport.Columns("outcount").ColumnName = "Giden Arama Sayısı"
                    dtReport.Columns("outsum").ColumnName = "Giden Arama Süresi"
                    dtReport.Columns("outavg").ColumnName = "Giden Ort. Arama Süresi"
                    dtReport.Columns("inoutcount").ColumnName = "Toplam Görüşme Sayısı"
                    dtReport.Columns("inoutsum").ColumnName = "Toplam Konuşma Süresi"
                    dtReport.Columns("inoutavg").ColumnName = "Ort. Konuşma Süresi"

                    Dim config = Model.Servis.AyarServis.SelvirenAyarlarınıOku()

                    Dim pdcon As New MySqlConnection("server=" + config.ServerIp + ";user=asistan;database=phonebook;port=" & config.SqlServerPort & ";Connection Timeout=3000;password=YOUR_DB_PASSWORD;Character Set=latin5")
                    ' Only extensions longer than two characters are reported; shorter entries in
                    ' asterisk.users are skipped.
                    Dim sqrun As String = "select extension,name from asterisk.users where  Length(extension)>2"
                    Dim da As New MySql.Data.MySqlClient.MySqlDataAdapter(sqrun, pdcon)
                    da.SelectCommand.CommandTimeout = 60000
                    da.SelectCommand.Parameters.AddWithValue("@StartDate", frmFilter.txtStartDate.DateTime.ToString("yyyy-MM-dd 00:00:00"))
                    da.SelectCommand.Parameters.AddWithValue("@EndDate", frmFilter.txtEndDate.DateTime.ToString("yyyy-MM-dd 23:59:59"))
                    Dim dt As New DataTable
                    ' Fill opens the closed connection itself and closes it again after reading
                    ' the extension list.
                    da.Fill(dt)
                    Dim incount As Integer = 0

                    ' DoEvents per extension keeps the window responsive while the three queries
                    ' run for each one.
                    For Each dtr As DataRow In dt.Rows
                        Application.DoEvents()
                        Dim insum As String = ""
                        Dim inavg As String = ""
                        ' Each query has its own Using block, so its connection is disposed at End
                        ' Using even when the query throws.
                        Using conin = New MySqlConnection("server=" + config.ServerIp + ";user=asistan;database=phonebook;port=" & config.SqlServerPort & ";Connection Timeout=3000;password=YOUR_DB_PASSWORD;Character Set=latin5")
                        Dim runin As String = "select count(*) incount,sum(duration) insum,avg(duration) inavg  from asteriskcdrdb.cdr "
                        ' Incoming means an external caller (src longer than 6 characters) whose
                        ' destination channel name starts with "SIP/", the extension and "-".
                        runin += " where calldate >= @StartDate and calldate <= @EndDate and duration>0 and lastapp = 'Dial' and length(src)>6 and dstchannel like CONCAT('SIP/' , @id , '-%')"
                        Dim cmdin As New MySqlCommand(runin, conin)
                        cmdin.Parameters.AddWithValue("@StartDate", frmFilter.txtStartDate.DateTime.ToString("yyyy-MM-dd 00:00:00"))
                        cmdin.Parameters.AddWithValue("@EndDate", frmFilter.txtEndDate.DateTime.ToString("yyyy-MM-dd 23:59:59"))
                        ' The extension is spliced into the LIKE pattern by CONCAT, so extension
                        ' 201 gives 'SIP/201-%'. That pattern matches SIP/201-00000a1f but not
                        ' SIP/2010-..., because the dash must follow the extension directly.
                        cmdin.Parameters.AddWithValue("@id", dtr("extension"))

                        conin.Open()
                        Dim drin As MySqlDataReader = cmdin.ExecuteReader()
                        ' count(*) without GROUP BY always returns exactly one row, so Read
                        ' succeeds and the values are refreshed for every extension. sum and avg
                        ' come back NULL when nothing matches, and ChkNullToNumber is given 0 as
                        ' the fallback for them.
                        If drin.Read() Then
                            incount = publicitems.ChkNullToNumber(drin("incount"), 0)
                            publicitems.ChkNullToNumber(drin("insum"), 0)
                            publicitems.ChkNullToNumber(drin("inavg"), 0)
                            ' TimeSpan is built from whole seconds, and hours plus days times 24
                            ' gives total hours without wrapping at a day. For example, 90061
                            ' seconds is 1 day 1:01:01 and prints as "25:01:01", while 125 seconds
                            ' prints as "0:02:05".
                            Dim ts As New TimeSpan(0, 0, publicitems.ChkNullToNumber(drin("insum"), 0))
                            insum = String.Format("{0}:{1}:{2}", (ts.Hours + (ts.Days * 24)).ToString("##0"), ts.Minutes.ToString("00"), ts.Seconds.ToString("00"))
                            Dim ts1 = New TimeSpan(0, 0, publicitems.ChkNullToNumber(drin("inavg"), 0))
                            inavg = String.Format("{0}:{1}:{2}", (ts1.Hours + (ts1.Days * 24)).ToString("##0"), ts1.Minutes.ToString("00"), ts1.Seconds.ToString("00"))
                        End If
                        End Using

                        Dim outsum As String = ""
                        Dim outavg As String = ""
                        Dim outcount As Integer
                        Using conout = New MySqlConnection("server=" + config.ServerIp + ";user=asistan;database=phonebook;port=" & config.SqlServerPort & ";Connection Timeout=3000;password=YOUR_DB_PASSWORD;Character Set=latin5")
                        Dim runout As String = "select count(*) outcount,sum(duration) outsum,avg(duration) outavg from asteriskcdrdb.cdr"
                        ' Outgoing means an external number (dst longer than 6 characters) dialled
                        ' from a channel whose name starts with "SIP/", the extension and "-".
                        runout += " where calldate >= @StartDate and calldate <= @EndDate and duration>0 and lastapp = 'Dial' and length(dst)>6 and channel like CONCAT('SIP/' , @id , '-%')"
                        Dim cmdout As New MySqlCommand(runout, conout)
                        cmdout.Parameters.AddWithValue("@StartDate", frmFilter.txtStartDate.DateTime.ToString("yyyy-MM-dd 00:00:00"))
                        cmdout.Parameters.AddWithValue("@EndDate", frmFilter.txtEndDate.DateTime.ToString("yyyy-MM-dd 23:59:59"))
                        cmdout.Parameters.AddWithValue("@id", dtr("extension"))
                        conout.Open()
                        Dim drout As MySqlDataReader = cmdout.ExecuteReader()
                        If drout.Read() Then
                            outcount = publicitems.ChkNullToNumber(drout("outcount"), 0)
                            publicitems.ChkNullToNumber(drout("outsum"), 0)
                            publicitems.ChkNullToNumber(drout("outavg"), 0)
                            Dim ts2 As New TimeSpan(0, 0, publicitems.ChkNullToNumber(drout("outsum"), 0))
                            outsum = String.Format("{0}:{1}:{2}", (ts2.Hours + (ts2.Days * 24)).ToString("##0"), ts2.Minutes.ToString("00"), ts2.Seconds.ToString("00"))
                            Dim ts3 As New TimeSpan(0, 0, publicitems.ChkNullToNumber(drout("outavg"), 0))
                            outavg = String.Format("{0}:{1}:{2}", (ts3.Hours + (ts3.Days * 24)).ToString("##0"), ts3.Minutes.ToString("00"), ts3.Seconds.ToString("00"))
                        End If
                        End Using

                        ' The combined figures use billsec instead of duration, so they count
                        ' billed talk time and only calls with billsec above zero.
                        Dim inoutcount As Integer = 0
                        Dim inoutsum As String = 0
                        Dim inoutavg As String = 0

                        Using conInOut = New MySqlConnection("server=" + config.ServerIp + ";user=asistan;database=phonebook;port=" & config.SqlServerPort & ";Connection Timeout=3000;password=YOUR_DB_PASSWORD;Character Set=latin5")
                        Dim runInOut As String = "select count(*) incount,sum(billsec) insum,avg(billsec) inavg  from asteriskcdrdb.cdr "
                        ' The incoming side repeats the incoming rule, but the outgoing side
                        ' matches any call placed from the extension's channel whatever the length
                        ' of dst. Internal calls from the extension therefore count here but not
                        ' in the outgoing columns.
                        runInOut += " where calldate >= @StartDate and calldate <= @EndDate and  billsec>0 and lastapp = 'Dial' and ((length(src)>6 and dstchannel like CONCAT('SIP/' , @id , '-%')) or (channel like CONCAT('SIP/' , @id , '-%'))) "
                        Dim cmdInOut As New MySqlCommand(runInOut, conInOut)
                        cmdInOut.Parameters.AddWithValue("@StartDate", frmFilter.txtStartDate.DateTime.ToString("yyyy-MM-dd 00:00:00"))
                        cmdInOut.Parameters.AddWithValue("@EndDate", frmFilter.txtEndDate.DateTime.ToString("yyyy-MM-dd 23:59:59"))
                        cmdInOut.Parameters.AddWithValue("@id", dtr("extension"))

                        conInOut.Open()
                        Dim drInOut As MySqlDataReader = cmdInOut.ExecuteReader()
                        If drInOut.Read() Then
                            inoutcount = publicitems.ChkNullToNumber(drInOut("incount"), 0)
                            Dim ts As New TimeSpan(0, 0, publicitems.ChkNullToNumber(drInOut("insum"), 0))
                            inoutsum = String.Format("{0}:{1}:{2}", (ts.Hours + (ts.Days * 24)).ToString("##0"), ts.Minutes.ToString("00"), ts.Seconds.ToString("00"))
                            Dim ts1 = New TimeSpan(0, 0, publicitems.ChkNullToNumber(drInOut("inavg"), 0))
                            inoutavg = String.Format("{0}:{1}:{2}", (ts1.Hours + (ts1.Days * 24)).ToString("##0"), ts1.Minutes.ToString("00"), ts1.Seconds.ToString("00"))
                        End If
                        End Using
                        ' The filter ignores the combined count, so an extension whose only calls
                        ' were internal ones it placed gets no row.
                        If (incount > 0 Or outcount > 0) Then
                            ' The agent label is name followed by the extension in parentheses,
                            ' for example "name(201)". The values follow the column creation order
                            ' above.
                            dtReport.Rows.Add(New Object() {dtr("name") & "(" & dtr("extension") & ")", incount, insum, inavg, outcount, outsum, outavg, inoutcount, inoutsum, inoutavg})

                        End If
                    Next

                    ' Both report buttons bind dgReport to tables with different columns, so the
                    ' view's columns are cleared before binding to let them be rebuilt from the
                    ' new schema.
                    dgvReport.Columns.Clear()
                    dgReport.DataSource = dtReport

                Catch ex As Exception
                    ' Timeouts are recognised only by the word in the exception message; anything
                    ' else is shown in full, stack trace included.
                    If ex.Message.Contains("Timeout") Then
                        MessageBox.Show("İşlem zaman aşımına uğradı. Lütfen tarih arama kriterlerini gözden geçirip tekrar deneyin.", "Zaman Aşımı")
                    Else
                        MessageBox.Show(ex.ToString(), "Hata")
                    End If

                End Try
                ' Reached after success and after a caught exception alike, so the wait form
                ' closes in both cases.
                frmWait.Close()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Fills dgReport with one row per extension longer than two characters, including extensions
    ''' whose counts are all zero. Every column except Agent is a correlated subquery on
    ''' CustomerNotes, limited to notes whose AgentNumber equals the extension and whose CreatedDate
    ''' falls in the chosen whole-day range.
    ''' </summary>
    Private Sub btnReportCalls_Click(sender As Object, e As EventArgs) Handles btnReportCalls.Click
        dgReport.DataSource = Nothing
        Dim frmFilter As New ReportFilter()
        frmFilter.txtStartDate.DateTime = Now
        frmFilter.txtEndDate.DateTime = Now

        If frmFilter.ShowDialog() = DialogResult.OK Then
            If frmFilter.txtStartDate.Text = "" = False And frmFilter.txtEndDate.Text = "" = False Then
                Application.DoEvents()
                Dim frmWait = New WaitForm()
                frmWait.lblmsg.Text = "Rapor Oluşturuluyor... Lütfen Bekleyiniz."
                frmWait.Show()
                Application.DoEvents()
                Try
                    Dim config = Model.Servis.AyarServis.SelvirenAyarlarınıOku()

                    ' This connection uses the utf8 character set while the other reports use
                    ' latin5; the statement carries Turkish literals such as status values, and
                    ' they travel in this encoding.
                    Dim conn As New MySqlConnection("server=" + config.ServerIp + ";user=asistan;database=phonebook;port=" & config.SqlServerPort & ";Connection Timeout=3000;password=YOUR_DB_PASSWORD;Character Set=utf8")
                    ' The extension is cast to char before Concat, so the agent label reads like
                    ' "201-name".
                    Dim sqrun As String = "SELECT Concat(CAST(extension AS char(10)),'-',name) Agent, "
                    ' 'Tekil Müşteri' counts distinct FileAccount values and the next column
                    ' counts distinct CustomerId values; the quoted aliases become the DataTable
                    ' column names and so the grid headers.
                    sqrun += "(Select COUNT(DISTINCT cn.FileAccount) from CustomerNotes cn Where cn.AgentNumber=users.extension and cn.CreatedDate >= @StartDate and cn.CreatedDate <= @EndDate) 'Tekil Müşteri', "
                    sqrun += "(Select COUNT(DISTINCT cn.CustomerId) from CustomerNotes cn Where cn.AgentNumber=users.extension and cn.CreatedDate >= @StartDate and cn.CreatedDate <= @EndDate) 'Tekil Dosya', "
                    ' 'Arama Sayısi' counts notes of NoteType 0 or 1. Yasaklı and Protokol join
                    ' Customers and count distinct notes with status Görüşüldü on files whose
                    ' FileStatus or FileStatus2 has the given value. The remaining columns each
                    ' count notes with one Status2 value, and three of them also require Status
                    ' Görüşüldü.
                    sqrun += "(Select COUNT(cn.RecId) from CustomerNotes cn Where cn.AgentNumber=users.extension and cn.CreatedDate >= @StartDate and cn.CreatedDate <= @EndDate and (cn.NoteType=0 or cn.NoteType=1)) 'Arama Sayısi', (Select COUNT(DISTINCT cn.RecId) from CustomerNotes cn Inner Join Customers c on cn.CustomerId =c.RecId Where cn.AgentNumber=users.extension and cn.CreatedDate >= @StartDate and cn.CreatedDate <= @EndDate and c.FileStatus='İtiraz' and cn.Status='Görüşüldü') 'Yasaklı', (Select COUNT(DISTINCT cn.RecId) from CustomerNotes cn Inner Join Customers c on cn.CustomerId =c.RecId Where cn.AgentNumber=users.extension and cn.CreatedDate >= @StartDate and cn.CreatedDate <= @EndDate and c.FileStatus2='Protokol' and cn.Status='Görüşüldü') 'Protokol', (Select COUNT(cn.RecId) from CustomerNotes cn Where cn.AgentNumber=users.extension and cn.CreatedDate >= @StartDate and cn.CreatedDate <= @EndDate and Status='Görüşüldü' and Status2='Kısmi Söz') 'Kısmi Söz', (Select COUNT(cn.RecId) from CustomerNotes cn Where cn.AgentNumber=users.extension and cn.CreatedDate >= @StartDate and cn.CreatedDate <= @EndDate and Status='Görüşüldü' and Status2='Kapama Sözü') 'Kapama Sözü', (Select COUNT(cn.RecId) from CustomerNotes cn Where cn.AgentNumber=users.extension and cn.CreatedDate >= @StartDate and cn.CreatedDate <= @EndDate and Status='Görüşüldü' and Status2='Söz Alınamadı') 'Söz Alınamadı', (Select COUNT(cn.RecId) from CustomerNotes cn Where cn.AgentNumber=users.extension and cn.CreatedDate >= @StartDate and cn.CreatedDate <= @EndDate and Status2='Kullanılmıyor') 'Kullanılmıyor', (Select COUNT(cn.RecId) from CustomerNotes cn Where cn.AgentNumber=users.extension and cn.CreatedDate >= @StartDate and cn.CreatedDate <= @EndDate and Status2='Servis Dışı') 'Servis Dışı', (Select COUNT(cn.RecId) from CustomerNotes cn Where cn.AgentNumber=users.extension and cn.CreatedDate >= @StartDate and cn.CreatedDate <= @EndDate and Status2='Kapsama Dışı') 'Kapsama Dışı', (Select COUNT(cn.RecId) from CustomerNotes cn Where cn.AgentNumber=users.extension and cn.CreatedDate >= @StartDate and cn.CreatedDate <= @EndDate and Status2='Meşgul') 'Meşgul', (Select COUNT(cn.RecId) from CustomerNotes cn Where cn.AgentNumber=users.extension and cn.CreatedDate >= @StartDate and cn.CreatedDate <= @EndDate and Status2='Cevapsız') 'Cevapsız', (Select COUNT(cn.RecId) from CustomerNotes cn Where cn.AgentNumber=users.extension and cn.CreatedDate >= @StartDate and cn.CreatedDate <= @EndDate and Status2='Uygunsuz') 'Uygunsuz', (Select COUNT(cn.RecId) from CustomerNotes cn Where cn.AgentNumber=users.extension and cn.CreatedDate >= @StartDate and cn.CreatedDate <= @EndDate and Status2='İlgisiz') 'İlgisiz', (Select COUNT(cn.RecId) from CustomerNotes cn Where cn.AgentNumber=users.extension and cn.CreatedDate >= @StartDate and cn.CreatedDate <= @EndDate and Status2='Not Bırakıldı') 'Not Bırakıldı', (Select COUNT(cn.RecId) from CustomerNotes cn Where cn.AgentNumber=users.extension and cn.CreatedDate >= @StartDate and cn.CreatedDate <= @EndDate and Status2='Yanlış Numara') 'Yanlış Numara', (Select COUNT(cn.RecId) from CustomerNotes cn Where cn.AgentNumber=users.extension and cn.CreatedDate >= @StartDate and cn.CreatedDate <= @EndDate and Status2='Yasaklı Numara') 'Yasaklı Numara', (Select COUNT(cn.RecId) from CustomerNotes cn Where cn.AgentNumber=users.extension and cn.CreatedDate >= @StartDate and cn.CreatedDate <= @EndDate and Status2='Şüpheli Kişi') 'Şüpheli Kişi', (Select COUNT(cn.RecId) from CustomerNotes cn Where cn.AgentNumber=users.extension and cn.CreatedDate >= @StartDate and cn.CreatedDate <= @EndDate and Status2='İlgisiz Kişi') 'İlgisiz Kişi' "
                    sqrun += "from asterisk.users "
                    sqrun += "Where  Length(extension)>2 "
                    Dim da As New MySql.Data.MySqlClient.MySqlDataAdapter(sqrun, conn)
                    da.SelectCommand.CommandTimeout = 60000
                    da.SelectCommand.Parameters.AddWithValue("@StartDate", frmFilter.txtStartDate.DateTime.ToString("yyyy-MM-dd 00:00:00"))
                    da.SelectCommand.Parameters.AddWithValue("@EndDate", frmFilter.txtEndDate.DateTime.ToString("yyyy-MM-dd 23:59:59"))
                    Dim dt As New DataTable
                    ' The connection is opened before Fill, and Fill leaves an already-open
                    ' connection open. The Finally block therefore has to close it, and it does so
                    ' even when Fill throws.
                    conn.Open()
                    Try
                        da.Fill(dt)
                    Finally
                        conn.Close()
                    End Try
                    ' Clearing the columns lets the view rebuild them from this table's subquery
                    ' aliases instead of the previous report's columns.
                    dgvReport.Columns.Clear()
                    dgReport.DataSource = dt
                Catch ex As Exception
                    If ex.Message.Contains("Timeout") Then
                        MessageBox.Show("İşlem zaman aşımına uğradı. Lütfen tarih arama kriterlerini gözden geçirip tekrar deneyin.", "Zaman Aşımı")
                    Else
                        MessageBox.Show(ex.ToString(), "Hata")
                    End If
                End Try
                frmWait.Close()
            End If

        End If
    End Sub

#End Region
#Region "CDR"

    ''' <summary>
    ''' Lists raw CDR records using the main form's own date boxes, without a filter dialog. The
    ''' disposition is translated in SQL: BUSY and FAILED both show as Başarısız, and any value not
    ''' listed becomes UNKNOWN.
    ''' </summary>
    Private Sub btnShowCdr_Click(sender As Object, e As EventArgs) Handles btnShowCdr.Click
        If txtStartDate.Text = "" = False And txtEndDate.Text = "" = False Then
            Application.DoEvents()
            Dim frmWait = New WaitForm()
            frmWait.lblmsg.Text = "Rapor Oluşturuluyor... Lütfen Bekleyiniz."
            frmWait.Show()
            Application.DoEvents()
            Try
                Dim config = Model.Servis.AyarServis.SelvirenAyarlarınıOku()

                ' A 60-second connection timeout applies here, unlike the much larger value in the
                ' report handlers.
                Dim conn As New MySqlConnection("server=" + config.ServerIp + ";user=asistan;database=phonebook;port=" & config.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                Dim sqrun As String = "select calldate,src,dst,channel,accountcode,dstchannel,billsec,"
                sqrun += "CASE disposition "
                sqrun += "WHEN 'ANSWERED' THEN 'Başarılı' "
                sqrun += "WHEN 'NO ANSWER' THEN 'Cevap Yok' "
                sqrun += "WHEN 'FAILED' THEN 'Başarısız' "
                sqrun += "WHEN 'BUSY' THEN 'Başarısız' "
                sqrun += "ELSE 'UNKNOWN' "
                sqrun += "END AS disposition from asteriskcdrdb.cdr where calldate >= @StartDate and calldate <= @EndDate "

                ' src and src1 hold the two spellings of the number that may be searched. They are
                ' bound to both the @src/@src1 and the @dst/@dst1 placeholders, so whichever pair
                ' the chosen branch adds to the statement finds its values.
                Dim src = txtPhoneNo.Text
                Dim src1 = txtPhoneNo.Text
                If txtPhoneNo.Text <> "" Then
                    ' A selected value of 0 filters on the calling number (src); any other value
                    ' filters on the dialled number (dst).
                    If ddlSourceDest.SelectedItem.Value = 0 Then
                        ' An 11-digit number starting with 0, such as 01234567890, is also
                        ' searched with a leading 9 as 901234567890. A 12-digit number starting
                        ' with 9 is also searched without the 9 through Substring(1). Any other
                        ' input is matched exactly.
                        If txtPhoneNo.Text.Length = 11 And txtPhoneNo.Text.StartsWith("0") Then
                            src = txtPhoneNo.Text
                            src1 = "9" + txtPhoneNo.Text
                            sqrun += " and (src=@src or src=@src1)"
                        ElseIf txtPhoneNo.Text.Length = 12 And txtPhoneNo.Text.StartsWith("9") Then
                            src = txtPhoneNo.Text.Substring(1)
                            src1 = txtPhoneNo.Text
                            sqrun += " and (src=@src or src=@src1)"
                        Else
                            sqrun += " and src=@src"
                        End If

                    Else
                        ' Same two spellings as the src branch; the values stay in src and src1
                        ' and reach the statement through @dst and @dst1.
                        If txtPhoneNo.Text.Length = 11 And txtPhoneNo.Text.StartsWith("0") Then
                            src = txtPhoneNo.Text
                            src1 = "9" + txtPhoneNo.Text
                            sqrun += " and (dst=@dst or dst=@dst1)"
                        ElseIf txtPhoneNo.Text.Length = 12 And txtPhoneNo.Text.StartsWith("9") Then
                            src = txtPhoneNo.Text.Substring(1)
                            src1 = txtPhoneNo.Text
                            sqrun += " and (dst=@dst or dst=@dst1)"
                        Else
                            sqrun += " and dst=@dst"
                        End If
                    End If
                End If

                ' All four phone parameters are added whatever branch ran. When txtPhoneNo is
                ' empty, no phone condition is appended and every record in the date range is
                ' returned.
                Dim da As New MySql.Data.MySqlClient.MySqlDataAdapter(sqrun, conn)
                da.SelectCommand.Parameters.AddWithValue("@src", src)
                da.SelectCommand.Parameters.AddWithValue("@dst", src)
                da.SelectCommand.Parameters.AddWithValue("@src1", src1)
                da.SelectCommand.Parameters.AddWithValue("@dst1", src1)
                da.SelectCommand.Parameters.AddWithValue("@StartDate", txtStartDate.DateTime.ToString("yyyy-MM-dd 00:00:00"))
                da.SelectCommand.Parameters.AddWithValue("@EndDate", txtEndDate.DateTime.ToString("yyyy-MM-dd 23:59:59"))
                Dim ds As New DataSet
                ' Filling a DataSet with one SELECT produces a single table, which is why
                ' Tables(0) holds the result.
                da.Fill(ds)
                dgCdr.DataSource = ds.Tables(0)
            Catch ex As Exception
                If ex.Message.Contains("Timeout") Then
                    MessageBox.Show("İşlem zaman aşımına uğradı. Lütfen tarih arama kriterlerini gözden geçirip tekrar deneyin.", "Zaman Aşımı")
                Else
                    MessageBox.Show(ex.ToString(), "Hata")
                End If

            End Try
            ' Closes the wait form after both success and a caught error, since every exception in
            ' the Try is handled above.
            frmWait.Close()
        End If
    End Sub

#End Region
End Class
