' Runs an automated outbound calling campaign. Start loads the campaign items for the current
' phone column from MySQL and spreads them round-robin over MaxChannel dial slots. For each free
' slot it sends an Asterisk Originate. When the queue check is enabled, a 3-second timer parses a
' queue status page into WaitingCalls, and that value holds back new dials. An empty result moves
' CallLists on to the next list, and running out of lists marks the campaign finished in the
' database. Option Compare Text makes status string checks such as DialerStatus = "Durdu"
' case-insensitive.
Option Compare Text
Imports System.Timers
Imports System.Timers.Timer
Public Class oDialer
    Public CampainName As String
    Public CampainId As Integer
    Public StartDate As Date
    Public EndDate As Date
    Public StartTime As Integer
    Public EndTime As Integer
    Public Trunk As String
    Public Queue As String
    Public QueueType As String
    Public MaxChannel As Integer
    Public MaxRetry As Integer
    ''' <summary>
    ''' Rebuilt on every pass of Start with one slot per channel, indexed by the dial slot number.
    ''' </summary>
    Public Dials As IList(Of oDial) = New List(Of oDial)
    ''' <summary>
    ''' Counts passes over the same list. More than 10 passes ends the campaign, and it resets to 0
    ''' whenever CallLists advances.
    ''' </summary>
    Dim LoopCount As Integer = 1
    ''' <summary>
    ''' Start sets "Çalışıyor" while running and "Bitti" when the campaign ends. Setting "Durdu"
    ''' from outside stops the dial loop at its next check.
    ''' </summary>
    Public DialerStatus As String = "Hazır"
    ''' <summary>
    ''' Progress text in the form "current/total", for example "11/250", cleared when the campaign
    ''' finishes.
    ''' </summary>
    Public CoutStatus As String = ""
    Public manager As Asterisk.NET.Manager.ManagerConnection
    ''' <summary>
    ''' Arayacağı listeyi belirliyor
    ''' </summary>
    Public CallLists As Integer = 0
    ''' <summary>
    ''' Kendi listesini arıyor.
    ''' </summary> 
    Public CallOwnList As Integer = -1
    ''' <summary>
    ''' Allows Start to go on to lists 3 through 5 once the lower lists are used up.
    ''' </summary>
    Public CallParentList As Boolean = False
    ''' <summary>
    ''' Önce Agent arıyor
    ''' </summary>
    Public CallAgentsFirst As Boolean = False
    ''' <summary>
    ''' When set and the item's Agent is greater than 0, the call connects to that agent instead of
    ''' Queue.
    ''' </summary>
    Public TransferToAgent As Boolean = False
    ''' <summary>
    ''' Written by QueTimer_Tick. Start only places a new call while this is at most 1.
    ''' </summary>
    Public WaitingCalls As Integer = 0
    Public QueTimer As New Timers.Timer
    ''' <summary>
    ''' Runs on a timer thread. If a tick fails, the catch swallows the error and WaitingCalls keeps
    ''' its previous value.
    ''' </summary>
    Private Sub QueTimer_Tick(sender As Object, e As ElapsedEventArgs)
        Try
            Dim AyarDb = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
            Dim strv = ReadWebPage("https://" & AyarDb.ServerIp & "/queueshow.php?q=" & Queue)

            ' An empty response leaves WaitingCalls unchanged.
            If strv = "" Then Exit Sub
            Dim s() As String
            s = strv.Split(vbCrLf)


            ' Captures the text after each newline up to "max unlimited" on the same line,
            ' ignoring case.
            Dim regex As New System.Text.RegularExpressions.Regex("\n" + "(?<MYDATA>.*?(?=max unlimited))",
                System.Text.RegularExpressions.RegexOptions.IgnoreCase Or System.Text.RegularExpressions.RegexOptions.Multiline)

            Dim matches As System.Text.RegularExpressions.MatchCollection = regex.Matches(strv)

            For Each Match As System.Text.RegularExpressions.Match In matches
                ' For an example match "600 has 2 calls (", removing "(" and trimming gives "600
                ' has 2 calls". The first token "600" is numeric and the third token "2" becomes
                ' WaitingCalls.
                Dim strdata = Match.Value.Replace("(", "").Trim
                If IsNumeric(strdata.Split(" ")(0).Trim) = True Then
                    Dim number = strdata.Split(" ")(0).Trim
                    ' A match with fewer than three tokens throws here, which ends the tick
                    ' through the outer catch.
                    Dim waitin = strdata.Split(" ")(2).Trim
                    If IsNumeric(waitin) = True Then
                        WaitingCalls = waitin
                    End If
                End If
            Next

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Blocks its caller until the campaign stops or finishes. It loops back through oDialStart
    ''' with GoTo, and any error escaping the inner handlers is logged with the campaign id.
    ''' </summary>
    Friend Sub Start()
        Try
            ' Counts 30-second waits for busy slots. It is reset to 0 each time the list advances.
            Dim busyWaitCount = 1
