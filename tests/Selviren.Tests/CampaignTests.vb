Imports System.Reflection
Imports System.Windows.Forms
Imports Selviren
Imports Xunit

''' <summary>
''' Campaign editors (EditIvrCampain / EditOtoCampain) driven as the program does: the dialogs are
''' shown modally and a UI timer acts on each window once it is up (the picker, the editor, the
''' message box). Rows belong to test agent 9907 and FileNo CMPT*, removed before and after.
''' </summary>
Public Class CampaignTests
    Implements IDisposable

    ''' <summary>
    ''' Every campaign row the tests create or check carries this user number, and Cleanup deletes
    ''' only by it, so campaigns and logs of other users in the same database are never touched.
    ''' </summary>
    Const Agent As String = "9907"
    ''' <summary>
    ''' Filled by WatchMessages in the order the boxes appear; tests compare the whole array, so an
    ''' extra, missing or reordered message fails them.
    ''' </summary>
    Private ReadOnly Messages As New List(Of String)
    ''' <summary>
    ''' Every timer that OnShown and WatchMessages start is kept here so Dispose can stop it; a
    ''' timer left running would go on polling and could act on windows opened by a later test.
    ''' </summary>
    Private ReadOnly Timers As New List(Of Timer)

    ''' <summary>
    ''' Sets the program's shared AgentNumber field through reflection, looking the type up by name,
    ''' so the editors stamp new campaigns with this user. Cleanup runs first so rows left by an
    ''' aborted run cannot inflate the counts asserted later.
    ''' </summary>
    Sub New()
        GetType(EditIvrCampain).Assembly.GetType("Selviren.publicitems").GetField("AgentNumber").SetValue(Nothing, Agent)
        Cleanup()
        ' For i = 2 the row is FileNo CMPT2, Phone0 5550002, an empty work phone, relative Yakın
        ' on 5559992 and Total 200; only i = 1 gets the work phone 2120001.
        For i = 1 To 3
            ' The first customer also has a work phone, the second a relative's phone.
            Q("Insert Into Customers(GroupId,FileNo,Name0,Phone0,Phone1,Name3,Phone3,Total,Agent) Values(1,@p0,@p1,@p2,@p3,@p4,@p5,@p6,101)",
              "CMPT" & i, "Test Borçlu " & i, "555000" & i, If(i = 1, "2120001", ""), If(i = 2, "Yakın", ""), If(i = 2, "5559992", ""), 100 * i)
        Next
    End Sub

    ''' <summary>
    ''' Timers are stopped before the rows go, so no tick can click a handler that writes rows after
    ''' Cleanup has run.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Timers.ForEach(Sub(t) t.Stop())
        Cleanup()
    End Sub

    ''' <summary>
    ''' Items are deleted before their campaigns because the item filter finds campaign ids through
    ''' a subquery on the campaign table; once the campaigns are gone, that subquery can no longer
    ''' reach the items.
    ''' </summary>
    Private Shared Sub Cleanup()
        Q("Delete From MCampainItems Where MCampainId In (Select MCampainId From MCampains Where UserId=@p0)", Agent)
        Q("Delete From MCampains Where UserId=@p0", Agent)
        Q("Delete From OCampainItems Where OCampainId In (Select OCampainId From OCampains Where UserId=@p0)", Agent)
        Q("Delete From OCampains Where UserId=@p0", Agent)
        Q("Delete From Customers Where FileNo Like 'CMPT%'")
        Q("Delete From Log Where LogUser=@p0", Agent)
    End Sub

    ''' <summary>The first row's values of the given columns, as "a|b|c".</summary>
    Private Shared Function Vals(dt As DataTable, ParamArray cols() As String) As String
        ' Reads only row 0, so an empty table throws instead of comparing. DBNull becomes the text
        ' "NULL" so a null column is told apart from an empty string; Status 0 and EndHour 2030
        ' give "0|2030".
        Return String.Join("|", cols.Select(Function(c) If(IsDBNull(dt.Rows(0)(c)), "NULL", CStr(dt.Rows(0)(c)))))
    End Function

    ''' <summary>
    ''' Once a window matching pred opens (inside some modal loop), runs act on it once. An error
    ''' in act closes that window and is thrown again by Check.
    ''' </summary>
    Private Failure As Exception
    ''' <summary>
    ''' ShowDialog blocks the test thread inside a modal message loop, and a WinForms timer ticks on
    ''' that loop, so polling every 200 ms is how the test acts inside the dialog. If several
    ''' visible forms match, the last one in OpenForms is used, because each match overwrites found.
    ''' </summary>
    Private Sub OnShown(pred As Func(Of Form, Boolean), act As Action(Of Form))
        Dim tm As New Timer With {.Interval = 200}
        Timers.Add(tm)
        AddHandler tm.Tick, Sub()
                                Dim found As Form = Nothing
                                For Each f As Form In Application.OpenForms
                                    If f.Visible AndAlso pred(f) Then found = f
                                Next
                                ' Nothing matching is up yet; the timer stays on and tries again
                                ' on the next tick.
                                If found Is Nothing Then Exit Sub
                                ' Stopped before act runs, because act may open a nested modal
                                ' dialog whose message loop would tick this timer again and run
                                ' act a second time.
                                tm.Stop()
                                Try
                                    act(found)
                                Catch ex As Exception
                                    ' Handlers invoked through reflection throw a wrapper
                                    ' exception, so the inner one is kept when there is one. Only
                                    ' the latest failure is kept.
                                    Failure = If(ex.InnerException, ex)
                                    ' Closing the window lets the blocked ShowDialog return, so a
                                    ' failing act ends the test through Check rather than hanging
                                    ' it.
                                    found.Close()
                                End Try
                            End Sub
        tm.Start()
    End Sub

    ''' <summary>Answers every message box with OK, keeping its text.</summary>
    Private Sub WatchMessages()
        ' A box can still be listed in OpenForms on the tick after it is answered, so the set
        ' makes sure each box is recorded and answered only once.
        Dim seen As New HashSet(Of Form)
        Dim tm As New Timer With {.Interval = 200}
        Timers.Add(tm)
        AddHandler tm.Tick, Sub()
                                For Each f As Form In Application.OpenForms
                                    ' The message box form is matched by its type name because the
                                    ' test never references that type directly.
                                    If f.GetType().Name = "MessageBoxForm" AndAlso seen.Add(f) Then
                                        Messages.Add(f.Text & ": " & MessageText(f))
                                        ' Setting DialogResult on a modal form closes it, so the
                                        ' MessageBox.Show call that is waiting returns OK.
                                        f.DialogResult = DialogResult.OK
                                        ' Stops after one box per tick, because closing a form
                                        ' changes OpenForms while it is being enumerated; a box
                                        ' opened right behind it is handled on a later tick.
                                        Exit For
                                    End If
                                Next
                            End Sub
        tm.Start()
    End Sub

    ''' <summary>
    ''' Call this after each ShowDialog returns. An exception raised inside a timer tick never
    ''' reaches the test method, so this is what makes it fail, with the window's exception as the
    ''' inner one.
    ''' </summary>
    Private Sub Check()
        If Failure IsNot Nothing Then Throw New Exception("Pencere içinde hata", Failure)
    End Sub

    <Fact>
    Public Sub IvrCampaign_PickCustomers_Save_ThenEditKeepsItems()
        Dim ed As New EditIvrCampain
        ' The picker lists every customer; the user's filter leaves the three test files.
        OnShown(Function(f) TypeOf f Is SelectCustomers,
                Sub(f)
                    ' The picker's grid is bound to a DataTable. Deleting every non-test row and
                    ' then calling AcceptChanges removes those rows outright, so the OK handler
                    ' sees only CMPT1..3 and not rows still in the Deleted state.
                    Dim dt As DataTable = Ctl(f, "dgCustomers").DataSource
                    For Each r In dt.Select("FileNo Not Like 'CMPT%'")
                        r.Delete()
                    Next
                    dt.AcceptChanges()
                    Click(f, "btnOk_Click")
                End Sub)
        ' Both timers poll at once. The button that selects customers blocks in the picker's own
        ' modal loop, and there the first timer finds the picker and confirms it. Only after that
        ' does OK save the campaign.
        OnShown(Function(f) f Is ed,
                Sub(f)
                    Ctl(ed, "txtCampainName").Text = "Test Ivr"
                    ' "Kanal Sayısı" typed into the spin box, as the user does.
                    CType(Ctl(ed, "txtMaxChannel"), Control).Controls.OfType(Of NumericUpDown).Single().Controls.OfType(Of TextBox).Single().Text = "2"
                    Click(ed, "btnSelectCustomers_Click")
                    Click(ed, "btnOk_Click")
                End Sub)
        Assert.Equal(DialogResult.OK, ed.ShowDialog())
        Check()

        Dim c = Q("Select * From MCampains Where UserId=@p0", Agent)
        Assert.Equal(1, c.Rows.Count)
        ' Only the name and the channel count 2 are set by the test; the status, hours, trunk and
        ' CallOwnList are the editor's own values. RecordCount 3 is the three picked files.
        Assert.Equal("Test Ivr|1|900|1800|Otomatik|3|-1|2", Vals(c, "CampainName", "Status", "StartHour", "EndHour", "Trunk", "RecordCount", "CallOwnList", "MaxChannel"))
        Dim id As Integer = c.Rows(0)("MCampainId")
        ' One item per customer, with what iDialer dials: Phone0..2 and FileNo/Name0.
        Dim items = Q("Select i.MCampainItemId,i.FileNo,i.Phone0,i.Phone1,i.Total,i.Agent From MCampainItems i Join Customers c On c.RecId=i.CustomerId And c.Name0=i.Name0 Where MCampainId=@p0 Order by FileNo", id)
        Assert.Equal(3, items.Rows.Count)
        Assert.Equal("CMPT1|5550001|2120001|100|101", Vals(items, "FileNo", "Phone0", "Phone1", "Total", "Agent"))

        ' Editing loads the campaign and its items; saving without picking again keeps the items.
        Dim ed2 As New EditIvrCampain With {.Id = id}
        ' Starts at -1 so that, if the timer never reached the editor, the assertion on the row
        ' count fails instead of passing on a default value.
        Dim shown As Integer = -1
        OnShown(Function(f) f Is ed2,
                Sub(f)
                    shown = CType(Ctl(ed2, "dgCampainItems").DataSource, DataTable).Rows.Count
                    Assert.Equal("Test Ivr", Ctl(ed2, "txtCampainName").Text)
                    Ctl(ed2, "txtCampainName").Text = "Test Ivr 2"
                    ' Index 0 of the status list is stored as Status 0, and the typed end hour
                    ' "2030" is stored as 2030; both are asserted after the save.
                    Ctl(ed2, "ddlStatus").SelectedIndex = 0
                    Ctl(ed2, "txtEndHour").Text = "2030"
                    Click(ed2, "btnOk_Click")
                End Sub)
        Assert.Equal(DialogResult.OK, ed2.ShowDialog())
        Check()
        Assert.Equal(3, shown)
        c = Q("Select CampainName,Status,EndHour From MCampains Where MCampainId=@p0", id)
        Assert.Equal("Test Ivr 2|0|2030", Vals(c, "CampainName", "Status", "EndHour"))
        ' The smallest item id is unchanged, so the three items were kept rather than deleted and
        ' inserted again, which would have given them new, higher ids.
        Assert.Equal(items.Rows(0)("MCampainItemId"), Q("Select Min(MCampainItemId) From MCampainItems Where MCampainId=@p0", id).Rows(0)(0))
    End Sub

    <Fact>
    Public Sub OtoCampaign_NoNameOrNoCustomers_ShowsMessageAndSavesNothing()
        Dim ed As New EditOtoCampain
        ' The watcher answers both error boxes while each click handler is blocked in
        ' MessageBox.Show, so the handler carries on and returns to this timer.
        WatchMessages()
        OnShown(Function(f) f Is ed,
                Sub(f)
                    ' The first OK with an empty name gives the first message. Once a name is set,
                    ' the second OK gives the second message, because no files were picked. Close
                    ' then makes ShowDialog return something other than OK.
                    Click(ed, "btnOk_Click")
                    Ctl(ed, "txtCampainName").Text = "Boş Kampanya"
                    Click(ed, "btnOk_Click")
                    ed.Close()
                End Sub)
        Assert.NotEqual(DialogResult.OK, ed.ShowDialog())
        Check()
        Assert.Equal({"Hata: Kampanya adını giriniz.", "Hata: Kampanyaya föy seçiniz."}, Messages.ToArray())
        Assert.Equal(0, Q("Select * From OCampains Where UserId=@p0", Agent).Rows.Count)
    End Sub

    <Fact>
    Public Sub OtoReport_RecreateAsIvr_MakesNewCampaignOfShownRows()
        ' A finished auto-dial campaign with results, as the dialer and cdr_Event leave it.
        Q("Insert Into OCampains(UserId,Status,CampainName,Trunk,Queue,QueueType,StartDate,EndDate) Values(@p0,2,'Eski Oto','Otomatik',400,'queue',CURDATE(),CURDATE())", Agent)
        ' Rows(0) is the only row, since the constructor's Cleanup removed every earlier campaign
        ' of this user.
        Dim oid As Integer = Q("Select OCampainId From OCampains Where UserId=@p0", Agent).Rows(0)(0)
        Q("Insert Into OCampainItems(OCampainId,CustomerId,GroupName,FileNo,Name0,Phone0,Phone1,Phone2,Name3,Phone3,Total,Agent,Result,CallCount0) " &
          "Select @p0,RecId,'Genel',FileNo,Name0,Phone0,Phone1,Phone2,Name3,Phone3,Total,Agent,'Cevap Yok',1 From Customers Where FileNo Like 'CMPT%'", oid)

        Dim rep As New ReportOtoCampain With {.Id = oid}
        ' The recreate button opens an EditIvrCampain modally from inside the report's own modal
        ' loop. There the second timer names the new campaign and saves it, and the report then
        ' closes with OK.
        OnShown(Function(f) f Is rep, Sub(f) Click(rep, "bntRecreate1_Click"))
        OnShown(Function(f) TypeOf f Is EditIvrCampain,
                Sub(f)
                    Ctl(f, "txtCampainName").Text = "Yeniden Ivr"
                    Click(f, "btnOk_Click")
                End Sub)
        Assert.Equal(DialogResult.OK, rep.ShowDialog())
        Check()
        Assert.Equal("Ivr", rep.Recreate)

        Dim c = Q("Select MCampainId,RecordCount,Status From MCampains Where UserId=@p0 And CampainName='Yeniden Ivr'", Agent)
        Assert.Equal(1, c.Rows.Count)
        ' RecordCount 3 matches the report's three rows, and the new campaign starts with Status
        ' 1, unlike the source campaign's 2.
        Assert.Equal("3|1", Vals(c, "RecordCount", "Status"))
        ' The new items are the report's rows without their old results or counts.
        Dim items = Q("Select i.Phone0,i.Result,i.CallCount0 From MCampainItems i Join OCampainItems o On o.CustomerId=i.CustomerId And o.FileNo=i.FileNo Where i.MCampainId=@p0 And o.OCampainId=@p1 Order by i.FileNo", c.Rows(0)(0), oid)
        Assert.Equal(3, items.Rows.Count)
        ' The source rows had the result Cevap Yok and CallCount0 1; the new item has a NULL
        ' result and a count of 0, so the old outcome was not carried over.
        Assert.Equal("5550001|NULL|0", Vals(items, "Phone0", "Result", "CallCount0"))
    End Sub

    ''' <summary>Sets up a campaign in its editor from the picker's view of the test customers.</summary>
    Private Sub NewCampaign(ed As Form, name As String)
        ' The picker is shown without being modal so its grid loads, then it is trimmed to the
        ' test files the same way as in the first test.
        Dim sc As New SelectCustomers
        sc.Show()
        Dim dt As DataTable = Ctl(sc, "dgCustomers").DataSource
        For Each r In dt.Select("FileNo Not Like 'CMPT%'")
            r.Delete()
        Next
        dt.AcceptChanges()
        ' The editor's public dgv field is pointed at the picker's filtered view, and then
        ' RecreateCampaing is invoked, so the editor builds its items from those three rows
        ' without a picker dialog.
        ed.GetType().GetField("dgv").SetValue(ed, Ctl(sc, "dgCustomers").MainView)
        ed.GetType().GetMethod("RecreateCampaing").Invoke(ed, Nothing)
        OnShown(Function(f) f Is ed,
                Sub(f)
                    ' Open all day, only the mobile phones, all three at once, to extension 100.
                    Ctl(ed, "txtCampainName").Text = name
                    Ctl(ed, "txtStartHour").Text = "0000"
                    Ctl(ed, "txtEndHour").Text = "2359"
                    ' Index 1 of the call-list choice is the setting the comment above names as
                    ' mobile phones only.
                    Ctl(ed, "ddlCallOwnList").SelectedIndex = 1
                    Ctl(ed, "txtMaxChannel").EditValue = 3
                    ' Chooses the queue whose item value is 100, the extension that the running
                    ' test later expects on answered automatic-dial calls.
                    For Each item In Ctl(ed, "ddlQueue").Properties.Items
                        If item.Value = 100 Then Ctl(ed, "ddlQueue").SelectedItem = item
                    Next
                    Click(ed, "btnOk_Click")
                End Sub)
        Assert.Equal(DialogResult.OK, ed.ShowDialog())
        Check()
        ' The picker is closed only after the save, since the editor was given the picker's view
        ' to read.
        sc.Close()
    End Sub

    <Fact>
    Public Sub Campaigns_RunByThemselves_ThroughPbx_ResultsAndFinish()
        NewCampaign(New EditIvrCampain, "Çalışan Ivr")
        NewCampaign(New EditOtoCampain, "Çalışan Oto")
        ' frmMain's timer work without its window: the AMI connection with cdr_Event, then one tick
        ' of each campaign timer.
        Dim main As Object = Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(frmMain))
        GC.SuppressFinalize(main)
        ' Both lists are set here because the constructor that would set them has not run, and the
        ' campaign checks add their dialers to them.
        main.iDialers = New List(Of iDialer)
        main.oDialers = New List(Of oDialer)
        ' The non-public logger field is filled for the same reason, since the invoked methods
        ' write through it.
        GetType(frmMain).GetField("log", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(main, New Logger)
        ' The manager connection is set up before either campaign check, so it is already there
        ' when the checks run. Each method is invoked once, which equals one timer tick.
        For Each m In {"InitAsteriskManager", "CheckIvrCampain", "CheckOtoCampain"}
            GetType(frmMain).GetMethod(m, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main, Nothing)
        Next
        ' One dialer of each kind, because each check found exactly one active campaign of this
        ' user.
        Assert.Equal(1, main.iDialers.Count)
        Assert.Equal(1, main.oDialers.Count)
        ' Each dialer calls, waits for its calls to end, re-reads its list after a minute and,
        ' with nothing left under MaxRetry, marks its campaign finished.
        Dim until = Now.AddSeconds(180)
        ' Polls every 2 seconds for up to 180 seconds. The query adds up the finished (Status 2)
        ' campaigns of both kinds, and the loop ends when it reaches 2 or time runs out.
        Do While Now < until AndAlso CInt(Q("Select (Select Count(*) From MCampains Where UserId=@p0 And Status=2)+(Select Count(*) From OCampains Where UserId=@p0 And Status=2)", Agent).Rows(0)(0)) < 2
            Threading.Thread.Sleep(2000)
        Loop
        ' The manager connection is closed before the assertions, so a failing assertion does not
        ' leave it open for other tests.
        GetType(frmMain).GetMethod("CloseAsteriskManager", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main, Nothing)
        Assert.Equal("Bitti|Bitti", main.iDialers(0).DialerStatus & "|" & main.oDialers(0).DialerStatus)
        For Each t In {"M", "O"}
            ' The prefix M or O builds the table names, for example MCampainItems joined to
            ' MCampains. The Customers join brings in the columns that the call handling updates.
            Dim items = Q("Select i.Result,i.CallCount0,c.LastCallExt,c.MessageCount From " & t & "CampainItems i Join " & t & "Campains k On k." & t & "CampainId=i." & t & "CampainId Join Customers c On c.RecId=i.CustomerId Where k.UserId=@p0", Agent)
            Assert.Equal(3, items.Rows.Count)
            For Each r As DataRow In items.Rows
                ' The stand-in answers some calls and not others; every call has its result.
                Assert.Contains(CStr(r("Result")), {"Başarılı", "Cevap Yok", "Meşgul"})
                Assert.True(r("CallCount0") >= 1)
                ' An answered automatic-dial call is recorded against extension 100, the queue
                ' chosen in NewCampaign.
                If r("Result") = "Başarılı" And t = "O" Then Assert.Equal("100", r("LastCallExt"))
                ' For an answered IVR call, the customer's MessageCount must have gone up.
                If r("Result") = "Başarılı" And t = "M" Then Assert.True(r("MessageCount") >= 1)
            Next
        Next
        ' The report shows the results the calls left.
        Dim rep As New ReportOtoCampain With {.Id = Q("Select OCampainId From OCampains Where UserId=@p0", Agent).Rows(0)(0)}
        ' Show loads the report's grid from the database, so its three rows with a Result show
        ' that the results were stored.
        rep.Show()
        Assert.Equal(3, CType(Ctl(rep, "dgOto").DataSource, DataTable).Select("Result Is Not Null").Length)
        rep.Close()
    End Sub

    <Fact>
    Public Sub OtoCdr_OtherTrunk_AnswerWithoutDestinationChannelIsStoredAndFreesTheDial()
        ' Another trunk than "Otomatik" takes each CDR as it comes; an answer that names no destination
        ' channel is stored as failed with its seconds, as on the automatic trunk, and its dial is free again.
        Q("Insert Into OCampains(UserId,Status,CampainName,Trunk,StartDate,EndDate) Values(@p0,1,'Cdr Oto','SIP/hat',CURDATE(),CURDATE())", Agent)
        Dim id As Integer = Q("Select OCampainId From OCampains Where UserId=@p0", Agent).Rows(0)(0)
        Q("Insert Into OCampainItems(OCampainId,FileNo) Values(@p0,'CMPT1')", id)
        Dim item As Integer = Q("Select OCampainItemId From OCampainItems Where OCampainId=@p0", id).Rows(0)(0)
        ' The dialer is built by hand with one dial in the Aranıyor state for the item, so
        ' cdr_Event has a dial to find and reset.
        Dim dialer As New oDialer With {.CampainId = id, .Trunk = "SIP/hat"}
        dialer.Dials.Add(New oDial With {.TrackId = item, .DialStatus = "Aranıyor"})
        Dim main As Object = Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(frmMain))
        GC.SuppressFinalize(main)
        main.iDialers = New List(Of iDialer)
        main.oDialers = New List(Of oDialer) From {dialer}
        GetType(frmMain).GetField("log", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(main, New Logger)
        ' The AccountCode carries "O", the campaign id and the item id, which tie this record to
        ' the dialer and dial above. Disposition is ANSWERED, but no destination channel is given.
        Dim fields As New Dictionary(Of String, String) From {{"AccountCode", "O|" & id & "|0|" & item}, {"Source", "5550001"}, {"Destination", "100"},
                                                              {"LastApplication", "Dial"}, {"Disposition", "ANSWERED"}, {"BillableSeconds", "7"}}
        ' CdrEvent is created through its non-public constructor that takes the field dictionary,
        ' the same form in which the manager library delivers it.
        Dim cdr = Activator.CreateInstance(GetType(Asterisk.NET.Manager.Event.CdrEvent), BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {fields}, Nothing)
        GetType(frmMain).GetMethod("cdr_Event", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main, {Nothing, cdr})
        ' The answer with no destination channel is stored as Başarısız, with Duration taken from
        ' BillableSeconds (7) and one call counted.
        Assert.Equal("Başarısız|7|1", Vals(Q("Select Result,Duration,CallCount0 From OCampainItems Where OCampainItemId=@p0", item), "Result", "Duration", "CallCount0"))
        ' The dial goes back to Hazır, so the dialer can use it again.
        Assert.Equal("Hazır", dialer.Dials(0).DialStatus)
    End Sub

    <Fact>
    Public Sub IvrDialer_CallNotSent_CountsOnTheDialledColumn()
        ' Only the work phones (column 1), through a manager that cannot connect.
        Q("Insert Into MCampains(UserId,CampainName) Values(@p0,'Bağlantısız Ivr')", Agent)
        Dim id As Integer = Q("Select MCampainId From MCampains Where UserId=@p0", Agent).Rows(0)(0)
        Q("Insert Into MCampainItems(MCampainId,FileNo,Name0,Phone1) Values(@p0,'CMPT1','Test Borçlu 1','2120001')", id)
        ' EndDate today with EndTime 2400 keeps the campaign open for the whole day. The manager
        ' points at a port where no connection can be made, so every call attempt fails.
        ' CallOwnList 1 selects column 1, the work phone, as the comment above says.
        Dim dialer As New iDialer With {.CampainId = id, .EndDate = Today, .EndTime = 2400, .Trunk = "Otomatik", .Queue = "100", .MaxChannel = 1, .MaxRetry = 1,
                                        .CallOwnList = 1, .manager = New Asterisk.NET.Manager.ManagerConnection("127.0.0.1", 1, "x", "x")}
        ' A background thread, so a dialer loop that is still running cannot keep the test process
        ' alive after the run.
        Dim worker As New Threading.Thread(AddressOf dialer.Start) With {.IsBackground = True}
        worker.Start()
        Dim until = Now.AddSeconds(20)
        ' Polls every 200 ms for up to 20 seconds until the item has any result.
        Do While Now < until AndAlso Q("Select Result From MCampainItems Where MCampainId=@p0 And Result Is Not Null", id).Rows.Count = 0
            Threading.Thread.Sleep(200)
        Loop
        ' The dialer's status is set to Durdu before the assertion.
        dialer.DialerStatus = "Durdu"
        ' The failure is counted in CallCount1 because column 1 was dialled; CallCount0 stays 0.
        Assert.Equal("Bağlantı Hatası|0|1", Vals(Q("Select Result,CallCount0,CallCount1 From MCampainItems Where MCampainId=@p0", id), "Result", "CallCount0", "CallCount1"))
    End Sub

    <Fact>
    Public Sub DeleteFromMainTabs_OnlyFinishedCampaignGoesWithItsItems()
        ' A finished (2) and an active (1) campaign of each kind, each with one item.
        For Each t In {"M", "O"}
            For Each st In {2, 1}
                ' Status 2 is inserted before 1, and the item insert takes Max(id), so each item
                ' is attached to the campaign inserted just before it.
                Q("Insert Into " & t & "Campains(UserId,Status,CampainName,StartDate,EndDate) Values(@p0,@p1,'Silinecek',CURDATE(),CURDATE())", Agent, st)
                Q("Insert Into " & t & "CampainItems(" & t & "CampainId,FileNo) Select Max(" & t & "CampainId),'CMPT1' From " & t & "Campains Where UserId=@p0", Agent)
            Next
        Next
        ' A real frmMain is constructed here, because its delete buttons read the grids it builds.
        Dim main As New frmMain
        WatchMessages()
        For Each t In {"M", "O"}
            ' Ordered by Status descending, so the finished campaign's delete runs first and the
            ' active one's second.
            Dim ids = Q("Select " & t & "CampainId From " & t & "Campains Where UserId=@p0 Order by Status Desc", Agent).Rows.Cast(Of DataRow).Select(Function(r) r(0)).ToArray()
            For Each id In ids
                GridButton(main, If(t = "M", "btnDeleteIvr_ButtonClick", "btnDeleteOto_ButtonClick"), id)
            Next
            ' Only the active campaign and its item are left.
            Assert.Equal("1", Sql("Select Group_Concat(Status) From " & t & "Campains Where UserId=@p0", Agent))
            ' Only one item is left across both ids, the active campaign's, so the finished
            ' campaign's item went with it.
            Assert.Equal(1L, Sql("Select Count(*) From " & t & "CampainItems Where " & t & "CampainId In (@p0,@p1)", ids(0), ids(1)))
        Next
        Dim ask = "Onay: Bu kaydı silmek istediğinize eminmisiniz ?", refuse = "Hata: Sadece tamamlanan kampanyaları silebilirsiniz."
        ' For each kind, the confirmation comes before the status check. The finished campaign
        ' gives one confirmation; the active one gives a confirmation and then the refusal.
        Assert.Equal({ask, ask, refuse, ask, ask, refuse}, Messages.ToArray())
        ' A delete the database refuses is reported, not dropped.
        Q("Insert Into OCampains(UserId,Status,CampainName,StartDate,EndDate) Values(@p0,2,'Silinecek',CURDATE(),CURDATE())", Agent)
        ' The trigger makes every delete on OCampains fail with the text silinemez. It is dropped
        ' in Finally because it would otherwise block deletes for every later test, including
        ' Cleanup.
        Sql("Create Trigger CampaignDeleteFails Before Delete On OCampains For Each Row Signal SqlState '45000' Set Message_Text = 'silinemez'")
        Try
            GridButton(main, "btnDeleteOto_ButtonClick", Sql("Select Max(OCampainId) From OCampains Where UserId=@p0", Agent))
        Finally
            Sql("Drop Trigger CampaignDeleteFails")
        End Try
        ' The message reports the database's own error text.
        Assert.Contains("silinemez", Messages.Last())
    End Sub
End Class
