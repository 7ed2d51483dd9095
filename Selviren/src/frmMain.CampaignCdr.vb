' Records the outcome of automated campaign calls and runs the campaign dialers. An Asterisk CDR
' event arrives with an account code of the form type|campaign|list|record. cdr_Event turns its
' disposition into a result string and writes that result to the campaign item table through
' UpdateIvrRecord or UpdateOtoRecord. ResetIDialer or ResetODialer then sets the matching dial
' slot back to "Hazır". Timers poll the database to start an iDialer thread for each newly active
' campaign, copy dialer status into the grid, and trigger the outbound check. A result is recorded
' only while its campaign is still in iDialers or oDialers. Option Compare Text makes every string
' comparison here case-insensitive, including the disposition matches.
Option Compare Text

Imports System.Net.Sockets
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports System.Threading
Imports Asterisk.NET.Manager
Imports Asterisk.NET.Manager.Event
Imports LibVLCSharp
Imports Model
Imports Model.Dto.Asistan
Imports Model.Dto.Config
Imports Model.Dto.Rapor
Imports Model.Servis
Imports MySql.Data.MySqlClient
Imports NPOI.HSSF.UserModel
Imports Serilog
Imports SSH
Imports DevExpress.Utils.Menu
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Base

Partial Public Class frmMain
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Asterisk TAPI"
    ''' <summary>
    ''' Splits the account code into four fields, for example "M|12|2|345" gives type M, campaign
    ''' 12, call list 2 and record 345. A code with fewer than four fields, or a non-numeric id,
    ''' throws; the Catch below logs it and the event is dropped.
    ''' </summary>
    Private Sub cdr_Event(sender As Object, e As CdrEvent)
        Try
            ' An event with no account code, or with one that has no "|" separator, is not treated
            ' as a campaign call and is ignored.
            If e.AccountCode IsNot Nothing Then
                If e.AccountCode.Contains("|") Then
                    Dim dialerType As String = e.AccountCode.Split("|")(0)
                    Dim campainId As String = e.AccountCode.Split("|")(1)
                    Dim campainList As String = e.AccountCode.Split("|")(2)
                    Dim recId As String = e.AccountCode.Split("|")(3)
                    Dim campainExsist As Boolean = False
                    ' Skips events whose last application is NoOp. It also skips an answered event
                    ' whose source equals its destination. All other combinations, including an
                    ' unanswered call with equal source and destination, pass to the next step.
                    If dialerType = "M" And Not e.LastApplication = "NoOp" And (Not e.Src = e.Destination Or Not e.Disposition = "ANSWERED") Then
                        For i As Integer = 0 To iDialers.Count - 1
                            ' Results are recorded only for a campaign that is still in iDialers.
                            ' After the nightly clear in CheckIvrCampain, a late CDR for a
                            ' campaign that was not re-added is silently skipped.
                            If iDialers(i).CampainId = CDbl(campainId) Then
                                campainExsist = True
                                Exit For
                            End If
                        Next
                        If campainExsist = True Then
                            If e.Disposition IsNot Nothing Then
                                ' Every disposition, and a missing one, is written. Only ANSWERED
                                ' passes the billable seconds and the destination as the agent;
                                ' every other case stores 0 for both. Each branch then frees the
                                ' slot.
                                Select Case e.Disposition
                                    Case "ANSWERED"
                                        UpdateIvrRecord(dialerType, CInt(campainList), CInt(recId), "Başarılı", e.BillableSeconds, e.Destination)
                                        ResetIDialer(campainId, recId)
                                    Case "NO ANSWER"
                                        UpdateIvrRecord(dialerType, CInt(campainList), CInt(recId), "Cevap Yok", 0, 0)
                                        ResetIDialer(campainId, recId)
                                    Case "FAILED"
                                        UpdateIvrRecord(dialerType, CInt(campainList), CInt(recId), "Başarısız", 0, 0)
                                        ResetIDialer(campainId, recId)
                                    Case "BUSY"
                                        UpdateIvrRecord(dialerType, CInt(campainList), CInt(recId), "Meşgul", 0, 0)
                                        ResetIDialer(campainId, recId)
                                    Case Else
                                        UpdateIvrRecord(dialerType, CInt(campainList), CInt(recId), "Bilinmiyor", 0, 0)
                                        ResetIDialer(campainId, recId)
                                End Select
                            Else
                                UpdateIvrRecord(dialerType, CInt(campainList), CInt(recId), "Bilinmiyor", 0, 0)
                                ResetIDialer(campainId, recId)
                            End If
                        End If
                    ElseIf dialerType = "O" And Not e.LastApplication = "NoOp" And (Not e.Src = e.Destination Or Not e.Disposition = "ANSWERED") Then
                        For i As Integer = 0 To oDialers.Count - 1
                            If oDialers(i).CampainId = CDbl(campainId) Then
                                campainExsist = True
                                Exit For
                            End If
                        Next
                        If campainExsist = True Then
                            Dim campainAvtoDial As Boolean = False
                            ' This second scan asks whether the campaign runs on the "Otomatik"
                            ' trunk. On that trunk, several dispositions are recorded only under
                            ' extra conditions. Events that fail those conditions leave both the
                            ' record and the slot untouched.
                            For i As Integer = 0 To oDialers.Count - 1
                                If oDialers(i).CampainId = CDbl(campainId) AndAlso oDialers(i).Trunk = "Otomatik" Then
                                    campainAvtoDial = True
                                    Exit For
                                End If
                            Next
                            If campainAvtoDial = True Then
                                If e.Disposition IsNot Nothing Then
                                    Select Case e.Disposition
                                        Case "ANSWERED"
                                            ' An answer is recorded only when the destination is
                                            ' shorter than 5 characters, such as an extension like
                                            ' "201". A longer destination falls through with no
                                            ' update and no slot reset.
                                            If e.Destination.Length < 5 Then
                                                Dim callerId As String = e.Destination
                                                If Not e.DestinationChannel Is Nothing Then
                                                    ' This derives the answering extension from the
                                                    ' destination channel. "Local/201@ctx-0001;2" splits
                                                    ' at "@" to "Local/201" and becomes "201". For
                                                    ' "SIP/202-0000001a", the first attempt is not
                                                    ' numeric, so the channel is split at "-" instead,
                                                    ' giving "SIP/202" and then "202".
                                                    callerId = e.DestinationChannel.Split("@")(0).Replace("Local/", "")
                                                    If Not IsNumeric(callerId) Then
                                                        callerId = e.DestinationChannel.Split("-")(0).Replace("SIP/", "")
                                                    End If
                                                    UpdateOtoRecord(dialerType, CInt(campainList), CInt(recId), "Başarılı", e.BillableSeconds, callerId)
                                                Else
                                                    UpdateOtoRecord(dialerType, CInt(campainList), CInt(recId), "Başarısız", e.BillableSeconds, callerId)
                                                End If
                                                ResetODialer(campainId, recId)
                                            End If
                                        Case "NO ANSWER"
                                            ' On the automatic trunk, NO ANSWER counts only when
                                            ' Dial was the last application.
                                            If e.LastApplication = "Dial" Then
                                                UpdateOtoRecord(dialerType, CInt(campainList), CInt(recId), "Cevap Yok", 0, 0)
                                                ResetODialer(campainId, recId)
                                            End If
                                        Case "FAILED"
                                            ' FAILED counts only for destinations longer than 5
                                            ' characters. A destination of exactly 5 characters
                                            ' matches neither this test nor the ANSWERED test, so
                                            ' it is never recorded.
                                            If e.Destination.Length > 5 Then
                                                UpdateOtoRecord(dialerType, CInt(campainList), CInt(recId), "Başarısız", 0, 0)
                                                ResetODialer(campainId, recId)
                                            End If
                                        Case "BUSY"
                                            ' BUSY counts only when the last application was Busy
                                            ' or Dial.
                                            If e.LastApplication = "Busy" Or e.LastApplication = "Dial" Then
                                                UpdateOtoRecord(dialerType, CInt(campainList), CInt(recId), "Meşgul", 0, 0)
                                                ResetODialer(campainId, recId)
                                            End If
                                        Case Else
                                            UpdateOtoRecord(dialerType, CInt(campainList), CInt(recId), "Bilinmiyor", 0, 0)
                                            ResetODialer(campainId, recId)
                                    End Select
                                Else
                                    UpdateOtoRecord(dialerType, CInt(campainList), CInt(recId), "Bilinmiyor", 0, 0)
                                    ResetODialer(campainId, recId)
                                End If
                            Else
                                ' Other trunks record every disposition unconditionally. The only
                                ' exception is ANSWERED, which still requires the short
                                ' destination and the channel-derived agent.
                                If e.Disposition IsNot Nothing Then
                                    Select Case e.Disposition
                                        Case "ANSWERED"
                                            If e.Destination.Length < 5 Then
                                                Dim callerId As String = e.Destination
                                                ' As on the automatic trunk, an answer without a destination channel is stored as failed.
                                                If Not e.DestinationChannel Is Nothing Then
                                                    callerId = e.DestinationChannel.Split("@")(0).Replace("Local/", "")
                                                    If Not IsNumeric(callerId) Then
                                                        callerId = e.DestinationChannel.Split("-")(0).Replace("SIP/", "")
                                                    End If
                                                    UpdateOtoRecord(dialerType, CInt(campainList), CInt(recId), "Başarılı", e.BillableSeconds, callerId)
                                                Else
                                                    UpdateOtoRecord(dialerType, CInt(campainList), CInt(recId), "Başarısız", e.BillableSeconds, callerId)
                                                End If
                                                ResetODialer(campainId, recId)
                                            End If
                                        Case "NO ANSWER"
                                            UpdateOtoRecord(dialerType, CInt(campainList), CInt(recId), "Cevap Yok", 0, 0)
                                            ResetODialer(campainId, recId)
                                        Case "FAILED"
                                            UpdateOtoRecord(dialerType, CInt(campainList), CInt(recId), "Başarısız", 0, 0)
                                            ResetODialer(campainId, recId)
                                        Case "BUSY"
                                            UpdateOtoRecord(dialerType, CInt(campainList), CInt(recId), "Meşgul", 0, 0)
                                            ResetODialer(campainId, recId)
                                        Case Else
                                            UpdateOtoRecord(dialerType, CInt(campainList), CInt(recId), "Bilinmiyor", 0, 0)
                                            ResetODialer(campainId, recId)
                                    End Select
                                Else
                                    UpdateOtoRecord(dialerType, CInt(campainList), CInt(recId), "Bilinmiyor", 0, 0)
                                    ResetODialer(campainId, recId)
                                End If
                            End If
                        End If
                    End If

                End If
            End If
        Catch ex As Exception
            ' The handler swallows all errors after logging them with the event text, so a bad CDR
            ' cannot stop later events from being processed.
            log.WriteLog("cdr_Event", e.ToString, ex.ToString)
        End Try
    End Sub
#End Region

#Region "IVR İşlemleri"
    ''' <summary>
    ''' Searches only the dialers whose campaign id matches, and sets the first dial with the given
    ''' TrackId back to "Hazır". Exit Sub stops the whole search at the first hit. If nothing
    ''' matches, nothing changes.
    ''' </summary>
    Private Sub ResetIDialer(CampainId As String, TrackId As String)
        For i As Integer = 0 To iDialers.Count - 1
            If iDialers(i).CampainId = CampainId Then
                For j As Integer = 0 To iDialers(i).Dials.Count - 1
                    If iDialers(i).Dials(j).TrackId = TrackId Then
                        iDialers(i).Dials(j).DialStatus = "Hazır"
                        Exit Sub
                    End If
                Next
            End If
        Next
    End Sub
    ''' <summary>
    ''' This is the outbound counterpart of ResetIDialer, working on oDialers with the same
    ''' first-match-then-exit rule.
    ''' </summary>
    Private Sub ResetODialer(CampainId As String, TrackId As String)
        For i As Integer = 0 To oDialers.Count - 1
            If oDialers(i).CampainId = CampainId Then
                For j As Integer = 0 To oDialers(i).Dials.Count - 1
                    If oDialers(i).Dials(j).TrackId = TrackId Then
                        oDialers(i).Dials(j).DialStatus = "Hazır"
                        Exit Sub
                    End If
                Next
            End If
        Next
    End Sub
    ''' <summary>
    ''' Does nothing unless the campaign type is "M". The settings are re-read and a new connection
    ''' is opened on every call.
    ''' </summary>
    Private Sub UpdateIvrRecord(CampainType As String, CallLists As Integer, RecordId As Integer, Result As String, Duration As Integer, Agent As String)
        Try
            If CampainType = "M" Then
                Dim ayar As UygulamaConfig = AyarServis.SelvirenAyarlarınıOku()
                Dim myconnection As New MySql.Data.MySqlClient.MySqlConnection("server=" & ayar.ServerIp & ";user=asistan;database=phonebook;port=" & ayar.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                myconnection.Open()
                ' The call list number is spliced into the column name, so list 2 increments
                ' CallCount2. Because CallLists is an Integer, only digits can reach the SQL text.
                Dim sqlStr As String = "Update MCampainItems Set Result=@Result,Duration=@Duration,CallCount" & CallLists & "=(CallCount" & CallLists & "+1),CallDate=@CallDate Where MCampainItemId=@RecordId;"
                If Result = "Başarılı" Then
                    ' For the "Başarılı" result, the agent is also stored. A second statement in
                    ' the same command increments MessageCount on the customer row that the item's
                    ' CustomerId points to.
                    sqlStr = "Update MCampainItems Set Result=@Result,Duration=@Duration,Agent=@Agent,CallCount" & CallLists & "=(CallCount" & CallLists & "+1),CallDate=@CallDate Where MCampainItemId=@RecordId; Update Customers set MessageCount=(MessageCount+1) Where RecId=(Select CustomerId From MCampainItems Where MCampainItemId=@RecordId);"
                End If
                Dim cmd As MySqlCommand = New MySqlCommand(sqlStr, myconnection)
                cmd.Parameters.AddWithValue("@Result", Result)
                cmd.Parameters.AddWithValue("@Duration", Duration)
                cmd.Parameters.AddWithValue("@Agent", Agent)
                ' The call date is sent as a formatted local-time string rather than as a DateTime
                ' value.
                cmd.Parameters.AddWithValue("@CallDate", Now.ToString("yyyy-MM-dd HH:mm:ss"))
                cmd.Parameters.AddWithValue("@RecordId", RecordId)
                cmd.ExecuteNonQuery()
                myconnection.Close()
            End If
        Catch ex As Exception
            ' Failures are logged with all arguments joined by commas and are not rethrown, so
            ' cdr_Event still goes on to reset the dial slot.
            log.WriteLog("UpdateRecord", CampainType & "," & CStr(CallLists) & "," & CStr(RecordId) & "," & Result & "," & CStr(Duration) & "," & Agent, ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' This mirrors UpdateIvrRecord for type "O" on OCampainItems.
    ''' </summary>
    Private Sub UpdateOtoRecord(CampainType As String, CallLists As Integer, RecordId As Integer, Result As String, Duration As Integer, Agent As String)
        Try
            If CampainType = "O" Then
                Dim ayar As UygulamaConfig = AyarServis.SelvirenAyarlarınıOku()
                Dim myconnection As New MySql.Data.MySqlClient.MySqlConnection("server=" & ayar.ServerIp & ";user=asistan;database=phonebook;port=" & ayar.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                myconnection.Open()
                Dim sqlStr As String = "Update OCampainItems Set Result=@Result,Duration=@Duration,CallCount" & CallLists & "=(CallCount" & CallLists & "+1),CallDate=@CallDate Where OCampainItemId=@RecordId;"
                If Result = "Başarılı" Then
                    ' For the "Başarılı" result, the customer row also receives the agent as
                    ' LastCallExt, the same call date, and an incremented CallCount.
                    sqlStr = "Update OCampainItems Set  Result=@Result,Duration=@Duration,Agent=@Agent,CallCount" & CallLists & "=(CallCount" & CallLists & "+1),CallDate=@CallDate Where OCampainItemId=@RecordId; Update Customers set LastCallExt=@Agent,LastCallDate=@CallDate,CallCount=(CallCount+1) Where RecId=(Select CustomerId From OCampainItems Where OCampainItemId=@RecordId);"
                End If
                Dim cmd As MySqlCommand = New MySqlCommand(sqlStr, myconnection)
                cmd.Parameters.AddWithValue("@Result", Result)
                cmd.Parameters.AddWithValue("@Duration", Duration)
                cmd.Parameters.AddWithValue("@Agent", Agent)
                cmd.Parameters.AddWithValue("@CallDate", Now.ToString("yyyy-MM-dd HH:mm:ss"))
                cmd.Parameters.AddWithValue("@RecordId", RecordId)
                cmd.ExecuteNonQuery()
                myconnection.Close()
            End If
        Catch ex As Exception
            log.WriteLog("UpdateRecord", CampainType & "," & CStr(CallLists) & "," & CStr(RecordId) & "," & Result & "," & CStr(Duration) & "," & Agent, ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Wraps each poll so that one failed database call is logged instead of escaping the timer
    ''' handler.
    ''' </summary>
    Private Sub tmrIvr_Tick(sender As Object, e As EventArgs) Handles tmrIvr.Tick
        Try
            CheckIvrCampain()
        Catch ex As Exception
            log.WriteLog("tmrIvr_Tick", "", ex.ToString)
        End Try
    End Sub
    Private Sub CheckIvrCampain()
        ' This block runs on every tick that falls in the 23:23 minute. It refreshes the grid,
        ' marks every dialer "Bitti" and empties the list. The query below runs in the same tick,
        ' so any campaign still within its hours is started again straight away.
        If DateTime.Now.ToString("HHmm") = "2323" Then
            FillIvrs()
            For i = 0 To iDialers.Count - 1
                iDialers(i).DialerStatus = "Bitti"
            Next
            iDialers.Clear()
        End If
        Dim ayar As UygulamaConfig = AyarServis.SelvirenAyarlarınıOku()
        Dim myconnection As New MySql.Data.MySqlClient.MySqlConnection("server=" & ayar.ServerIp & ";user=asistan;database=phonebook;port=" & ayar.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
        myconnection.Open()
        ' Selects this user's enabled campaigns whose date range contains today and whose hour
        ' range contains the current time. The time is given as HHmm, so 14:05 is sent as "1405"
        ' for both hour bounds.
        Dim sqlStr As String = "Select MCampainId,CampainName,StartDate,StartHour,EndDate,EndHour,Trunk,Queue,MaxChannel,MaxRetry,RecordCount,DialedCount,CallOwnList from MCampains Where UserId=@UserId and Status=1 and StartDate <= @StartDate and EndDate >= @EndDate and StartHour <= @StartHour and EndHour >= @EndHour"
        Dim cmd As MySqlCommand = New MySqlCommand(sqlStr, myconnection)
        cmd.Parameters.AddWithValue("@StartDate", DateTime.Now.ToString("yyyy-MM-dd"))
        cmd.Parameters.AddWithValue("@EndDate", DateTime.Now.ToString("yyyy-MM-dd"))
        cmd.Parameters.AddWithValue("@StartHour", DateTime.Now.ToString("HHmm"))
        cmd.Parameters.AddWithValue("@EndHour", DateTime.Now.ToString("HHmm"))
        ' The agent number serves as the owner filter, so each client only runs its own campaigns.
        cmd.Parameters.AddWithValue("@UserId", publicitems.AgentNumber)
        Dim reader As MySqlDataReader = cmd.ExecuteReader
        While reader.Read
            Dim ivrDialer As New iDialer
            Dim campainName As String = CStr(reader("CampainName"))
            ivrDialer.CampainName = CStr(reader("CampainName"))
            ivrDialer.CampainId = CInt(reader("MCampainId"))
            ivrDialer.StartDate = CDate(reader("StartDate"))
            ivrDialer.EndDate = CDate(reader("EndDate"))
            ivrDialer.StartTime = CInt(reader("StartHour"))
            ivrDialer.EndTime = CInt(reader("EndHour"))
            ivrDialer.Trunk = CStr(reader("Trunk"))
            ivrDialer.Queue = CStr(reader("Queue"))
            ivrDialer.MaxChannel = CInt(reader("MaxChannel"))
            ivrDialer.MaxRetry = CInt(reader("MaxRetry"))
            ' A null CallOwnList becomes -1.
            ivrDialer.CallOwnList = CType(publicitems.ChkNullToNumber(reader("CallOwnList"), -1), Integer)
            ' A campaign that is already running is skipped by jumping to the end of the loop
            ' body. The dialer object built above is then discarded.
            For i = 0 To iDialers.Count - 1
                If iDialers(i).CampainId = reader("MCampainId") Then
                    GoTo dContinue
                End If
            Next
            ' The dialer is added to iDialers before its thread starts. That order lets cdr_Event
            ' and the status timer find it as soon as it begins dialing. Each campaign gets its
            ' own thread and shares the form's Asterisk manager.
            ivrDialer.manager = manager
            iDialers.Add(ivrDialer)
            Dim thdial As Thread = New Thread(AddressOf ivrDialer.Start)
            thdial.Start()
            publicitems.LogDb("Ivr Kampanyası Başlatıldı", "Ivr Kampanyası :" & campainName)
dContinue:
        End While
        reader.Close()
        myconnection.Close()
    End Sub
    ''' <summary>
    ''' Finds the grid row whose MCampainId matches each running dialer and writes that dialer's
    ''' status and count text into WorkingNow. When a dialer reports "Bitti", the row's Status is
    ''' also set to "Tamamlandı". Rows without a dialer are left as they are.
    ''' </summary>
    Private Sub tmrIvrStatus_Tick(sender As Object, e As EventArgs) Handles tmrIvrStatus.Tick
        Try
            For i As Integer = 0 To iDialers.Count - 1
                For j As Integer = 0 To dgvIvr.DataRowCount - 1
                    Dim drv = CType(dgvIvr.GetRow(j), DataRowView)
                    If iDialers(i).CampainId = drv("MCampainId") Then
                        drv("WorkingNow") = iDialers(i).DialerStatus & " " & iDialers(i).CoutStatus
                        If iDialers(i).DialerStatus = "Bitti" Then
                            drv("Status") = "Tamamlandı"
                        End If
                        Exit For
                    End If
                Next
            Next
        Catch ex As Exception
            log.WriteLog("tmrIvrStatus_Tick", "", ex.ToString)
        End Try
    End Sub
#End Region
#Region "Oto Dialer"
    ''' <summary>
    ''' Runs the outbound campaign check on each tick and logs any error, so one failure does not
    ''' escape the timer handler.
    ''' </summary>
    Private Sub tmrOto_Tick(sender As Object, e As EventArgs) Handles tmrOto.Tick
        Try
            CheckOtoCampain()
        Catch ex As Exception
            log.WriteLog("tmrOto_Tick", "", ex.ToString)
        End Try
    End Sub

#End Region

End Class
