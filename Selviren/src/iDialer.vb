' Runs an outbound call campaign through Asterisk. Start reads the campaign's pending items from
' MySQL one phone column at a time: Phone0 to Phone2 in turn, or a single column when CallOwnList
' is set. It sends an originate request for each item across MaxChannel slots, which are held as
' iDial objects. The campaign fields must be filled in and the shared ManagerConnection set before
' Start is called. Setting DialerStatus to "Durdu" from outside stops the next check. ErrorRecordM
' counts failed attempts against an item, and CampainFinished marks the campaign done once the
' loop ends normally.
Option Compare Text
Imports Model
Imports System.Threading
Imports Asterisk.NET
Imports Asterisk.NET.Manager
Imports Asterisk.NET.Manager.Response
Imports Asterisk.NET.Manager.Event
Imports Asterisk.NET.Manager.Action
Imports Asterisk.NET.EventArgs
Imports DevExpress.XtraEditors
Imports System.Linq
Imports Selviren.Iletisim
Imports MySql.Data.MySqlClient
Imports Newtonsoft.Json.Linq
Imports Newtonsoft.Json
Imports System.Data.OleDb
Imports Microsoft.Ajax.Utilities
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid
Imports Serilog.Formatting
Imports DevExpress.Charts.Model
Imports DevExpress.XtraEditors.ViewInfo
Imports DevExpress.XtraCharts.Native
Imports DevExpress.XtraCharts
Imports DevExpress.XtraRichEdit.Layout
Imports System.Net.NetworkInformation

