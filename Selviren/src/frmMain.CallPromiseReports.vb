' Builds five report queries for the main form's grid, each started by its own button. Two reports
' read the cdr call-detail table: a one-row summary of answered calls and a list of unanswered
' calls. Two list payment promises, and one lists customer notes; these three join Customers and
' Groups with CustomerPromises or CustomerNotes. Every handler follows the same order: unbind the
' grid, show a date-range dialog preset to today, and on OK with both dates filled show a wait
' form, build the connection from the settings service, query MySQL for whole days, bind the
' result and close the wait form. Errors are shown only as message text, and the grid stays
' unbound. Option Compare Text makes this file's string comparisons, such as the empty-date checks
' and the form-version test, case-insensitive.
Option Compare Text

Imports Model.Dto.Config
Imports Model.Servis
Imports MySql.Data.MySqlClient

Partial Public Class frmMain
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Builds a one-row summary of answered calls in the chosen days, split into incoming and
    ''' outgoing: a count, a total talk time and an average talk time for each. The query returns
    ''' raw seconds, and the handler turns each duration into an hours:minutes:seconds string before
    ''' adding the row.
    ''' </summary>
    Private Sub btnAllCalls_Click(sender As Object, e As EventArgs) Handles btnAllCalls.Click
        ' Unbinding first means a cancelled dialog or a failed query leaves the grid empty rather
        ' than still showing the previous report.
        dgReport.DataSource = Nothing

        Dim frm As New ReportFilter
        ' Both dates default to today, so accepting the dialog unchanged reports on the current
        ' day only.
        frm.txtStartDate.DateTime = Now
        frm.txtEndDate.DateTime = Now

        If frm.ShowDialog() = DialogResult.OK Then

            ' If either date box is blank nothing runs, and the grid stays cleared.
            If frm.txtStartDate.Text <> "" And frm.txtEndDate.Text <> "" Then
                ' DoEvents before and after Show lets the wait form paint, because the query below
                ' runs on the UI thread and holds up message processing until it returns.
                Application.DoEvents()
                Dim objwait3 As New WaitForm()
                objwait3.lblmsg.Text = "Rapor Oluşturuluyor... Lütfen Bekleyiniz."
                objwait3.Show()
                Application.DoEvents()

                ' Declared outside the Try so that the Finally block can still reach and close it
                ' when opening or reading throws.
                Dim conn As MySql.Data.MySqlClient.MySqlConnection = Nothing
                Try
                    'grid içini doluruyoruz.
                    Dim dt As New DataTable
                    ' Counts are typed Int32 and durations String, because durations are stored
                    ' already formatted as text. These keys are renamed to the visible headers
                    ' only after the row is added.
                    dt.Columns.Add("incount", Type.GetType("System.Int32"))
                    dt.Columns.Add("insum", Type.GetType("System.String"))
                    dt.Columns.Add("inavg", Type.GetType("System.String"))
                    dt.Columns.Add("outcount", Type.GetType("System.Int32"))
                    dt.Columns.Add("outsum", Type.GetType("System.String"))
                    dt.Columns.Add("outavg", Type.GetType("System.String"))

                    Dim incount As Integer
                    Dim insum As String = ""
                    Dim inavg As String = ""
                    Dim outcount As Integer
                    Dim outsum As String = ""
                    Dim outavg As String = ""

                    Dim uygulamaConfig As UygulamaConfig = AyarServis.SelvirenAyarlarınıOku()

                    ' Server address and port come from the settings read just above. Of the five
                    ' reports, only this one sets latin5 as the connection character set.
                    conn = New MySql.Data.MySqlClient.MySqlConnection("server=" & uygulamaConfig.ServerIp & ";user=asistan;database=phonebook;port=" & CStr(uygulamaConfig.SqlServerPort) & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")

                    ' Six scalar subqueries yield a single row. Incoming calls have a channel
                    ' starting with Local/. Outgoing calls have a channel starting with SIP/ and a
                    ' destination longer than six characters. All of them need lastapp = 'Dial'
                    ' and billsec > 0, so unanswered calls are never counted. Sum and average are
                    ' taken over billsec.
                    Dim strsql As String = "SELECT" & _
                        " (select count(*) from asteriskcdrdb.cdr where calldate >= @StartDate and calldate <= @EndDate and billsec>0 and lastapp = 'Dial' and channel like 'Local/%') 'incount'," & _
                        " (select sum(billsec) from asteriskcdrdb.cdr where calldate >= @StartDate and calldate <= @EndDate and billsec>0 and lastapp = 'Dial' and channel like 'Local/%') 'insum'," & _
                        " (select avg(billsec) from asteriskcdrdb.cdr where calldate >= @StartDate and calldate <= @EndDate and billsec>0 and lastapp = 'Dial' and channel like 'Local/%') 'inavg'," & _
                        " (select count(*) from asteriskcdrdb.cdr where calldate >= @StartDate and calldate <= @EndDate and billsec>0 and LENGTH(dst)>6 and lastapp = 'Dial' and channel like 'SIP/%') 'outcount'," & _
                        " (select sum(billsec) from asteriskcdrdb.cdr where calldate >= @StartDate and calldate <= @EndDate and billsec>0 and LENGTH(dst)>6 and lastapp = 'Dial' and channel like 'SIP/%') 'outsum'," & _
                        " (select avg(billsec) from asteriskcdrdb.cdr where calldate >= @StartDate and calldate <= @EndDate and billsec>0 and LENGTH(dst)>6 and lastapp = 'Dial' and channel like 'SIP/%') 'outavg'" & _
                        " ;"

                    Dim cmd As New MySqlCommand(strsql, conn)
                    cmd.CommandTimeout = 60000
                    ' The start is pinned to midnight and the end to 23:59:59, so each picked day
                    ' is included whole. When both dates are equal, the range is that single day.
                    cmd.Parameters.AddWithValue("@StartDate", frm.txtStartDate.DateTime.ToString("yyyy-MM-dd 00:00:00"))
                    cmd.Parameters.AddWithValue("@EndDate", frm.txtEndDate.DateTime.ToString("yyyy-MM-dd 23:59:59"))
                    'Open DB Connection
                    conn.Open()
                    Dim reader = cmd.ExecuteReader

                    ' At most one row comes back. If Read returns False, the table stays empty and
                    ' the grid shows only headers.
                    If reader.Read Then

                        incount = publicitems.ChkNullToNumber(reader("incount"), 0)
                        ' The TimeSpan splits the seconds into parts, and days are folded back
                        ' into hours so that long totals still read as hours. For example, 90061
                        ' seconds is 1 day, 1 hour, 1 minute and 1 second, shown as 025:01:01.
                        Dim span1 As New TimeSpan(0, 0, publicitems.ChkNullToNumber(reader("insum"), 0))
                        insum = String.Format("{0}:{1}:{2}", (span1.Hours + (span1.Days * 24)).ToString("000"), span1.Minutes.ToString("00"), span1.Seconds.ToString("00"))

                        ' The average uses the same layout as the total, so an average of 135
                        ' seconds reads 000:02:15.
                        Dim span2 As New TimeSpan(0, 0, publicitems.ChkNullToNumber(reader("inavg"), 0))
                        inavg = String.Format("{0}:{1}:{2}", (span2.Hours + (span2.Days * 24)).ToString("000"), span2.Minutes.ToString("00"), span2.Seconds.ToString("00"))

                        outcount = publicitems.ChkNullToNumber(reader("outcount"), 0)
                        Dim span3 As New TimeSpan(0, 0, publicitems.ChkNullToNumber(reader("outsum"), 0))
                        outsum = String.Format("{0}:{1}:{2}", (span3.Hours + (span3.Days * 24)).ToString("000"), span3.Minutes.ToString("00"), span3.Seconds.ToString("00"))

                        Dim span4 As New TimeSpan(0, 0, publicitems.ChkNullToNumber(reader("outavg"), 0))
                        outavg = String.Format("{0}:{1}:{2}", (span4.Hours + (span4.Days * 24)).ToString("000"), span4.Minutes.ToString("00"), span4.Seconds.ToString("00"))

                        ' The values must be in the same order as the columns declared above,
                        ' because Rows.Add matches them by position.
                        dt.Rows.Add(New Object() {incount, insum, inavg, outcount, outsum, outavg})

                    End If


                    ' The connection is closed as soon as the single row has been read. The
                    ' Finally block covers the paths where an exception skips this line.
                    conn.Close()

                    ' Renaming the columns after the row is in place gives the grid its visible
                    ' Turkish headers and leaves the stored values untouched.
                    dt.Columns("incount").ColumnName = "Gelen Arama Toplamı"
                    dt.Columns("insum").ColumnName = "Gelen Arama Toplam Süresi"
                    dt.Columns("inavg").ColumnName = "Gelen Arama Ortalama Süresi"
                    dt.Columns("outcount").ColumnName = "Giden Arama Toplamı"
                    dt.Columns("outsum").ColumnName = "Giden Arama Toplam Süresi"
                    dt.Columns("outavg").ColumnName = "Giden Arama Ortalama Süresi"

                    ' Clearing the view's columns drops those left over from the previous report,
                    ' so the view builds its columns from the newly bound table.
                    dgvReport.Columns.Clear()

                    dgReport.DataSource = dt

                Catch ex As Exception
                    ' Any failure, from reading settings to running the query, is reported only by
                    ' its message. The grid stays unbound from the first step.
                    MessageBox.Show(ex.Message)

                Finally
                    If conn IsNot Nothing Then conn.Close()
                End Try

                ' This line is reached both after success and after a caught exception, so the
                ' wait form is closed either way.
                objwait3.Close()

            End If

        End If
    End Sub

    ''' <summary>
    ''' Lists unanswered calls in the chosen days, newest first. The query result goes straight into
    ''' the grid with no reshaping.
    ''' </summary>
    Private Sub btnMissedCalls_Click(sender As Object, e As EventArgs) Handles btnMissedCalls.Click
        dgReport.DataSource = Nothing

        Dim frm As New ReportFilter
        frm.txtStartDate.DateTime = Now
        frm.txtEndDate.DateTime = Now

        If frm.ShowDialog() = DialogResult.OK Then

            If frm.txtStartDate.Text <> "" And frm.txtEndDate.Text <> "" Then
                Application.DoEvents()
                Dim objwait3 As New WaitForm()
                objwait3.lblmsg.Text = "Rapor Oluşturuluyor... Lütfen Bekleyiniz."
                objwait3.Show()
                Application.DoEvents()

                Try
                    'grid içini doluruyoruz.
                    Dim uygulamaConfig As UygulamaConfig = AyarServis.SelvirenAyarlarınıOku()

                    Dim conn As New MySql.Data.MySqlClient.MySqlConnection("server=" & uygulamaConfig.ServerIp & ";user=asistan;database=phonebook;port=" & CStr(uygulamaConfig.SqlServerPort) & ";Connection Timeout=60;password=YOUR_DB_PASSWORD")
                    ' A billsec of 0 with lastapp Dial, Hangup or Voicemail selects calls that
                    ' were never answered. Sources of five characters or fewer are left out.
                    ' Grouping by src and dst collapses repeated attempts between the same two
                    ' numbers into one row. The vbTab only separates the select list from the from
                    ' clause.
                    Dim strsql As String = "select " & _
                        " DATE_FORMAT(calldate, '%d.%m.%Y %H:%i:%S') 'Arama Tarihi', clid 'Görünen Numara', src 'Arayan', dst 'Aranan'" & vbTab & _
                        "from asteriskcdrdb.cdr where (lastapp = 'Dial' OR lastapp = 'Hangup' OR lastapp = 'Voicemail') AND billsec=0 AND " & _
                        "  calldate >= @StartDate AND calldate <= @EndDate and Length(src)>5 Group By src,dst order by calldate desc "
                    ' The adapter opens the connection for Fill and closes it afterwards, so this
                    ' handler has no explicit Open or Close.
                    Dim da As New MySqlDataAdapter(strsql, conn)
                    da.SelectCommand.CommandTimeout = 60000
                    da.SelectCommand.Parameters.AddWithValue("@StartDate", frm.txtStartDate.DateTime.ToString("yyyy-MM-dd 00:00:00"))
                    da.SelectCommand.Parameters.AddWithValue("@EndDate", frm.txtEndDate.DateTime.ToString("yyyy-MM-dd 23:59:59"))
                    Dim ds As New DataSet()
                    da.Fill(ds)

                    dgvReport.Columns.Clear()

                    ' Tables(0) is the only result set. Its column names are the quoted aliases
                    ' from the query, and they become the grid headers.
                    dgReport.DataSource = ds.Tables(0)
                    ' Column 0 is Arama Tarihi, the first item in the select list.
                    dgvReport.Columns(0).DisplayFormat.FormatString = "dd.MM.yyyy HH:mm:ss"
                    dgvReport.Columns(0).DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                    dgvReport.RefreshData()

                Catch ex As Exception
                    MessageBox.Show(ex.Message)

                End Try

                objwait3.Close()

            End If

        End If
    End Sub

    ''' <summary>
    ''' Lists payment promises whose promise date falls within the chosen days. Each row carries the
    ''' customer file, group name and agent details, and rows are sorted by the promise's agent
    ''' number.
    ''' </summary>
    Private Sub btnPromiseReport_Click(sender As Object, e As EventArgs) Handles btnPromiseReport.Click
        dgReport.DataSource = Nothing

        Dim frm As New ReportFilter
        frm.txtStartDate.DateTime = Now
        frm.txtEndDate.DateTime = Now

        If frm.ShowDialog() = DialogResult.OK Then

            If frm.txtStartDate.Text <> "" And frm.txtEndDate.Text <> "" Then
                Application.DoEvents()
                Dim objwait3 As New WaitForm()
                objwait3.lblmsg.Text = "Rapor Oluşturuluyor... Lütfen Bekleyiniz."
                objwait3.Show()
                Application.DoEvents()

                Try
                    'grid içini doluruyoruz.
                    Dim uygulamaConfig As UygulamaConfig = AyarServis.SelvirenAyarlarınıOku()

                    Dim conn As New MySql.Data.MySqlClient.MySqlConnection("server=" & uygulamaConfig.ServerIp & ";user=asistan;database=phonebook;port=" & CStr(uygulamaConfig.SqlServerPort) & ";Connection Timeout=60;password=YOUR_DB_PASSWORD")
                    ' The inner joins drop customers that have no matching group row or no
                    ' promises, and they give one row per promise. The first column joins the
                    ' promise's AgentNumber and Agent with a dash, so 12 and X become 12-X.
                    Dim strsql As String = "Select " & _
                                            "CONCAT(CAST(CustomerPromises.AgentNumber as CHAR),'-',CustomerPromises.Agent) 'Ödeme Sözü Alan Agent'," & _
                                            "CustomerPromises.CreatedDate 'Kayıt Tarihi'," & _
                                            "GroupName 'Kurum Adı'," & _
                                            "Customers.FileStatus 'Hukuki Durumu'," & _
                                            "Customers.FileDate 'Dosya Tarihi'," & _
                                            "Customers.FileType 'Dosya Türü'," & _
                                           " FileNo 'Föy No',FileAccount 'Müşteri No',Name0 'Adı Soyadı'," & _
                                           "CustomerPromises.PromiseDate 'Ödeme Sözü Tarihi'," & _
                                           "CustomerPromises.PromiseValue 'Ödeme Sözü Tutarı',PayedValue 'Ödenen Tutar'," & _
                                           "Customers.Agent 'Föye Atanan Agent' ,LastCallDate 'Son Görüşme Tarihi' " & _
                                           "From Customers Inner Join Groups on Groups.GroupId =Customers.GroupId " & _
                                           "Inner Join CustomerPromises on Customers.RecId=CustomerPromises.CustomerId " & _
                                           "Where CustomerPromises.PromiseDate >= @StartDate AND CustomerPromises.PromiseDate <= @EndDate  order by CustomerPromises.AgentNumber "
                    Dim da As New MySqlDataAdapter(strsql, conn)
                    da.SelectCommand.CommandTimeout = 60000
                    da.SelectCommand.Parameters.AddWithValue("@StartDate", frm.txtStartDate.DateTime.ToString("yyyy-MM-dd 00:00:00"))
                    da.SelectCommand.Parameters.AddWithValue("@EndDate", frm.txtEndDate.DateTime.ToString("yyyy-MM-dd 23:59:59"))

                    Dim ds As New DataSet()
                    da.Fill(ds)

                    dgvReport.Columns.Clear()

                    dgReport.DataSource = ds.Tables(0)

                    ' These columns are found by alias, so renaming Kayıt Tarihi or Son Görüşme
                    ' Tarihi in the query would make these lines throw, and the catch would show
                    ' that error.
                    dgvReport.Columns("Kayıt Tarihi").DisplayFormat.FormatString = "dd.MM.yyyy HH:mm:ss"
                    dgvReport.Columns("Son Görüşme Tarihi").DisplayFormat.FormatString = "dd.MM.yyyy HH:mm:ss"
                    dgvReport.RefreshData()

                Catch ex As Exception
                    MessageBox.Show(ex.Message)

                End Try

                objwait3.Close()

            End If

        End If
    End Sub

    ''' <summary>
    ''' Builds the same columns and display as the promise report above, but filters on
    ''' CustomerPromises.CreatedDate. It therefore lists promises recorded within the range,
    ''' whatever their promise date.
    ''' </summary>
    Private Sub btnPromiseReport2_Click(sender As Object, e As EventArgs) Handles btnPromiseReport2.Click
        dgReport.DataSource = Nothing

        Dim frm As New ReportFilter
        frm.txtStartDate.DateTime = Now
        frm.txtEndDate.DateTime = Now

        If frm.ShowDialog() = DialogResult.OK Then

            If frm.txtStartDate.Text <> "" And frm.txtEndDate.Text <> "" Then
                Application.DoEvents()
                Dim objwait3 As New WaitForm()
                objwait3.lblmsg.Text = "Rapor Oluşturuluyor... Lütfen Bekleyiniz."
                objwait3.Show()
                Application.DoEvents()

                Try
                    'grid içini doluruyoruz.
                    Dim uygulamaConfig As UygulamaConfig = AyarServis.SelvirenAyarlarınıOku()

                    Dim conn As New MySql.Data.MySqlClient.MySqlConnection("server=" & uygulamaConfig.ServerIp & ";user=asistan;database=phonebook;port=" & CStr(uygulamaConfig.SqlServerPort) & ";Connection Timeout=60;password=YOUR_DB_PASSWORD")

                    ' The aliases must stay the same as in the first promise report, because the
                    ' lines below format columns by those names.
                    Dim strsql As String = "Select " & _
                                            "CONCAT(CAST(CustomerPromises.AgentNumber as CHAR),'-',CustomerPromises.Agent) 'Ödeme Sözü Alan Agent'," & _
                                            "CustomerPromises.CreatedDate 'Kayıt Tarihi'," & _
                                            "GroupName 'Kurum Adı'," & _
                                            "Customers.FileStatus 'Hukuki Durumu'," & _
                                            "Customers.FileDate 'Dosya Tarihi'," & _
                                            "Customers.FileType 'Dosya Türü'," & _
                                           "FileNo 'Föy No',FileAccount 'Müşteri No',Name0 'Adı Soyadı'," & _
                                           "CustomerPromises.PromiseDate 'Ödeme Sözü Tarihi'," & _
                                           "CustomerPromises.PromiseValue 'Ödeme Sözü Tutarı',PayedValue 'Ödenen Tutar'," & _
                                           "Customers.Agent 'Föye Atanan Agent' ,LastCallDate 'Son Görüşme Tarihi' " & _
                                           "From Customers Inner Join Groups on Groups.GroupId =Customers.GroupId " & _
                                           "Inner Join CustomerPromises on Customers.RecId=CustomerPromises.CustomerId " & _
                                           "Where CustomerPromises.CreatedDate >= @StartDate AND CustomerPromises.CreatedDate <= @EndDate  order by CustomerPromises.AgentNumber "
                    Dim da As New MySqlDataAdapter(strsql, conn)
                    da.SelectCommand.CommandTimeout = 60000
                    da.SelectCommand.Parameters.AddWithValue("@StartDate", frm.txtStartDate.DateTime.ToString("yyyy-MM-dd 00:00:00"))
                    da.SelectCommand.Parameters.AddWithValue("@EndDate", frm.txtEndDate.DateTime.ToString("yyyy-MM-dd 23:59:59"))

                    Dim ds As New DataSet()
                    da.Fill(ds)

                    dgvReport.Columns.Clear()

                    dgReport.DataSource = ds.Tables(0)
                    dgvReport.Columns("Kayıt Tarihi").DisplayFormat.FormatString = "dd.MM.yyyy HH:mm:ss"
                    dgvReport.Columns("Son Görüşme Tarihi").DisplayFormat.FormatString = "dd.MM.yyyy HH:mm:ss"
                    dgvReport.RefreshData()

                Catch ex As Exception
                    MessageBox.Show(ex.Message)

                End Try

                objwait3.Close()

            End If

        End If
    End Sub

    ''' <summary>
    ''' Lists customer notes created within the chosen days, optionally limited to the note types
    ''' checked in the filter dialog. It uses one query layout when the form version is 2 and
    ''' another otherwise.
    ''' </summary>
    Private Sub btnFileReport_Click(sender As Object, e As EventArgs) Handles btnFileReport.Click
        dgReport.DataSource = Nothing

        Dim frm As New ReportInterviewFilter
        frm.txtStartDate.DateTime = Now
        frm.txtEndDate.DateTime = Now

        If frm.ShowDialog() = DialogResult.OK Then

            ' The checked values arrive as one string that is split on commas below. When the
            ' string is empty, no type filter is added and every note type is listed.
            Dim NoteTypeItems As String = frm.ddlNoteType.Properties.GetCheckedItems
            Dim NoteTypeFac As String = ""
            Dim NoteTypeValues As New List(Of String)
            If NoteTypeItems <> "" Then
                Dim NoteTypeParams As New List(Of String)
                ' Each checked value gets its own numbered parameter instead of being spliced into
                ' the SQL. The name is taken from the list's count before the value is added,
                ' which keeps names and values aligned. Input '0', '2' gives @NoteType0 = 0 and
                ' @NoteType1 = 2, and the clause in (@NoteType0,@NoteType1).
                For Each item As String In NoteTypeItems.Split(","c)
                    NoteTypeParams.Add("@NoteType" & NoteTypeValues.Count)
                    ' Spaces and surrounding single quotes are stripped so the values are bare
                    ' codes.
                    NoteTypeValues.Add(item.Trim().Trim("'"c))
                Next
                NoteTypeFac = " and CustomerNotes.NoteType in (" & String.Join(",", NoteTypeParams) & ")"
            End If

            ' The note-type filter is built before this check, but when a date is blank it is
            ' never used.
            If frm.txtStartDate.Text <> "" And frm.txtEndDate.Text <> "" Then
                Application.DoEvents()
                Dim objwait3 As New WaitForm()
                objwait3.lblmsg.Text = "Rapor Oluşturuluyor... Lütfen Bekleyiniz."
                objwait3.Show()
                Application.DoEvents()

                Try
                    'grid içini doluruyoruz.
                    Dim uygulamaConfig As UygulamaConfig = AyarServis.SelvirenAyarlarınıOku()

                    Dim conn As New MySql.Data.MySqlClient.MySqlConnection("server=" & uygulamaConfig.ServerIp & ";user=asistan;database=phonebook;port=" & CStr(uygulamaConfig.SqlServerPort) & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=utf8")

                    ' The CASE turns NoteType codes 0 to 3 into labels, and any other code yields
                    ' null under Not Tipi. A phone value of '0' is shown as empty. NoteTypeFac is
                    ' appended last so that its and-clause extends the date condition.
                    Dim SqlReport As String = "Select " & _
                                            "CONCAT(CAST(CustomerNotes.AgentNumber as CHAR),'-',CustomerNotes.Agent) 'Notu Alan Agent'," & _
                                            "CustomerNotes.CreatedDate 'Kayıt Tarihi'," & _
                                            "GroupName 'Kurum Adı'," & _
                                            "FileNo 'Föy No'," & _
                                            "Name0 'Adı Soyadı'," & _
                                            "FileStatus 'Hukuki Durumu'," & _
                                            "FileType 'Dosya Türü'," & _
                                            " FileStatus2 'Gelişme Sonucu(Güncel)'," & _
                                            "CustomerNotes.Status 'Gelişme Sonucu (Gelişme Tarihi)'," & _
                                            " case CustomerNotes.NoteType when '0' then 'Görüşme Notu' " & _
                                            "when '1' then 'Araştırma Notu' " & _
                                            "when '2' then 'Güncelleme' " & _
                                            "when '3' then 'Sms' end as 'Not Tipi'," & _
                                            "case CustomerNotes.Phone when '0' then '' else CustomerNotes.Phone end as 'Telefon'," & _
                                            "CustomerNotes.Note 'Görüşme Notu'," & _
                                            "Customers.Agent 'Föye Atanan Agent' " & _
                                            " from Customers Inner Join Groups on Groups.GroupId =Customers.GroupId " & _
                                            "Inner Join CustomerNotes on Customers.RecId=CustomerNotes.CustomerId " & _
                                            "Where CustomerNotes.CreatedDate >= @StartDate AND CustomerNotes.CreatedDate <= @EndDate" & NoteTypeFac


                    ' For form version 2 the whole query is replaced by one that also shows Status
                    ' as Görüşme Durumu and Status2 as Görüşme Sonucu. Both layouts end with the
                    ' same NoteTypeFac.
                    If publicitems.FormVersion = "2" Then
                        SqlReport = "Select " & _
                                            "CONCAT(CAST(CustomerNotes.AgentNumber as CHAR),'-',CustomerNotes.Agent) 'Notu Alan Agent'," & _
                                            "CustomerNotes.CreatedDate 'Kayıt Tarihi'," & _
                                            "GroupName 'Kurum Adı'," & _
                                            "FileNo 'Föy No'," & _
                                            "Name0 'Adı Soyadı'," & _
                                            "FileStatus 'Hukuki Durumu'," & _
                                            "FileType 'Dosya Türü'," & _
                                            "FileStatus2 'Gelişme Sonucu(Güncel)'," & _
                                            "CustomerNotes.Status 'Gelişme Sonucu (Gelişme Tarihi)'," & _
                                            "CustomerNotes.Status 'Görüşme Durumu'," & _
                                            "CustomerNotes.Status2 'Görüşme Sonucu'," & _
                                            " case CustomerNotes.NoteType when '0' then 'Görüşme Notu' " & _
                                            "when '1' then 'Araştırma Notu' " & _
                                            "when '2' then 'Güncelleme' " & _
                                            "when '3' then 'Sms' end as 'Not Tipi'," & _
                                            "case CustomerNotes.Phone when '0' then '' else CustomerNotes.Phone end as 'Telefon'," & _
                                            " CustomerNotes.Note 'Görüşme Notu'," & _
                                            "Customers.Agent 'Föye Atanan Agent' " & _
                                            " from Customers Inner Join Groups on Groups.GroupId =Customers.GroupId " & _
                                            "Inner Join CustomerNotes on Customers.RecId=CustomerNotes.CustomerId " & _
                                            "Where CustomerNotes.CreatedDate >= @StartDate AND CustomerNotes.CreatedDate <= @EndDate" & NoteTypeFac
                    End If


                    Dim da As New MySqlDataAdapter(SqlReport, conn)
                    ' This report sets a longer command timeout than the other four.
                    da.SelectCommand.CommandTimeout = 120000
                    da.SelectCommand.Parameters.AddWithValue("@StartDate", frm.txtStartDate.DateTime.ToString("yyyy-MM-dd 00:00:00"))
                    da.SelectCommand.Parameters.AddWithValue("@EndDate", frm.txtEndDate.DateTime.ToString("yyyy-MM-dd 23:59:59"))
                    ' The parameters are added under the same indexes used when the IN clause was
                    ' built. Any placeholder added there without a value here would leave the
                    ' query incomplete.
                    For i As Integer = 0 To NoteTypeValues.Count - 1
                        da.SelectCommand.Parameters.AddWithValue("@NoteType" & i, NoteTypeValues(i))
                    Next

                    Dim ds As New DataSet()
                    da.Fill(ds)

                    dgvReport.Columns.Clear()

                    dgReport.DataSource = ds.Tables(0)

                    ' Column 1 is Kayıt Tarihi in both query layouts, because both start with the
                    ' agent column followed by CreatedDate.
                    dgvReport.Columns(1).DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                    dgvReport.Columns(1).DisplayFormat.FormatString = "dd.MM.yyy HH:mm:ss"
                    dgvReport.RefreshData()

                Catch ex As Exception
                    MessageBox.Show(ex.Message)

                End Try

                objwait3.Close()

            End If

        End If
    End Sub

End Class