' Each pass clears the slots and rereads the settings, so changes to MaxWaitLoop or the queue
' check take effect on the next pass.
oDialStart:
            Dials.Clear()
            If DialerStatus = "Durdu" Then GoTo Finished
            Dim AyarDb = Model.Servis.AyarServis.SelvirenAyarlarınıOku()

            If AyarDb.CheckQueueOnDialer = "True" And QueueType = "queue" Then
                ' Removing the handler before adding it keeps a single subscription across
                ' repeated passes.
                RemoveHandler QueTimer.Elapsed, AddressOf QueTimer_Tick
                AddHandler QueTimer.Elapsed, AddressOf QueTimer_Tick
                QueTimer.Interval = 3000
                QueTimer.Enabled = True
            End If
            DialerStatus = "Çalışıyor"
            Dim dsdata As New DataSet
            Dim msqlconD = New MySql.Data.MySqlClient.MySqlConnection("server=" & AyarDb.ServerIp & ";user=asistan;database=phonebook;port=" & AyarDb.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
            Dim strSQLD As String
            ' Jumps to the configured own list unless CallLists has already moved past it.
            ' Example: CallOwnList=1 and CallLists=0 set CallLists to 1. If that list is empty,
            ' CallLists becomes 2. On the next pass neither of the first two branches matches, and
            ' without CallParentList and a value of 3 to 5 the campaign finishes.
            If CallOwnList <> -1 And CallLists <= CallOwnList Then
                CallLists = CallOwnList
                ' Picks items that have a non-empty PhoneN, a CallCountN below MaxRetry, and a
                ' Result that is null or not 'Başarılı', fewest attempts first. N comes from
                ' CallLists, so it must be a valid column suffix.
                strSQLD = "Select OCampainItemId,OCampainId,CustomerId,FileNo,Name0 'Name',Phone" & CallLists & " 'Phone',Agent,Duration,Result,CallCount" & CallLists & " 'CallCount' FROM OCampainItems Where OCampainId=@OCampainId and (ISNULL(Phone" & CallLists & ")=0 and Phone" & CallLists & "<>'') and CallCount" & CallLists & "<@CallCount and (ISNULL(Result)=1 Or Result <> 'Başarılı') Order by CallCount,OCampainItemId"
                Dim mDadapterD As New MySql.Data.MySqlClient.MySqlDataAdapter(strSQLD, msqlconD)
                mDadapterD.SelectCommand.Parameters.AddWithValue("@OCampainId", CampainId)
                mDadapterD.SelectCommand.Parameters.AddWithValue("@CallCount", MaxRetry)
                mDadapterD.Fill(dsdata)
                If dsdata.Tables(0).Rows.Count = 0 Then
                    CallLists += 1
                    LoopCount = 0
                    busyWaitCount = 0
                    GoTo oDialStart
                End If
            ElseIf CallOwnList = -1 And CallLists <= 2 Then
                strSQLD = "Select OCampainItemId,OCampainId,CustomerId,FileNo,Name0 'Name',Phone" & CallLists & " 'Phone',Agent,Duration,Result,CallCount" & CallLists & " 'CallCount' FROM OCampainItems Where OCampainId=@OCampainId and (ISNULL(Phone" & CallLists & ")=0 and Phone" & CallLists & "<>'') and CallCount" & CallLists & "<@CallCount and (ISNULL(Result)=1 Or Result <> 'Başarılı') Order by CallCount,OCampainItemId"
                Dim mDadapterD As New MySql.Data.MySqlClient.MySqlDataAdapter(strSQLD, msqlconD)
                mDadapterD.SelectCommand.Parameters.AddWithValue("@OCampainId", CampainId)
                mDadapterD.SelectCommand.Parameters.AddWithValue("@CallCount", MaxRetry)
                mDadapterD.Fill(dsdata)
                If dsdata.Tables(0).Rows.Count = 0 Then
                    CallLists += 1
                    LoopCount = 0
                    busyWaitCount = 0
                    GoTo oDialStart
                End If
            ElseIf CallParentList = True And (CallLists >= 3 And CallLists <= 5) Then
                ' Parent lists read NameN, while lists 0 to 2 always read Name0.
                strSQLD = "Select OCampainItemId,OCampainId,CustomerId,FileNo,Name" & CallLists & " 'Name',Phone" & CallLists & " 'Phone',Agent,Duration,Result,CallCount" & CallLists & " 'CallCount' FROM OCampainItems Where OCampainId=@OCampainId and (ISNULL(Phone" & CallLists & ")=0 and Phone" & CallLists & "<>'') and CallCount" & CallLists & "<@CallCount and (ISNULL(Result)=1 Or Result <> 'Başarılı') Order by CallCount,OCampainItemId"
                Dim mDadapterD As New MySql.Data.MySqlClient.MySqlDataAdapter(strSQLD, msqlconD)
                mDadapterD.SelectCommand.Parameters.AddWithValue("@OCampainId", CampainId)
                mDadapterD.SelectCommand.Parameters.AddWithValue("@CallCount", MaxRetry)
                mDadapterD.Fill(dsdata)
                If dsdata.Tables(0).Rows.Count = 0 Then
                    CallLists += 1
                    LoopCount = 0
                    busyWaitCount = 0
                    GoTo oDialStart
                End If
            Else
                GoTo FinishCampain
            End If


            If dsdata.Tables(0).Rows.Count > 0 Then
                Dim dial As Integer = 0
                ' Slot 0 is indexed below, so MaxChannel must be at least 1.
                For i = 0 To MaxChannel - 1

                    Dials.Add(New oDial)
                    Dials(i).DialIndex = i
                Next
                Dim d = 0
' d advances only when an item is handed to a slot. Busy slots are skipped without using up an
' item.
NewCall:        Do While d < dsdata.Tables(0).Rows.Count
                    If DialerStatus = "Durdu" Then GoTo Finished
                    ' EndTime is compared numerically with the current HHmm. Example: EndTime 1800
                    ' keeps dialing at "1759" and stops at "1800". Any failing condition sets
                    ' "Durdu" and leaves without marking the campaign finished.
                    If DialerStatus = "Çalışıyor" And EndDate >= Now.Date And EndTime > Now.ToString("HHmm") Then
                        If Dials(dial).DialStatus = "Hazır" And WaitingCalls <= 1 Then
                            ' Logs progress on items 0, 10, 20 and so on.
                            If d.ToString.EndsWith("0") Then
                                LogDb("Otomatik Arama Kampanyası Devam Ediyor", "Otomatik Arama Kampanyası :" & CampainName & " Çalışıyor " & d + 1 & "/" & dsdata.Tables(0).Rows.Count)
                            End If
                            Dials(dial).TrackId = dsdata.Tables(0).Rows(d)("OCampainItemId")
                            Dials(dial).DialStatus = "Arıyor"
                            Dials(dial).WaitLoop = 0
                            Dim action As Asterisk.NET.Manager.Action.OriginateAction = New Asterisk.NET.Manager.Action.OriginateAction
                            Try


                                ' Agents-first makes the agent or queue the originating Channel
                                ' and the customer the Exten. The other branch dials the customer
                                ' first and connects them to the agent or queue.
                                If CallAgentsFirst = True Then
                                    If TransferToAgent = True And ChkNullToNumber(dsdata.Tables(0).Rows(d)("Agent"), 0) > 0 Then
                                        action.Channel = "Local/" & dsdata.Tables(0).Rows(d)("Agent") & "@from-internal"
                                    Else
                                        action.Channel = "Local/" & Queue & "@from-internal"
                                    End If
                                    ' A trunk named "Otomatik…" leaves routing to the
                                    ' from-internal dialplan. Any other trunk is put in front of
                                    ' the number.
                                    If Trunk.StartsWith("Otomatik") Then
                                        action.Exten = dsdata.Tables(0).Rows(d)("Phone")
                                    Else
                                        action.Exten = Trunk & "/" + dsdata.Tables(0).Rows(d)("Phone")
                                    End If

                                    action.Context = "from-internal"
                                    action.Priority = 1

                                    If CallLists = 0 Or CallLists = 1 Or CallLists = 2 Then
                                        ' Example: FileNo 123, campaign 7, list 1, name X and
                                        ' phone 555 give "123|O7|1|X<555>". Parent lists put "*"
                                        ' before the name.
                                        action.CallerId = dsdata.Tables(0).Rows(d)("FileNo") & "|O" & CampainId & "|" & CallLists & "|" & Turkce(dsdata.Tables(0).Rows(d)("Name")) & "<" & dsdata.Tables(0).Rows(d)("Phone") & ">"
                                    Else
                                        action.CallerId = dsdata.Tables(0).Rows(d)("FileNo") & "|O" & CampainId & "|" & CallLists & "|*" & Turkce(dsdata.Tables(0).Rows(d)("Name")) & "<" & dsdata.Tables(0).Rows(d)("Phone") & ">"
                                    End If

                                    action.Timeout = 30000
                                    action.Async = True
                                    CoutStatus = d + 1 & "/" & dsdata.Tables(0).Rows.Count
                                    ' Tags the call with campaign, list and item id in the form
                                    ' "O|7|1|42".
                                    action.Account = "O|" & CampainId & "|" & CallLists & "|" & dsdata.Tables(0).Rows(d)("OCampainItemId")

                                    ' Only a successful send moves the slot to "Aranıyor".
                                    ' Otherwise it stays "Arıyor" until WaitLoop releases it.
                                    If manager.SendAction(action, action.Timeout).IsSuccess Then
                                        Dials(dial).DialStatus = "Aranıyor"
                                    End If


                                Else
                                    If TransferToAgent = True And ChkNullToNumber(dsdata.Tables(0).Rows(d)("Agent"), 0) > 0 Then
                                        action.Exten = dsdata.Tables(0).Rows(d)("Agent")
                                    Else
                                        action.Exten = Queue
                                    End If

                                    If Trunk.StartsWith("Otomatik") Then
                                        action.Channel = "Local/" & dsdata.Tables(0).Rows(d)("Phone") & "@from-internal"
                                    Else
                                        action.Channel = Trunk & "/" + dsdata.Tables(0).Rows(d)("Phone")
                                    End If
                                    action.Context = "from-internal"
                                    action.Priority = 1

                                    If CallLists = 0 Or CallLists = 1 Or CallLists = 2 Then
                                        action.CallerId = dsdata.Tables(0).Rows(d)("FileNo") & "|O" & CampainId & "|" & CallLists & "|" & Turkce(dsdata.Tables(0).Rows(d)("Name")) & "<" & dsdata.Tables(0).Rows(d)("Phone") & ">"
                                    Else
                                        action.CallerId = dsdata.Tables(0).Rows(d)("FileNo") & "|O" & CampainId & "|" & CallLists & "|*" & Turkce(dsdata.Tables(0).Rows(d)("Name")) & "<" & dsdata.Tables(0).Rows(d)("Phone") & ">"
                                    End If

                                    action.Timeout = 30000
                                    action.Async = True
                                    CoutStatus = d + 1 & "/" & dsdata.Tables(0).Rows.Count
                                    action.Account = "O|" & CampainId & "|" & CallLists & "|" & dsdata.Tables(0).Rows(d)("OCampainItemId")

                                    If manager.SendAction(action, action.Timeout).IsSuccess Then
                                        Dials(dial).DialStatus = "Aranıyor"
                                    End If


                                End If

                            Catch ex As Exception
                                ' After a send error the slot is freed at once, the item is
                                ' recorded as "Bağlantı Hatası", and a reconnect is attempted.
                                Dials(dial).DialStatus = "Hazır"
                                ErrorRecordO("O", CallLists, Dials(dial).TrackId, "Bağlantı Hatası", 0, 0)
                                Dim l As New Logger
                                l.WriteLog("Queue Oto Call Action", action.ToString, ex.ToString)
                                Try
                                    ' Parses as (IsConnected = True) = False, so it logs in only
                                    ' when disconnected. Login errors are ignored.
                                    If manager.IsConnected = True = False Then manager.Login()
                                Catch
                                End Try
                            End Try

                            ' The item counts as consumed even after an error. Later passes reload
                            ' it only if it still matches the query.
                            d += 1
                        Else
                            ' Each visit to a busy slot counts. After MaxWaitLoop visits the slot
                            ' is forced back to "Hazır", whatever its call state.
                            Dials(dial).WaitLoop += 1
                            If Dials(dial).WaitLoop >= AyarDb.MaxWaitLoop Then
                                Dials(dial).DialStatus = "Hazır"
                            End If
                        End If
                        ' Round-robin over the slots, with a 1-second pause after each full cycle.
                        If dial = MaxChannel - 1 Then
                            dial = 0
                            Threading.Thread.Sleep(1000)
                        Else
                            dial = dial + 1
                        End If
                    Else
                        DialerStatus = "Durdu"

                        GoTo Finished
                    End If
                Loop
                ' Reached after every row of this pass has been handed out.
                LoopCount += 1
                If LoopCount > 10 Then GoTo FinishCampain
' Each busy slot found costs a 30 s wait and rescans. busyWaitCount resets only when the list
' advances, so at most about 10 such waits happen per list.
AgainSleep:     For dx As Integer = 0 To MaxChannel - 1
                    If Dials(dx).DialStatus <> "Hazır" Then
                        busyWaitCount += 1
                        ' After more than 10 waits it stops waiting and goes on to the 60-second
                        ' pause.
                        If busyWaitCount > 10 Then
                            Exit For
                        End If
                        Threading.Thread.Sleep(30000)
                        GoTo AgainSleep
                    End If
                Next
                ' Pauses before querying again so that items whose counts or results changed are
                ' selected again or dropped.
                Threading.Thread.Sleep(60000)
                GoTo oDialStart
            End If
' Reached when no list branch applies or after more than 10 passes, even if items remain.
FinishCampain:
            DialerStatus = "Bitti"
            CoutStatus = ""
            CampainFinished(CampainId)
' Both the stop and the finish paths disable the queue timer here.
Finished:
            QueTimer.Enabled = False
        Catch ex As Exception
            Dim l As New Logger
            l.WriteLog("otoStart", "CampainId : " & CampainId, ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Updates Result, Duration and CallDate of one item. CampainType, CallLists and Agent appear
    ''' only in the error log, and CallCount is not touched.
    ''' </summary>
    Private Sub ErrorRecordO(ByVal CampainType As String, ByVal CallLists As Integer, ByVal RecordId As Integer, Result As String, Duration As Integer, Agent As Integer)
        Try
            Dim AyarDb = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
            Dim msqlcon = New MySql.Data.MySqlClient.MySqlConnection("server=" & AyarDb.ServerIp & ";user=asistan;database=phonebook;port=" & AyarDb.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
            msqlcon.Open()
            Dim updateSql As String = "Update OCampainItems Set Result=@Result,Duration=@Duration,CallDate=@CallDate Where OCampainItemId=@RecordId;"
            Dim mycommand As New MySql.Data.MySqlClient.MySqlCommand(updateSql, msqlcon)
            mycommand.Parameters.AddWithValue("@Result", Result)
            mycommand.Parameters.AddWithValue("@Duration", Duration)
            mycommand.Parameters.AddWithValue("@CallDate", Now.ToString("yyyy-MM-dd HH:mm:ss"))
            mycommand.Parameters.AddWithValue("@RecordId", RecordId)
            mycommand.ExecuteNonQuery()
            msqlcon.Close()

        Catch ex As Exception
            Dim l As New Logger
            l.WriteLog("ErrorRecordO", CampainType & "," & CallLists & "," & RecordId & "," & Result & "," & Duration & "," & Agent, ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Sets Status 2 only on the campaign row whose UserId equals AgentNumber. Failures are logged
    ''' rather than raised.
    ''' </summary>
    Private Sub CampainFinished(ByVal CampainId As String)
        Try
            Dim AyarDb = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
            Dim msqlcon = New MySql.Data.MySqlClient.MySqlConnection("server=" & AyarDb.ServerIp & ";user=asistan;database=phonebook;port=" & AyarDb.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
            msqlcon.Open()
            Dim updateSql As String = "Update OCampains Set Status=2 Where UserId=@UserId and OCampainId=@OCampainId"
            Dim mycommand As New MySql.Data.MySqlClient.MySqlCommand(updateSql, msqlcon)
            mycommand.Parameters.AddWithValue("@OCampainId", CampainId)
            mycommand.Parameters.AddWithValue("@UserId", AgentNumber)
            mycommand.ExecuteNonQuery()
            msqlcon.Close()

        Catch ex As Exception
            Dim l As New Logger
            l.WriteLog("CampainFinished", CampainId, ex.ToString)
        End Try

    End Sub
End Class
