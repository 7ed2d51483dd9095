' Handles the campaign row buttons and the agent performance report on the main form. Each
' campaign row button passes its campaign id in EditValue. Edit and report open a dialog keyed by
' that id and, on OK, reload the list through ResetOto, which also stops and drops every dialer
' held in oDialers. Delete reads the campaign back under the current agent number and a status
' check, then removes its items and the campaign in one batch. The report asks for a date range
' and runs one MySQL query of per-extension call, note, promise and payment aggregates; active
' agents are copied into a DataTable whose columns are renamed to display headers, bound to the
' grid and given number formats.
Option Compare Text

Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraTab


Partial Public Class frmMain
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' sender is typed Object, so EditValue is resolved late; if it is Nothing, CInt yields 0 and
    ''' the dialog opens with Id 0.
    ''' </summary>
    Private Sub btnEditOto_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles btnEditOto.ButtonClick
        Dim frm As New EditOtoCampain With {
            .Id = CInt(sender.EditValue)
        }

        ' Only an OK result reloads campaigns, and ResetOto also stops any running dialers, so a
        ' cancelled edit leaves them running.
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ResetOto()
        End If

    End Sub
    Private Sub btnDeleteOto_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles btnDeleteOto.ButtonClick

        ' Nothing touches the database unless the user confirms with OK; Cancel or closing the box
        ' leaves the record as is.
        If MessageBox.Show("Bu kaydı silmek istediğinize eminmisiniz ?", "Onay", MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.OK Then
            Try
                Dim config As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                ' A new connection is built on each click from the stored settings, with a 60
                ' second connect timeout.
                Dim conn As New MySql.Data.MySqlClient.MySqlConnection("server=" & config.ServerIp & ";user=asistan;database=phonebook;port=" & config.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")

                ' Filtering on UserId and Status=2 means only a campaign owned by the current
                ' agent number and in that status yields an id; any other campaign falls to the
                ' refusal message.
                Dim selectSql = "Select OCampainId From OCampains Where UserId=@UserId and OCampainId=@OCampainId and Status=2"
                Dim selectCmd As New MySql.Data.MySqlClient.MySqlCommand(selectSql, conn)
                selectCmd.Parameters.AddWithValue("@OCampainId", sender.EditValue)
                selectCmd.Parameters.AddWithValue("@UserId", publicitems.AgentNumber)
                conn.Open()
                ' ExecuteScalar returns Nothing when no row matches; the fallback 0 passed here
                ' sends that case to the else branch.
                Dim completedCampaignId As Integer = publicitems.ChkNullToNumber(selectCmd.ExecuteScalar(), 0)
                conn.Close()

                If completedCampaignId > 0 Then

                    ' Both deletes run in one command, items first and then the campaign row, and
                    ' the second delete repeats the UserId filter so it only removes a campaign of
                    ' this agent.
                    Dim deleteSql = "Delete From OCampainItems Where OCampainId=@OCampainId and OCampainItemId>0; " &
                                "Delete From OCampains Where UserId=@UserId and OCampainId=@OCampainId"
                    Dim deleteCmd As New MySql.Data.MySqlClient.MySqlCommand(deleteSql, conn)
                    deleteCmd.Parameters.AddWithValue("@OCampainId", sender.EditValue)
                    deleteCmd.Parameters.AddWithValue("@UserId", publicitems.AgentNumber)

                    conn.Open()
                    deleteCmd.ExecuteNonQuery()
                    conn.Close()

                    ' Only the list is refilled here; unlike edit, delete does not go through
                    ' ResetOto, so dialers in oDialers are left alone.
                    FillOtoCalls()
                Else
                    MessageBox.Show("Sadece tamamlanan kampanyaları silebilirsiniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            Catch ex As Exception
                ' The full exception text is shown, and the list is refilled anyway so the grid
                ' matches whatever the database now holds.
                MessageBox.Show(ex.ToString, "Mesaj")
                FillOtoCalls()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Same id handling as the edit button: the row's EditValue becomes the report dialog's Id.
    ''' </summary>
    Private Sub btnReportOto_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles btnReportOto.ButtonClick
        Dim frm As New ReportOtoCampain With {
            .Id = CInt(sender.EditValue)
        }

        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Because of Option Compare Text this match ignores case, so "IVR" or "ivr" also
            ' reload the IVR list and switch to Tab4; any other value, including an empty one,
            ' reloads campaigns and switches to Tab5.
            If frm.Recreate = "Ivr" Then
                ResetIvrs()
                tabMenu.SelectedTabPage = Tab4
            Else
                ResetOto()
                tabMenu.SelectedTabPage = Tab5
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reloads the campaign list under a wait form, then stops and discards every dialer, so
    ''' callers must expect all running dialers to end after any reload.
    ''' </summary>
    Friend Sub ResetOto()

        ' The wait form is shown before the reload so the message is visible while FillOtoCalls
        ' runs; it is closed only after the dialers are cleared.
        Dim frm As New WaitForm
        frm.Show()
        frm.lblmsg.Text = "Kampanyalar Yükleniyor."
        FillOtoCalls()
        Dim i As Integer = 0
        ' Each dialer is first given the status text "Durdu" so it sees the stop, and only then is
        ' its slot set to Nothing; reversing these two lines would fail on a null slot.
        For i = 0 To oDialers.Count - 1
            oDialers(i).DialerStatus = "Durdu"
            oDialers(i) = Nothing
        Next
        ' Clear empties the list after the loop, so oDialers.Count is 0 when this method returns.
        oDialers.Clear()
        frm.Close()

    End Sub

#Region "Report"
    ''' <summary>
    ''' Builds the per-agent report for a user-chosen date range and binds it to dgReport.
    ''' </summary>
    Private Sub btnAgentReport2_Click(sender As Object, e As EventArgs) Handles btnAgentReport2.Click
        ' The previous result is removed first, so a cancelled filter dialog leaves the grid
        ' empty.
        dgReport.DataSource = Nothing
        Dim frm As New ReportFilter
        ' Both dates default to today; with no change the report covers the current day only.
        frm.txtStartDate.DateTime = Now
        frm.txtEndDate.DateTime = Now

        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' And does not short-circuit, so both text checks always run; a blank date on either
            ' side skips the report with no message.
            If frm.txtStartDate.Text <> "" And frm.txtEndDate.Text <> "" Then
                ' DoEvents before and after showing the wait form lets it paint before the long
                ' query blocks the UI thread.
                Application.DoEvents()
                Dim WaitForm As New WaitForm
                WaitForm.lblmsg.Text = "Rapor Oluşturuluyor... Lütfen Bekleyiniz."
                WaitForm.Show()
                Application.DoEvents()
                Try
                    ' Columns are added in the exact order the Rows.Add call below supplies
                    ' values, since rows are filled by position and not by name.
                    Dim dt As New DataTable
                    dt.Columns.Add("Agent")
                    dt.Columns.Add("incounttotal", Type.GetType("System.Int32"))
                    dt.Columns.Add("incountbilled", Type.GetType("System.Int32"))
                    ' Durations are strings because the query already returns them as SEC_TO_TIME
                    ' text like "01:02:03".
                    dt.Columns.Add("intotalsum", Type.GetType("System.String"))
                    dt.Columns.Add("intotalavg", Type.GetType("System.String"))
                    dt.Columns.Add("outcounttotal", Type.GetType("System.Int32"))
                    dt.Columns.Add("outcountbilled", Type.GetType("System.Int32"))
                    dt.Columns.Add("outtotalsum", Type.GetType("System.String"))
                    dt.Columns.Add("outtotalavg", Type.GetType("System.String"))
                    dt.Columns.Add("callcounttotal", Type.GetType("System.Int32"))
                    dt.Columns.Add("callcounttotalbilled", Type.GetType("System.Int32"))
                    ' callcountsum and callcountavg are filled by position from the query's
                    ' inouttotalsum and inouttotalavg fields.
                    dt.Columns.Add("callcountsum", Type.GetType("System.String"))
                    dt.Columns.Add("callcountavg", Type.GetType("System.String"))
                    dt.Columns.Add("connectcount", Type.GetType("System.Int32"))
                    dt.Columns.Add("customercount", Type.GetType("System.Int32"))
                    dt.Columns.Add("connectdist", Type.GetType("System.Int32"))
                    dt.Columns.Add("promisecount", Type.GetType("System.Int32"))
                    ' Promise and payment totals use Int64 so large money sums fit.
                    dt.Columns.Add("promisesum", Type.GetType("System.Int64"))
                    dt.Columns.Add("notpaymentcount", Type.GetType("System.Int32"))
                    dt.Columns.Add("notpaymentsum", Type.GetType("System.Int64"))
                    dt.Columns.Add("paymentcount", Type.GetType("System.Int32"))
                    dt.Columns.Add("paymentsum", Type.GetType("System.Int64"))
                    dt.Columns.Add("paymentperf", Type.GetType("System.Decimal"))
                    dt.Columns.Add("paymentperft", Type.GetType("System.Decimal"))
                    Dim config As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                    ' A very long connect timeout is set here, separate from the command timeout
                    ' below.
                    Dim conn As New MySql.Data.MySqlClient.MySqlConnection("server=" & config.ServerIp & ";user=asistan;database=phonebook;port=" & config.SqlServerPort & ";Connection Timeout=3000;password=YOUR_DB_PASSWORD;Character Set=latin5")
                    ' Every user with an extension of three or more characters is left joined to
                    ' eight subqueries, so users with no activity still appear with NULL
                    ' aggregates. Inbound counts match the extension as dst with an outside number
                    ' (src longer than six) as caller; outbound counts match it as src with a SIP
                    ' channel and dst longer than six. Total calls use duration>0 and answered
                    ' calls use billsec>0. The combined average is the plain mean of the two
                    ' averages: inavg 60 and outavg 120 give 90, shown as 00:01:30.
                    Dim sqls As String = "select CONCAT(extension,'-',name) extension, incounttotal,incountbilled,SEC_TO_TIME(IFNULL(insum,0)) intotalsum,SEC_TO_TIME(IFNULL(inavg,0)) intotalavg, outcounttotal,outcountbilled,SEC_TO_TIME(IFNULL(outsum,0)) outtotalsum,SEC_TO_TIME(IFNULL(outavg,0)) outtotalavg, (IFNULL(incounttotal,0) + IFNULL(outcounttotal,0)) callcounttotal,(IFNULL(incountbilled,0)+IFNULL(outcountbilled,0)) callcounttotalbilled,SEC_TO_TIME(IFNULL(insum,0)+IFNULL(outsum,0)) inouttotalsum,SEC_TO_TIME((IFNULL(inavg,0)+IFNULL(outavg,0))/2) inouttotalavg,connectcount,customercount,connectdist,promisecount,promisesum, notpaymentcount,notpaymentsum, paymentcount,paymentsum,  ((IFNULL(paymentcount,0) / (IFNULL(notpaymentcount,0) + IFNULL(paymentcount,0))) * 100) paymentperf,  ((IFNULL(paymentsum,0) / IFNULL(promisesum,0)) * 100) paymentperft " _
                           & "from asterisk.users usr left join (select count(*) incounttotal,dst " _
                           & " from asteriskcdrdb.cdr " _
                           & " where calldate >= @StartDate and calldate <= @EndDate and duration>0 and lastapp = 'Dial' and length(src)>6 Group By dst) inboundtotal " _
                           & " on usr.extension = inboundtotal.dst " _
                           & " left join (select count(*) incountbilled,sum(billsec) insum,avg(billsec) inavg,dst " _
                           & " from asteriskcdrdb.cdr where calldate >= @StartDate and calldate <= @EndDate and  billsec>0 and lastapp = 'Dial' and length(src)>6 Group By dst) inbound on usr.extension = inbound.dst " _
                           & " left join (select count(*) outcounttotal,src from asteriskcdrdb.cdr " _
                           & " where calldate >= @StartDate and calldate <= @EndDate and duration>0 and ((lastapp = 'Dial' or lastapp = 'Busy') or (lastapp = 'NoOp' and disposition='BUSY')) and length(dst)>6 and channel like 'SIP/%' Group By src) outboundtotal " _
                           & " on usr.extension = outboundtotal.src " _
                           & " left join (select count(*) outcountbilled,sum(billsec) outsum,avg(billsec) outavg,src from asteriskcdrdb.cdr where calldate >= @StartDate and calldate <= @EndDate and billsec>0 and lastapp = 'Dial' and length(dst)>6 and channel like 'SIP/%' Group By src) outbound " _
                           & " on usr.extension = outbound.src " _
                           & " left join (select count(*) connectcount,count(DISTINCT FileAccount) customercount,count(Distinct CustomerId) connectdist,AgentNumber from CustomerNotes Where NoteType<>2 and CreatedDate >= @StartDate and CreatedDate <= @EndDate Group By AgentNumber) Notes on usr.extension = Notes.AgentNumber " _
                           & "left join (select count(*) promisecount,sum(PromiseValue) promisesum,AgentNumber from CustomerPromises Where CreatedDate >= @StartDate and CreatedDate <= @EndDate Group By AgentNumber) Promise on usr.extension = Promise.AgentNumber " _
                           & "left join (select count(*) notpaymentcount,sum(PromiseValue) notpaymentsum,AgentNumber from CustomerPromises Where PromiseDate >= @StartDate and PromiseDate <= @EndDate and IsPayed=0 Group By AgentNumber) NotPayed on usr.extension = NotPayed.AgentNumber " _
                           & "left join (select count(*) paymentcount,sum(PayedValue) paymentsum,AgentNumber from CustomerPromises Where PromiseDate >= @StartDate and PromiseDate <= @EndDate and IsPayed=1 Group By AgentNumber) Payment on usr.extension = Payment.AgentNumber Where length(extension) >=3 Group By extension,name"
                    ' paymentperf is paid count over paid plus unpaid count times 100, both taken
                    ' by PromiseDate; paymentperft is paid sum over promisesum, which is taken by
                    ' CreatedDate, so the two ranges differ and the ratio can exceed 100.
                    Dim command2 As New MySql.Data.MySqlClient.MySqlCommand(sqls, conn)
                    ' CommandTimeout is in seconds, giving the aggregate query ample time to
                    ' finish.
                    command2.CommandTimeout = 60000
                    ' Start is pinned to 00:00:00 and end to 23:59:59, so both chosen days are
                    ' fully included by the >= and <= comparisons.
                    command2.Parameters.AddWithValue("@StartDate", frm.txtStartDate.DateTime.ToString("yyyy-MM-dd 00:00:00"))
                    command2.Parameters.AddWithValue("@EndDate", frm.txtEndDate.DateTime.ToString("yyyy-MM-dd 23:59:59"))
                    conn.Open()
                    ' The reader is read forward once; each row is one user row from the grouped
                    ' query.
                    Dim dr As MySql.Data.MySqlClient.MySqlDataReader = command2.ExecuteReader

                    ' Each row has its own Try, so a bad value in one row is logged and skipped
                    ' while later rows are still read.
                    While dr.Read
                        Try
                            ' Users whose counts are all zero and whose inbound and outbound
                            ' durations are both "00:00:00" are left out of the table.
                            If publicitems.ChkNullToNumber(dr("incounttotal"), 0) > 0 Or
                                publicitems.ChkNullToNumber(dr("outcounttotal"), 0) > 0 Or
                                publicitems.ChkNullToNumber(dr("connectcount"), 0) > 0 Or
                                publicitems.ChkNullToNumber(dr("promisecount"), 0) > 0 Or
                                publicitems.ChkNullToNumber(dr("paymentcount"), 0) > 0 Or
                                publicitems.ChkNullToNumber(dr("notpaymentcount"), 0) > 0 Or
                                publicitems.ChkNullString(dr("intotalsum"), "") <> "00:00:00" Or publicitems.ChkNullString(dr("outtotalsum"), "") <> "00:00:00" Then
                                ' Values go in by position in the order of the DataTable columns.
                                ' The last value is capped at 100: a paymentperft of 150 (1500
                                ' paid against 1000 promised) is stored as 100, while 80 stays 80.
                                dt.Rows.Add(publicitems.ChkNullString(dr("extension"), ""),
                                            publicitems.ChkNullToNumber(dr("incounttotal"), 0),
                                            publicitems.ChkNullToNumber(dr("incountbilled"), 0),
                                            publicitems.ChkNullString(dr("intotalsum"), ""),
                                            publicitems.ChkNullString(dr("intotalavg"), ""),
                                            publicitems.ChkNullToNumber(dr("outcounttotal"), 0),
                                            publicitems.ChkNullToNumber(dr("outcountbilled"), 0),
                                            publicitems.ChkNullString(dr("outtotalsum"), ""),
                                            publicitems.ChkNullString(dr("outtotalavg"), ""),
                                            publicitems.ChkNullToNumber(dr("callcounttotal"), 0),
                                            publicitems.ChkNullToNumber(dr("callcounttotalbilled"), 0),
                                            publicitems.ChkNullString(dr("inouttotalsum"), ""),
                                            publicitems.ChkNullString(dr("inouttotalavg"), ""),
                                            publicitems.ChkNullToNumber(dr("connectcount"), 0),
                                            publicitems.ChkNullToNumber(dr("customercount"), 0),
                                            publicitems.ChkNullToNumber(dr("connectdist"), 0),
                                            publicitems.ChkNullToNumber(dr("promisecount"), 0),
                                            publicitems.ChkNullToNumber(dr("promisesum"), 0),
                                            publicitems.ChkNullToNumber(dr("notpaymentcount"), 0),
                                            publicitems.ChkNullToNumber(dr("notpaymentsum"), 0),
                                            publicitems.ChkNullToNumber(dr("paymentcount"), 0),
                                            publicitems.ChkNullToNumber(dr("paymentsum"), 0),
                                            publicitems.ChkNullToNumber(dr("paymentperf"), 0),
                                            IIf(publicitems.ChkNullToNumber(dr("paymentperft"), 0) < 100, publicitems.ChkNullToNumber(dr("paymentperft"), 0), 100)
                                                )


                            End If

                        Catch ex As Exception
                            ' Row failures go to the log under their own tag, separate from
                            ' whole-report failures.
                            log.WriteLog("AgentReportAgent", "", ex.ToString)
                        End Try
                    End While
                    ' Renaming only happens after all rows are loaded; from here on the display
                    ' headers are the only valid column names.
                    conn.Close()

                    ' These Turkish headers become the grid captions, and the format lines below
                    ' look columns up by these exact strings, so a rename here must be matched
                    ' there.
                    dt.Columns("incounttotal").ColumnName = "Gelen Arama Adedi"
                    dt.Columns("incountbilled").ColumnName = "Gelen Görüşme Adedi"
                    dt.Columns("intotalsum").ColumnName = "Gelen Görüşme Süresi"
                    dt.Columns("intotalavg").ColumnName = "Gelen Görüşme Ortalaması"
                    dt.Columns("outcounttotal").ColumnName = "Giden Arama Adedi"
                    dt.Columns("outcountbilled").ColumnName = "Giden Görüşme Adedi"
                    dt.Columns("outtotalsum").ColumnName = "Giden Görüşme Süresi"
                    dt.Columns("outtotalavg").ColumnName = "Giden Görüşme Ortalaması"
                    dt.Columns("callcounttotal").ColumnName = "Toplam Arama Adedi"
                    dt.Columns("callcounttotalbilled").ColumnName = "Toplam Görüşme Adedi"
                    dt.Columns("callcountsum").ColumnName = "Toplam Görüşme Süresi"
                    dt.Columns("callcountavg").ColumnName = "Toplam Görüşme Ortalaması"
                    dt.Columns("connectcount").ColumnName = "Görüşme Notu"
                    dt.Columns("customercount").ColumnName = "Benzersiz Müşteri"
                    dt.Columns("connectdist").ColumnName = "Benzersiz Föy"
                    dt.Columns("promisecount").ColumnName = "Alınan Ödeme Sözü Adedi"
                    dt.Columns("promisesum").ColumnName = "Alınan Ödeme Sözü Tutarı"
                    dt.Columns("notpaymentcount").ColumnName = "Ödenmeyen Ödeme Sözü Adedi"
                    dt.Columns("notpaymentsum").ColumnName = "Ödenmeyen Ödeme Sözü Tutarı"
                    dt.Columns("paymentcount").ColumnName = "Gerçekleşen Ödeme Sözü Adedi"
                    dt.Columns("paymentsum").ColumnName = "Gerçekleşen Ödeme Sözü Tutarı"
                    dt.Columns("paymentperf").ColumnName = "Ödeme Sözü Tahsilat Performansı(Adet %)"
                    dt.Columns("paymentperft").ColumnName = "Ödeme Sözü Tahsilat Performansı(Tutar %)"


                    ' Clearing the view's columns makes the grid build a fresh set from the new
                    ' table's renamed columns rather than keep an old layout.
                    dgvReport.Columns.Clear()

                    ' Binding must come before the formatting lines, since the grid columns they
                    ' look up only exist after binding.
                    dgReport.DataSource = dt
                    ' Count and amount columns get thousands separators with no decimals; duration
                    ' text columns are left unformatted.
                    dgvReport.Columns("Gelen Arama Adedi").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    dgvReport.Columns("Gelen Arama Adedi").DisplayFormat.FormatString = "#,##0"

                    dgvReport.Columns("Gelen Görüşme Adedi").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    dgvReport.Columns("Gelen Görüşme Adedi").DisplayFormat.FormatString = "#,##0"
                    dgvReport.Columns("Giden Arama Adedi").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    dgvReport.Columns("Giden Arama Adedi").DisplayFormat.FormatString = "#,##0"
                    dgvReport.Columns("Giden Görüşme Adedi").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    dgvReport.Columns("Giden Görüşme Adedi").DisplayFormat.FormatString = "#,##0"
                    dgvReport.Columns("Toplam Arama Adedi").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    dgvReport.Columns("Toplam Arama Adedi").DisplayFormat.FormatString = "#,##0"
                    dgvReport.Columns("Toplam Görüşme Adedi").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    dgvReport.Columns("Toplam Görüşme Adedi").DisplayFormat.FormatString = "#,##0"
                    dgvReport.Columns("Görüşme Notu").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    dgvReport.Columns("Görüşme Notu").DisplayFormat.FormatString = "#,##0"

                    dgvReport.Columns("Benzersiz Müşteri").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    dgvReport.Columns("Benzersiz Müşteri").DisplayFormat.FormatString = "#,##0"
                    dgvReport.Columns("Benzersiz Föy").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    dgvReport.Columns("Benzersiz Föy").DisplayFormat.FormatString = "#,##0"
                    dgvReport.Columns("Alınan Ödeme Sözü Adedi").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    dgvReport.Columns("Alınan Ödeme Sözü Adedi").DisplayFormat.FormatString = "#,##0"
                    dgvReport.Columns("Alınan Ödeme Sözü Tutarı").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    dgvReport.Columns("Alınan Ödeme Sözü Tutarı").DisplayFormat.FormatString = "#,##0"
                    dgvReport.Columns("Ödenmeyen Ödeme Sözü Adedi").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    dgvReport.Columns("Ödenmeyen Ödeme Sözü Adedi").DisplayFormat.FormatString = "#,##0"
                    dgvReport.Columns("Ödenmeyen Ödeme Sözü Tutarı").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    dgvReport.Columns("Ödenmeyen Ödeme Sözü Tutarı").DisplayFormat.FormatString = "#,##0"
                    dgvReport.Columns("Gerçekleşen Ödeme Sözü Adedi").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    dgvReport.Columns("Gerçekleşen Ödeme Sözü Adedi").DisplayFormat.FormatString = "#,##0"
                    dgvReport.Columns("Gerçekleşen Ödeme Sözü Tutarı").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    dgvReport.Columns("Gerçekleşen Ödeme Sözü Tutarı").DisplayFormat.FormatString = "#,##0"
                    dgvReport.Columns("Ödeme Sözü Tahsilat Performansı(Adet %)").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    ' Only the two percentage columns show two decimal places.
                    dgvReport.Columns("Ödeme Sözü Tahsilat Performansı(Adet %)").DisplayFormat.FormatString = "#,##0.00"
                    dgvReport.Columns("Ödeme Sözü Tahsilat Performansı(Tutar %)").DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    dgvReport.Columns("Ödeme Sözü Tahsilat Performansı(Tutar %)").DisplayFormat.FormatString = "#,##0.00"


                Catch ex As Exception
                    ' Any failure in building, querying or binding is logged, and the grid keeps
                    ' whatever state it reached.
                    log.WriteLog("AgentReport", "", ex.ToString)
                End Try
                ' The wait form is closed after the Try block, so it closes whether the report
                ' succeeded or was logged as failed.
                WaitForm.Close()

            End If
        End If
    End Sub

#End Region


End Class
