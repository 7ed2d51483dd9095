' Runs a bulk lookup of phone numbers by ID number, and manages the two campaign lists on the main
' form. A button handler copies the grid's visible customers and the chosen operator flags into
' dGsmByTc, then starts DoGsmByTc on a background thread. That thread posts one XML request per
' flagged operator per row and passes any returned numbers to ImportGsmByTc for insertion. It then
' stamps the customer's last query date and reports progress through UpdateGsmByTcknLabel. The
' campaign regions load the current agent's campaigns from MySQL into grids and reload them when
' add, edit, delete or report dialogs return OK.
Option Compare Text

Imports System.Threading
Imports System.Net
Imports System.IO
Imports System.Xml
Imports System.Security
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraEditors.Controls
Imports MySql.Data.MySqlClient

Partial Public Class frmMain
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Written only through UpdateGsmByTcknLabel, because the background query thread must not
    ''' touch the control directly.
    ''' </summary>
    Friend WithEvents lblGsmByTcStatus As Label
#Region "GsmByTc"
    ''' <summary>
    ''' Snapshot of the rows to query, with one 0/1 flag column per operator; it is built on the UI
    ''' thread and then read by the worker thread.
    ''' </summary>
    Private dGsmByTc As DataTable
    ''' <summary>
    ''' Holds the last started query thread so the start button can refuse a second run while it is
    ''' alive.
    ''' </summary>
    Private gsmByTcThread As Threading.Thread
    ''' <summary>
    ''' Invoke is synchronous: the worker thread waits until this method has re-entered itself on
    ''' the UI thread, where InvokeRequired is False, and set the text.
    ''' </summary>
    Private Sub UpdateGsmByTcknLabel(ByVal message As String)
        If Me.InvokeRequired Then
            Me.Invoke(New UpdateLabelDelegate(AddressOf UpdateGsmByTcknLabel), New Object() {message})
        Else
            lblGsmByTcStatus.Text = message
        End If
    End Sub
    Private Sub btnGsmByTcSetting_Click(sender As Object, e As EventArgs) Handles btnGsmByTcSetting.Click
        Dim frm As New EditGsmByTcSettings
        frm.ShowDialog()
        ' Called however the dialog was closed, so settings are reloaded even after a cancel.
        LoadSettings()
    End Sub
    Private Sub btnDoGsmByTc_Click(sender As Object, e As EventArgs) Handles btnDoGsmByTc.Click
        ' The guard also makes it safe to replace dGsmByTc below, since no running worker can
        ' still be enumerating it.
        If gsmByTcThread IsNot Nothing AndAlso gsmByTcThread.IsAlive Then
            MessageBox.Show("Sorgulama devam ediyor.", "Tckn Sorgulama", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Exit Sub
        End If
        ' RowCount of the view counts rows after the active filter, so the filter decides which
        ' customers are queried.
        If dgvGsmByTc.RowCount > 0 Then
            Dim frm As New SendGsmByTc
            frm.lblMsg.Text = "Toplam : " & dgvGsmByTc.RowCount & " Tckn Sorgusu yapılacak."
            If frm.ShowDialog() = DialogResult.OK Then
                LogDb("Toplu Tckn'den Gsm Sorgulama", "Toplu Tckn Sorgulandı - Sorgulanan Toplam Kayıt: " & dgvGsmByTc.RowCount & " Sorgulanan Kayıtlar :" & dgvGsmByTc.ActiveFilter.Expression)
                ' A fresh table each run; the same three checkbox choices are copied onto every
                ' row, so all customers in one run are queried against the same operators.
                dGsmByTc = New DataTable
                dGsmByTc.Columns.Add("RecId", GetType(Integer))
                dGsmByTc.Columns.Add("TcNo", GetType(String))
                dGsmByTc.Columns.Add("Turkcell", GetType(Integer))
                dGsmByTc.Columns.Add("Vodafone", GetType(Integer))
                dGsmByTc.Columns.Add("Avea", GetType(Integer))
                For i As Integer = 0 To dgvGsmByTc.RowCount - 1
                    Dim recId As Integer = ChkNullString(dgvGsmByTc.GetRowCellValue(i, "RecId"), "")
                    Dim tcNo As String = ChkNothingAndDbnull(dgvGsmByTc.GetRowCellValue(i, "TcNo"), "")
                    ' Rows with a blank ID number are dropped, so the run can end up empty even
                    ' when the grid had rows; the check below handles that.
                    If tcNo <> "" Then
                        dGsmByTc.Rows.Add(recId, tcNo, IIf(frm.chkTurkcell.Checked, 1, 0), IIf(frm.chkVodafone.Checked, 1, 0), IIf(frm.chkAvea.Checked, 1, 0))
                    End If
                Next
                If dGsmByTc.Rows.Count > 0 Then
                    Dim th As New Threading.Thread(AddressOf DoGsmByTc)
                    gsmByTcThread = th
                    th.Start()
                Else
                    MessageBox.Show("Sorgulanacak kayıt bulunamadı.", "Tckn Sorgulama", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                End If
            End If
        Else
            MessageBox.Show("Sorgulanacak kayıt bulunamadı.", "Tckn Sorgulama", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            ' With an empty grid the customer list is reloaded after the message.
            FillGsmByTcCustomers()
        End If
    End Sub
    ''' <summary>
    ''' Worker-thread body. Every unhandled error, including network, HTTP-status and XML errors,
    ''' drops to the Catch, ends the whole run there and is logged. Rows handled before the failure
    ''' keep their inserted numbers and date stamps.
    ''' </summary>
    Private Sub DoGsmByTc()
        Try
            Dim cntTotal As Integer = 0
            For Each row As DataRow In dGsmByTc.Rows
                cntTotal += 1
                ' Progress text such as 3/10 for the third of ten rows.
                UpdateGsmByTcknLabel("Sorgulanıyor " & cntTotal & "/" & dGsmByTc.Rows.Count)
                Application.DoEvents()
                ' Each operator block below is identical except for the operator name in the
                ' request and in the insert. SecurityElement.Escape keeps characters such as & or
                ' < in the credentials or ID from breaking the XML.
                If row("Turkcell") = 1 Then
                    Dim pSend As String = String.Empty
                    pSend += "<QueryMsisdnByTck xmlns:i=""http://www.w3.org/2001/XMLSchema-instance"" xmlns=""TckApi"">"
                    pSend += "<Credential><Password>" & SecurityElement.Escape(GsmByTcPassword) & "</Password><Username>" & SecurityElement.Escape(GsmByTcUserName) & "</Username>"
                    pSend += "</Credential>"
                    pSend += "<Operator>Turkcell</Operator>"
                    pSend += "<TckNo xmlns:d2p1=""http://schemas.microsoft.com/2003/10/Serialization/Arrays"">"
                    pSend += "<d2p1:string>" & SecurityElement.Escape(row("TcNo").ToString()) & "</d2p1:string>"
                    pSend += "</TckNo>"
                    pSend += "</QueryMsisdnByTck>"

                    Dim pResult As String = ""
                    Dim request As HttpWebRequest = WebRequest.Create("https://tckn.barabut.com/xml/syncreply/QueryMsisdnByTck")
                    request.Method = "POST"
                    request.ContentType = "application/xml"
                    Dim writer As New StreamWriter(request.GetRequestStream())
                    writer.Write(pSend)
                    writer.Flush()
                    writer.Close()

                    ' HttpWebRequest.GetResponse throws a WebException for non-success HTTP
                    ' statuses, so such replies never reach the parsing below.
                    Dim response As HttpWebResponse = request.GetResponse()
                    Dim reader As New StreamReader(response.GetResponseStream())
                    pResult = reader.ReadToEnd()
                    response.Close()

                    ' Removing the default namespace declaration is what lets the unprefixed XPath
                    ' "//Status/Description" match. With xmlns="TckApi" still present the elements
                    ' would sit in that namespace and the query would find nothing.
                    pResult = pResult.Replace(" xmlns:i=""http://www.w3.org/2001/XMLSchema-instance"" xmlns=""TckApi""", "")
                    ' Once the xmlns:i declaration is gone, any leftover i: prefix would be
                    ' undeclared and make loading fail, so the prefix text is stripped as well.
                    pResult = pResult.Replace("i:", "")
                    'XML parse
                    Dim xd As New XmlDocument()
                    ' No resolver means no external DTDs or entities are fetched while loading the
                    ' reply.
                    xd.XmlResolver = Nothing
                    xd.InnerXml = pResult
                    ' If the response has no Status/Description, statusNode is Nothing and reading
                    ' InnerText throws, which ends the whole run.
                    Dim statusNode As XmlNode = xd.SelectSingleNode("//Status/Description")
                    ' Under Option Compare Text this match ignores case.
                    If (statusNode.InnerText = "OK") Then
                        ' Only the first matching Msisdn node is read; its text may hold several
                        ' numbers separated by commas, which ImportGsmByTc splits.
                        Dim msisdnNode As XmlNode = xd.SelectSingleNode("//ReportDetailMsisdnItem/Msisdn")
                        If msisdnNode IsNot Nothing Then
                            Dim Msisnds As String = msisdnNode.InnerText
                            ImportGsmByTc(row("RecId"), "Turkcell", Msisnds)
                        End If
                    Else
                        ' String.Contains is case-sensitive, unlike the = above. Exit Sub ends the
                        ' whole run, not just this row, and the current row is not date-stamped.
                        ' The credit message replaces the finish message in the label.
                        If (statusNode.InnerText.Contains("Payment Required")) Then
                            UpdateGsmByTcknLabel("Yetersiz Kredi.")
                            Exit Sub
                        End If
                    End If
                End If
                ' Same request and parsing as the block above, for the second operator flag.
                If row("Vodafone") = 1 Then
                    Dim pSend As String = String.Empty
                    pSend += "<QueryMsisdnByTck xmlns:i=""http://www.w3.org/2001/XMLSchema-instance"" xmlns=""TckApi"">"
                    pSend += "<Credential><Password>" & SecurityElement.Escape(GsmByTcPassword) & "</Password><Username>" & SecurityElement.Escape(GsmByTcUserName) & "</Username>"
                    pSend += "</Credential>"
                    pSend += "<Operator>Vodafone</Operator>"
                    pSend += "<TckNo xmlns:d2p1=""http://schemas.microsoft.com/2003/10/Serialization/Arrays"">"
                    pSend += "<d2p1:string>" & SecurityElement.Escape(row("TcNo").ToString()) & "</d2p1:string>"
                    pSend += "</TckNo>"
                    pSend += "</QueryMsisdnByTck>"

                    Dim pResult As String = ""
                    Dim request As HttpWebRequest = WebRequest.Create("https://tckn.barabut.com/xml/syncreply/QueryMsisdnByTck")
                    request.Method = "POST"
                    request.ContentType = "application/xml"
                    Dim writer As New StreamWriter(request.GetRequestStream())
                    writer.Write(pSend)
                    writer.Flush()
                    writer.Close()

                    Dim response As HttpWebResponse = request.GetResponse()
                    Dim reader As New StreamReader(response.GetResponseStream())
                    pResult = reader.ReadToEnd()
                    response.Close()

                    pResult = pResult.Replace(" xmlns:i=""http://www.w3.org/2001/XMLSchema-instance"" xmlns=""TckApi""", "")
                    pResult = pResult.Replace("i:", "")
                    'XML parse
                    Dim xd As New XmlDocument()
                    xd.XmlResolver = Nothing
                    xd.InnerXml = pResult
                    Dim statusNode As XmlNode = xd.SelectSingleNode("//Status/Description")
                    If (statusNode.InnerText = "OK") Then
                        Dim msisdnNode As XmlNode = xd.SelectSingleNode("//ReportDetailMsisdnItem/Msisdn")
                        If msisdnNode IsNot Nothing Then
                            Dim Msisnds As String = msisdnNode.InnerText
                            ImportGsmByTc(row("RecId"), "Vodafone", Msisnds)
                        End If
                    Else
                        If (statusNode.InnerText.Contains("Payment Required")) Then
                            UpdateGsmByTcknLabel("Yetersiz Kredi.")
                            Exit Sub
                        End If
                    End If
                End If
                ' Same request and parsing again, for the third operator flag.
                If row("Avea") = 1 Then
                    Dim pSend As String = String.Empty
                    pSend += "<QueryMsisdnByTck xmlns:i=""http://www.w3.org/2001/XMLSchema-instance"" xmlns=""TckApi"">"
                    pSend += "<Credential><Password>" & SecurityElement.Escape(GsmByTcPassword) & "</Password><Username>" & SecurityElement.Escape(GsmByTcUserName) & "</Username>"
                    pSend += "</Credential>"
                    pSend += "<Operator>Avea</Operator>"
                    pSend += "<TckNo xmlns:d2p1=""http://schemas.microsoft.com/2003/10/Serialization/Arrays"">"
                    pSend += "<d2p1:string>" & SecurityElement.Escape(row("TcNo").ToString()) & "</d2p1:string>"
                    pSend += "</TckNo>"
                    pSend += "</QueryMsisdnByTck>"

                    Dim pResult As String = ""
                    Dim request As HttpWebRequest = WebRequest.Create("https://tckn.barabut.com/xml/syncreply/QueryMsisdnByTck")
                    request.Method = "POST"
                    request.ContentType = "application/xml"
                    Dim writer As New StreamWriter(request.GetRequestStream())
                    writer.Write(pSend)
                    writer.Flush()
                    writer.Close()

                    Dim response As HttpWebResponse = request.GetResponse()
                    Dim reader As New StreamReader(response.GetResponseStream())
                    pResult = reader.ReadToEnd()
                    response.Close()

                    pResult = pResult.Replace(" xmlns:i=""http://www.w3.org/2001/XMLSchema-instance"" xmlns=""TckApi""", "")
                    pResult = pResult.Replace("i:", "")
                    'XML parse
                    Dim xd As New XmlDocument()
                    xd.XmlResolver = Nothing
                    xd.InnerXml = pResult
                    Dim statusNode As XmlNode = xd.SelectSingleNode("//Status/Description")
                    If (statusNode.InnerText = "OK") Then
                        Dim msisdnNode As XmlNode = xd.SelectSingleNode("//ReportDetailMsisdnItem/Msisdn")
                        If msisdnNode IsNot Nothing Then
                            Dim Msisnds As String = msisdnNode.InnerText
                            ImportGsmByTc(row("RecId"), "Avea", Msisnds)
                        End If
                    Else
                        If (statusNode.InnerText.Contains("Payment Required")) Then
                            UpdateGsmByTcknLabel("Yetersiz Kredi.")
                            Exit Sub
                        End If
                    End If
                End If
                ' Settings are read again for every row, and each row gets its own short-lived
                ' connection.
                Dim ayar = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                Dim sConn As New MySqlConnection("server=" & ayar.ServerIp & ";user=" & "asistan" & ";database=" & "phonebook" & ";port=" & ayar.SqlServerPort & ";Connection Timeout=60;password=" & "YOUR_DB_PASSWORD" & ";Character Set=" & "latin5")
                ' Reached for every row that did not end the run, even when no number came back or
                ' the status was not OK. The stamp records that a query was attempted.
                Dim sSql As String = "Update Customers Set LastGsmByTcQueryDate=NOW() Where RecId=@RecId"
                Dim cmd2 As New MySqlCommand(sSql, sConn)
                cmd2.Parameters.AddWithValue("@RecId", row("RecId"))
                sConn.Open()
                Try
                    cmd2.ExecuteNonQuery()
                Finally
                    sConn.Close()
                End Try
            Next
            UpdateGsmByTcknLabel("Sorgulama Bitti ")
            Application.DoEvents()
        Catch ex As Exception
            UpdateGsmByTcknLabel("Bağlantı Hatası")
            Application.DoEvents()
            log.WriteLog("DoGsmByTc", "", ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Inserts each comma-separated number for a customer and returns how many rows were actually
    ''' added. For example, "111, 222," splits into "111", " 222" and "". The empty piece is
    ''' skipped, and "222" is stored trimmed, so at most two inserts run.
    ''' </summary>
    Private Function ImportGsmByTc(RecId As Integer, GsmOperator As String, Phones As String) As Integer
        Dim _recCount As Integer = 0
        Dim phoneNumbers = Phones.Split(","c)
        If phoneNumbers.Length > 0 Then
            For Each number In phoneNumbers
                If number.Trim() = "" Then Continue For
                Dim ayar = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                Dim sConn As New MySqlConnection("server=" & ayar.ServerIp & ";user=" & "asistan" & ";database=" & "phonebook" & ";port=" & ayar.SqlServerPort & ";Connection Timeout=60;password=" & "YOUR_DB_PASSWORD" & ";Character Set=" & "latin5")
                ' INSERT ... SELECT FROM DUAL WHERE NOT EXISTS skips a number already stored for
                ' this customer, so repeated runs don't duplicate rows. Such a skip affects 0 rows
                ' and is not counted.
                Dim sSql As String = "INSERT INTO CustomersGsmByTc(CustomerId,Phone,Operator,Agent,AgentNumber,Status) Select @CustomerId,@Phone,@Operator,@Agent,@AgentNumber,0 From DUAL Where NOT EXISTS(SELECT CustomerId FROM CustomersGsmByTc WHERE CustomerId=@CustomerId and Phone=@Phone) Limit 1"
                Dim sqlCmd = New MySqlCommand(sSql, sConn)
                sqlCmd.Parameters.AddWithValue("@CustomerId", RecId)
                sqlCmd.Parameters.AddWithValue("@Phone", number.Trim())
                sqlCmd.Parameters.AddWithValue("@Operator", GsmOperator)
                ' New rows get a fixed agent name, agent number 0 and status 0.
                sqlCmd.Parameters.AddWithValue("@Agent", "Yönetici")
                sqlCmd.Parameters.AddWithValue("@AgentNumber", 0)
                sConn.Open()
                Try
                    Dim result = sqlCmd.ExecuteNonQuery()
                    If result > 0 Then _recCount += 1
                Finally
                    sConn.Close()
                End Try
            Next
        End If
        Return _recCount
    End Function
    ''' <summary>
    ''' Only the listed boolean columns are rewritten. The first and last show a yes or no label,
    ''' while the others show text only when true and stay blank when false. Field names are
    ''' compared case-insensitively.
    ''' </summary>
    Private Sub dgvGsmByTc_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles dgvGsmByTc.CustomColumnDisplayText
        If e.Column.FieldName = "UyapChecked" Then
            If Convert.ToBoolean(e.Value) Then
                e.DisplayText = "Evet"
            Else
                e.DisplayText = "Hayır"
            End If
        End If
        If e.Column.FieldName = "AracAktif" Then
            If Convert.ToBoolean(e.Value) Then
                e.DisplayText = "Var"
            Else
                e.DisplayText = ""
            End If
        End If


        If e.Column.FieldName = "SgkAktif" Then
            If Convert.ToBoolean(e.Value) Then
                e.DisplayText = "Aktif"
            Else
                e.DisplayText = ""
            End If
        End If
        If e.Column.FieldName = "BagKurAktif" Then
            If Convert.ToBoolean(e.Value) Then
                e.DisplayText = "Aktif"
            Else
                e.DisplayText = ""
            End If
        End If
        If e.Column.FieldName = "EmekliAktif" Then
            If Convert.ToBoolean(e.Value) Then
                e.DisplayText = "Aktif"
            Else
                e.DisplayText = ""
            End If
        End If
        If e.Column.FieldName = "KamuSgkAktif" Then
            If Convert.ToBoolean(e.Value) Then
                e.DisplayText = "Aktif"
            Else
                e.DisplayText = ""
            End If
        End If
        If e.Column.FieldName = "SentSms" Then
            If Convert.ToBoolean(e.Value) Then
                e.DisplayText = "Evet"
            Else
                e.DisplayText = "Hayır"
            End If
        End If
    End Sub
    Private Sub dgvGsmByTc_DoubleClick(sender As Object, e As EventArgs) Handles dgvGsmByTc.DoubleClick
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = sender
        Dim rowClick As Integer
        Dim customerId As Integer
        ' The customer id is read from the focused row before the hit test; the hit test then
        ' ensures double-clicks on headers or empty space don't open the editor.
        rowClick = view.FocusedRowHandle
        customerId = view.GetRowCellValue(rowClick, "RecId")
        Dim info As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo = view.CalcHitInfo(view.GridControl.PointToClient(MousePosition))
        If info.InRow OrElse info.InRowCell Then
            Dim efrm As New EditCustomer1
            efrm.Id = customerId
            efrm.btnCancel.Text = "Kapat"
            efrm.btnCancel.Tag = customerId
            efrm.LoadCustomer()
            ' The list is reloaded only when the editor returns OK, behind a wait form that is
            ' shown before the reload and closed after it.
            If efrm.ShowDialog() = DialogResult.OK Then
                Dim w As New WaitForm
                w.Show()
                w.lblmsg.Text = "Müşteriler Yükleniyor."
                FillGsmByTcCustomers()
                w.Close()
            End If
        End If
    End Sub
    Private Sub btnCsmByTcResults_Click(sender As Object, e As EventArgs) Handles btnCsmByTcResults.Click
        Dim frm As New ReportTcByGsm
        ' DevExpress converts the grid's active filter criteria into a dataset WHERE clause, so
        ' the report works on the same customers the grid shows.
        frm.Filter = CriteriaToWhereClauseHelper.GetDataSetWhere(dgvGsmByTc.ActiveFilterString)
        frm.ShowDialog()
    End Sub
#End Region
#Region "Ivr"
    ''' <summary>
    ''' Loads only campaigns whose UserId is the current AgentNumber. Status 0, 1 and 2 are mapped
    ''' to two display columns, and any other status value yields NULL in both.
    ''' </summary>
    Private Sub FillIvrs()
        Try
            Dim ayar = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
            Dim sConn As New MySqlConnection("server=" & ayar.ServerIp & ";user=" & "asistan" & ";database=" & "phonebook" & ";port=" & ayar.SqlServerPort & ";Connection Timeout=60;password=" & "YOUR_DB_PASSWORD" & ";Character Set=" & "latin5")
            Dim sSql As String = "Select MCampainId,CASE Status WHEN 1 THEN 'Bekliyor' WHEN 0 THEN 'Bekliyor' WHEN 2 THEN 'Bitti' END WorkingNow,CASE Status WHEN 1 THEN 'Aktif' WHEN 0 THEN 'Pasif' WHEN 2 THEN 'Tamamlandı' END Status,CampainName,StartDate,StartHour,EndDate,EndHour,Trunk,Queue,QueueName,MaxChannel,MaxRetry,RecordCount,DialedCount from MCampains Where UserId=@UserId Order by Status,StartDate,StartHour"
            Dim da As New MySqlDataAdapter(sSql, sConn)
            da.SelectCommand.Parameters.AddWithValue("@UserId", AgentNumber)
            ' The string is converted implicitly to the integer 6000 seconds.
            da.SelectCommand.CommandTimeout = "6000"
            Dim ds As New DataSet
            da.Fill(ds)
            dgIvr.DataSource = ds.Tables(0)
        Catch ex As Exception
            ' Errors are shown as the full exception text and leave the grid as it was.
            MessageBox.Show(ex.ToString, "Mesaj")
        End Try
    End Sub
    Private Sub btnAddIvr_Click(sender As Object, e As EventArgs) Handles btnAddIvr.Click
        Dim efrm As New EditIvrCampain
        Dim sonuc = efrm.ShowDialog
        If sonuc = DialogResult.OK Then
            ResetIvrs()
        End If
    End Sub
    Private Sub btnEditIvr_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles btnEditIvr.ButtonClick
        Dim efrm As New EditIvrCampain
        ' In these grid button handlers, the sender editor's EditValue carries the campaign id of
        ' the clicked row.
        efrm.Id = sender.EditValue
        Dim sonuc = efrm.ShowDialog
        If sonuc = DialogResult.OK Then
            ResetIvrs()
        End If
    End Sub
    Private Sub btnDeleteIvr_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles btnDeleteIvr.ButtonClick
        If MessageBox.Show("Bu kaydı silmek istediğinize eminmisiniz ?", "Onay", MessageBoxButtons.OKCancel) = DialogResult.OK Then
            Try

                Dim ayar = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                Dim sConn As New MySqlConnection("server=" & ayar.ServerIp & ";user=" & "asistan" & ";database=" & "phonebook" & ";port=" & ayar.SqlServerPort & ";Connection Timeout=60;password=" & "YOUR_DB_PASSWORD" & ";Character Set=" & "latin5")
                ' Returns the id only if the campaign belongs to this agent and has status 2.
                ' Otherwise ExecuteScalar yields Nothing, ChkNullToNumber turns that into 0, and
                ' the delete is refused.
                Dim sSql As String = "Select MCampainId From MCampains Where UserId=@UserId and MCampainId=@MCampainId and Status=2"
                Dim cmd As New MySqlCommand(sSql, sConn)
                cmd.Parameters.AddWithValue("@MCampainId", sender.EditValue)
                cmd.Parameters.AddWithValue("@UserId", AgentNumber)
                sConn.Open()
                Dim completedCampaignId As Integer = ChkNullToNumber(cmd.ExecuteScalar, 0)
                sConn.Close()
                If completedCampaignId > 0 Then
                    ' Items are deleted before their campaign in one two-statement batch; the
                    ' UserId condition applies only to the campaign row.
                    Dim sSql2 As String = "Delete From MCampainItems Where MCampainId=@MCampainId and MCampainItemId>0; Delete From MCampains Where UserId=@UserId and MCampainId=@MCampainId"
                    Dim cmd2 As New MySqlCommand(sSql2, sConn)
                    cmd2.Parameters.AddWithValue("@MCampainId", sender.EditValue)
                    cmd2.Parameters.AddWithValue("@UserId", AgentNumber)
                    sConn.Open()
                    cmd2.ExecuteNonQuery()
                    sConn.Close()
                    FillIvrs()
                Else
                    MessageBox.Show("Sadece tamamlanan kampanyaları silebilirsiniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            Catch ex As Exception
                MessageBox.Show(ex.ToString, "Mesaj")
                ' After an error the grid is reloaded, so it reflects whatever part of the delete
                ' was applied.
                FillIvrs()
            End Try
        End If
    End Sub
    Private Sub btnReportIvr_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles btnReportIvr.ButtonClick
        Dim efrm As New ReportIvrCampain
        efrm.Id = sender.EditValue
        Dim sonuc = efrm.ShowDialog
        If sonuc = DialogResult.OK Then
            ' The report dialog's Recreate value picks which list to reload and which tab to show;
            ' under Option Compare Text the match ignores case.
            If efrm.Recreate = "Oto" Then
                ResetOto()
                tabMenu.SelectedTabPage = Tab5
            Else
                ResetIvrs()
                tabMenu.SelectedTabPage = Tab4
            End If
        End If
    End Sub
    ''' <summary>
    ''' Friend, so other code in the assembly can force a reload. After reloading the grid, it sets
    ''' each entry's DialerStatus and then empties iDialers, so the reloaded campaigns start with no
    ''' dialer entries.
    ''' </summary>
    Friend Sub ResetIvrs()
        Dim w As New WaitForm
        w.Show()
        w.lblmsg.Text = "Kampanyalar Yükleniyor."
        FillIvrs()
        Dim x As Integer = 0
        For x = 0 To iDialers.Count - 1
            iDialers(x).DialerStatus = "Durdu"
            iDialers(x) = Nothing
        Next
        iDialers.Clear()
        w.Close()
    End Sub
#End Region
#Region "OtoCalls"
    ''' <summary>
    ''' Same query pattern as FillIvrs, against OCampains with the extra CallParents column, bound
    ''' to dgOto.
    ''' </summary>
    Private Sub FillOtoCalls()
        Try
            Dim ayar = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
            Dim sConn As New MySqlConnection("server=" & ayar.ServerIp & ";user=" & "asistan" & ";database=" & "phonebook" & ";port=" & ayar.SqlServerPort & ";Connection Timeout=60;password=" & "YOUR_DB_PASSWORD" & ";Character Set=" & "latin5")
            Dim sSql As String = "Select OCampainId,CASE Status WHEN 1 THEN 'Bekliyor' WHEN 0 THEN 'Bekliyor' WHEN 2 THEN 'Bitti' END WorkingNow,CASE Status WHEN 1 THEN 'Aktif' WHEN 0 THEN 'Pasif' WHEN 2 THEN 'Tamamlandı' END Status,CampainName,StartDate,StartHour,EndDate,EndHour,Trunk,Queue,QueueName,MaxChannel,MaxRetry,RecordCount,DialedCount,CallParents from OCampains Where UserId=@UserId Order by Status,StartDate,StartHour"
            Dim da As New MySqlDataAdapter(sSql, sConn)
            da.SelectCommand.Parameters.AddWithValue("@UserId", AgentNumber)
            da.SelectCommand.CommandTimeout = "6000"
            Dim ds As New DataSet
            da.Fill(ds)
            dgOto.DataSource = ds.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Mesaj")
        End Try
    End Sub
    Private Sub btnAddOtoCall_Click(sender As Object, e As EventArgs) Handles btnAddOtoCall.Click
        Try
            Dim otoCampainForm As New EditOtoCampain
            Dim result = otoCampainForm.ShowDialog
            If result = DialogResult.OK Then
                ResetOto()
            End If
        Catch ex As Exception
            ' Unlike the other handlers, this one logs the exception through Serilog and shows a
            ' generic message instead of the raw exception text.
            Serilog.Log.Error(ex, "Yeni kampanya eklenirken hata oluştu")
            MessageBox.Show("Bir hata oluştu. Lütfen tekrar deneyin.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
#End Region

End Class