''' <summary>
''' One dialing slot. TrackId holds the item being dialed, DialStatus holds the slot state ("Hazır"
''' when free, "Arıyor" or "Aranıyor" when busy), and WaitLoop counts how many sweeps found the slot
''' busy.
''' </summary>
Public Class iDial
    Public TrackId As String
    Public StartTime As DateTime
    Public DialStatus As String = "Hazır"
    Public DialIndex As Integer
    Public WaitLoop As Integer
End Class
''' <summary>
''' EndDate and EndTime limit the run: Start stops once the date passes EndDate or the HHmm clock
''' reaches EndTime.
''' </summary>
Public Class iDialer
    Public CampainName As String
    Public CampainId As Integer
    Public StartDate As DateTime
    Public EndDate As DateTime
    Public StartTime As Integer
    Public EndTime As Integer
    Public Trunk As String
    Public Queue As String
    Public MaxChannel As Integer
    Public MaxRetry As Integer
    Public Dials As IList(Of iDial) = New List(Of iDial)
    ''' <summary>
    ''' Counts finished passes over the current phone column; after more than 10 passes the campaign
    ''' ends.
    ''' </summary>
    Dim LoopCount As Integer = 1
    ''' <summary>
    ''' Moves from "Hazır" to "Çalışıyor" while running, to "Durdu" when stopped or out of its time
    ''' window, and to "Bitti" when done.
    ''' </summary>
    Public DialerStatus As String = "Hazır"
    Public CoutStatus As String = ""
    Public manager As ManagerConnection
    ''' <summary>
    ''' Index of the phone column being dialed, used to build the PhoneN and CallCountN column
    ''' names.
    ''' </summary>
    Public CallLists As Integer = 0
    ''' <summary>
    ''' -1 means walk through columns 0 to 2; any other value restricts dialing to that one column.
    ''' </summary>
    Public CallOwnList As Integer = -1
    ''' <summary>
    ''' Blocks the calling thread with sleeps until the campaign finishes or is stopped. Any
    ''' exception ends the run and is logged without marking the campaign finished.
    ''' </summary>
    Friend Sub Start()
        Try
            Dim ii As Integer = 1
            Do
                Dials.Clear()
                If DialerStatus = "Durdu" Then
                    Exit Sub
                End If
                DialerStatus = "Çalışıyor"
                Dim Ayarlar As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                ' Settings are read again on every pass, so a changed server address takes effect
                ' on the next query.
                Dim conn As New MySqlConnection("server=" & Ayarlar.ServerIp & ";user=asistan;database=phonebook;port=" & Ayarlar.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                Dim dtsInfo As New DataSet
                Dim Sql As String
                ' Single-column mode. If the column has no pending rows, CallLists is raised here
                ' and again below, so it ends above CallOwnList; the next pass then falls to Exit
                ' Do. For example, with CallOwnList 1: 1, then 2, then 3, then exit.
                If (CallOwnList <> -1 And CallLists <= CallOwnList) Then
                    CallLists = CallOwnList
                    ' Picks items of this campaign whose phone in this column is non-null and
                    ' non-empty, whose retries in this column are below MaxRetry, and whose result
                    ' is not "Başarılı". Least-tried items come first.
                    Sql = "Select MCampainItemId,MCampainId,CustomerId,FileNo,Name0 'Name',Phone" & CallLists & " 'Phone',Agent,Duration,Result,CallCount" & CallLists & " 'CallCount' FROM MCampainItems Where MCampainId=@MCampainId and (ISNULL(Phone" & CallLists & ")=0 and Phone" & CallLists & "<>'') and CallCount" & CallLists & "<@CallCount and (ISNULL(Result)=1 Or Result <> 'Başarılı') Order by CallCount,MCampainItemId"
                    Dim adpt As New MySqlDataAdapter(Sql, conn)
                    adpt.SelectCommand.Parameters.AddWithValue("@MCampainId", CampainId)
                    adpt.SelectCommand.Parameters.AddWithValue("@CallCount", MaxRetry)
                    adpt.Fill(dtsInfo)
                    If Not dtsInfo.Tables(0).Rows.Count = 0 Then GoTo List
                    CallLists += 1
                    LoopCount = 0
                    ii = 0
                ElseIf (CallOwnList = -1 And CallLists <= 2) Then
                    Sql = "Select MCampainItemId,MCampainId,CustomerId,FileNo,Name0 'Name',Phone" & CallLists & " 'Phone',Agent,Duration,Result,CallCount" & CallLists & " 'CallCount' FROM MCampainItems Where MCampainId=@MCampainId and (ISNULL(Phone" & CallLists & ")=0 and Phone" & CallLists & "<>'') and CallCount" & CallLists & "<@CallCount and (ISNULL(Result)=1 Or Result <> 'Başarılı') Order by CallCount,MCampainItemId"
                    Dim adpt As New MySqlDataAdapter(Sql, conn)
                    adpt.SelectCommand.Parameters.AddWithValue("@MCampainId", CampainId)
                    adpt.SelectCommand.Parameters.AddWithValue("@CallCount", MaxRetry)
                    adpt.Fill(dtsInfo)
                Else
                    Exit Do
                End If
                ' An empty column moves on to the next one and resets LoopCount and ii, so the new
                ' column gets its full pass and wait budgets.
                If dtsInfo.Tables(0).Rows.Count = 0 Then
                    CallLists += 1
                    LoopCount = 0
                    ii = 0
                    Continue Do
                End If
List:
                If dtsInfo.Tables(0).Rows.Count > 0 Then
                    Dim j As Integer = 0

                    ' Slots are rebuilt each pass. With MaxChannel 0, the Dials(0) access below
                    ' throws, and Start ends through the outer Catch.
                    For jj As Integer = 0 To MaxChannel - 1
                        Dim Dial As New iDial
                        Dials.Add(Dial)
                        Dials(jj).DialIndex = jj
                    Next jj
                    j = 0
                    Dim i As Integer = 0
                    ' i advances only when a free slot takes an item. j cycles over the slots,
                    ' with a one-second pause after each full sweep.
                    Do While i < dtsInfo.Tables(0).Rows.Count
                        ' EndTime is compared with the HHmm clock text. With EndTime 1800, the
                        ' clock 1745 continues and 1800 stops. Stopping here exits without calling
                        ' CampainFinished.
                        If DialerStatus = "Çalışıyor" And EndDate >= Now.Date And EndTime > Now.ToString("HHmm") Then
                            If Dials(j).DialStatus = "Hazır" Then
                                ' Logs progress on items 0, 10, 20 and so on.
                                If i.ToString.EndsWith("0") Then
                                    LogDb("Ivr Kampanyası Devam Ediyor", "Ivr Kampanyası :" & CampainName & " Çalışıyor " & i + 1 & "/" & dtsInfo.Tables(0).Rows.Count)
                                End If
                                Dials(j).TrackId = dtsInfo.Tables(0).Rows(i)("MCampainItemId")
                                Dials(j).DialStatus = "Arıyor"
                                Dials(j).WaitLoop = 0
                                Dim OriginateAction As New OriginateAction
                                Try
                                    OriginateAction.Exten = Queue
                                    ' Trunk names starting with "Otomatik" dial through a Local
                                    ' channel in the from-internal context; any other trunk dials
                                    ' Trunk/number directly.
                                    If Trunk.StartsWith("Otomatik") Then
                                        OriginateAction.Channel = "Local/" & dtsInfo.Tables(0).Rows(i)("Phone") & "@from-internal"
                                    Else
                                        OriginateAction.Channel = Trunk & "/" & dtsInfo.Tables(0).Rows(i)("Phone")
                                    End If
                                    OriginateAction.Context = "from-internal"
                                    OriginateAction.Priority = 1
                                    ' The caller ID packs the file number, M plus the campaign id,
                                    ' the column index, and the name passed through Turkce, with
                                    ' the phone in angle brackets.
                                    OriginateAction.CallerId = dtsInfo.Tables(0).Rows(i)("FileNo") & "|M" & CampainId & "|" & CallLists & "|" & Turkce(dtsInfo.Tables(0).Rows(i)("Name")) & "<" & dtsInfo.Tables(0).Rows(i)("Phone") & ">"
                                    OriginateAction.Timeout = 30000
                                    OriginateAction.Async = True
                                    CoutStatus = i + 1 & "/" & dtsInfo.Tables(0).Rows.Count
                                    ' The account value ties the call back to the campaign, the
                                    ' column and the item id.
                                    OriginateAction.Account = "M|" & CampainId & "|" & CallLists & "|" & dtsInfo.Tables(0).Rows(i)("MCampainItemId")

                                    ' With Async set, a successful response only means the manager
                                    ' accepted the originate request, not that the call was
                                    ' answered.
                                    If manager.SendAction(OriginateAction, 30000).IsSuccess() Then
                                        Dials(j).DialStatus = "Aranıyor"
                                    Else
                                        ' On failure the slot is freed and the item's count for
                                        ' this column rises. i still advances, so the item waits
                                        ' for a later pass.
                                        Dials(j).DialStatus = "Hazır"
                                        ErrorRecordM("M", CallLists, Dials(j).TrackId, "Bağlantı Hatası", 0, 0)
                                        Try
                                            If manager.IsConnected = False Then manager.Login()
                                        Catch
                                        End Try
                                    End If
                                Catch ex As Exception
                                    Dim Log As New Logger
                                    Dials(j).DialStatus = "Hazır"
                                    ErrorRecordM("M", CallLists, Dials(j).TrackId, "Bağlantı Hatası", 0, 0)
                                    Try
                                        If manager.IsConnected = False Then manager.Login()
                                    Catch
                                    End Try
                                    Log.WriteLog("Queue Ivr Action", OriginateAction.ToString(), ex.ToString)
                                End Try
                                i += 1
                            Else
                                ' Each visit to a busy slot is about one sweep (roughly one
                                ' second), so a slot is forced free after about 180 seconds.
                                Dials(j).WaitLoop += 1
                                If Dials(j).WaitLoop = 180 Then
                                    Dials(j).DialStatus = "Hazır"
                                End If
                            End If
                            If j = MaxChannel - 1 Then
                                j = 0
                                Threading.Thread.Sleep(1000)
                            Else
                                j += 1
                            End If
                        Else
                            DialerStatus = "Durdu"
                            Exit Sub
                        End If
                    Loop
                    ' All rows of this list are dispatched; more than 10 passes over the same
                    ' column ends the campaign.
                    LoopCount += 1
                    If LoopCount > 10 Then
                        Exit Do
                    End If
b1:
                    ' Waits until every slot is free, sleeping 20 seconds for each busy slot
                    ' found. ii is shared across passes and starts at 1, so the first column
                    ' allows at most nine waits before the campaign ends.
                    For jj As Integer = 0 To MaxChannel - 1
                        If Not Dials(jj).DialStatus = "Hazır" Then
                            ii += 1
                            If ii > 10 Then Exit For
                            Threading.Thread.Sleep(20000)
                            GoTo b1
                        End If
                    Next jj
                    If ii > 10 Then
                        Exit Do
                    End If
                Else
                    Exit Do
                End If
                ' Pauses one minute before querying the same column again, picking up items still
                ' under MaxRetry.
                Threading.Thread.Sleep(60000)

            Loop While DialerStatus = "Çalışıyor"
            ' Reached only on a normal end of the loop, so only then is the campaign marked
            ' finished.
            DialerStatus = "Bitti"
            CoutStatus = ""
            CampainFinished(CampainId)
        Catch ex As Exception
            Dim Log As New Logger
            Log.WriteLog("ivrStart", "CampainId :" & CampainId, ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Records Result, Duration and the time on the item and increments its CallCount for the given
    ''' column; Agent and CampainType appear only in the log line.
    ''' </summary>
    Private Sub ErrorRecordM(ByVal CampainType As String, ByVal CallLists As Integer, ByVal RecordId As Integer, ByVal Result As String, ByVal Duration As Integer, ByVal Agent As Integer)
        Try
            Dim Ayarlar As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
            Dim conn As New MySqlConnection("server=" & Ayarlar.ServerIp & ";user=asistan;database=phonebook;port=" & Ayarlar.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
            conn.Open()
            Dim commandString As String = "Update MCampainItems Set Result=@Result,Duration=@Duration,CallCount" & CallLists & "=(CallCount" & CallLists & "+1),CallDate=@CallDate Where MCampainItemId=@RecordId;"
            Dim cmd As New MySqlCommand(commandString, conn)
            cmd.Parameters.AddWithValue("@Result", Result)
            cmd.Parameters.AddWithValue("@Duration", Duration)
            cmd.Parameters.AddWithValue("@CallDate", Now.ToString("yyyy-MM-dd HH:mm:ss"))
            cmd.Parameters.AddWithValue("@RecordId", RecordId)
            cmd.ExecuteNonQuery()
            conn.Close()
        Catch ex As Exception
            Dim Log As New Logger
            Log.WriteLog("ErrorRecordM", CampainType & "," & CallLists & "," & RecordId & "," & Result & "," & Duration & "," & Agent, ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Sets Status 2 only for the row that matches both the campaign id and AgentNumber as owner.
    ''' </summary>
    Private Sub CampainFinished(ByVal CampainId As String)
        Try
            Dim Ayarlar As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
            Dim conn As New MySqlConnection("server=" & Ayarlar.ServerIp & ";user=asistan;database=phonebook;port=" & Ayarlar.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
            conn.Open()
            Dim commandString As String = "Update MCampains Set Status=2 Where UserId=@UserId and MCampainId=@MCampainId"
            Dim cmd As New MySqlCommand(commandString, conn)
            cmd.Parameters.AddWithValue("@MCampainId", CampainId)
            cmd.Parameters.AddWithValue("@UserId", AgentNumber)
            cmd.ExecuteNonQuery()
            conn.Close()
        Catch ex As Exception
            Dim Log As New Logger
            Log.WriteLog("CampainFinished", CampainId, ex.ToString)
        End Try
    End Sub
End Class
''' <summary>
''' Same fields and defaults as iDial.
''' </summary>
Public Class oDial
    Public TrackId As String
    Public StartTime As DateTime
    Public DialStatus As String = "Hazır"
    Public DialIndex As Integer
    Public WaitLoop As Integer
End Class
