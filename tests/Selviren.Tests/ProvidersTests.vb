Imports System.Data
Imports System.Reflection
Imports System.Windows.Forms
Imports System.Xml.Linq
Imports Selviren
Imports Xunit

''' <summary>
''' SMS, 118 and TCKN provider jobs through the program's forms, against the providers
''' stand-in (stubs/Providers, started by stubs/services.sh) and the phonebook database. The test
''' agent is 9909 and its customer FileNo PRVT1; CrmSettings' provider columns are put back after
''' each test. Provider accounts are those in stubs/Providers/accounts.json.
''' </summary>
Public Class ProvidersTests
    Implements IDisposable

    ''' <summary>
    ''' The test agent's user id. It is inserted by the constructor and removed by Cleanup.
    ''' </summary>
    Const Agent As String = "9909"
    Const Tckn As String = "10000000146"
    ''' <summary>
    ''' Provider columns of CrmSettings, snapshotted by the constructor and written back by Dispose
    ''' by position, so the Select and the Update must list them in the same order. Names beginning
    ''' with a digit are back-quoted, and Split keeps the quotes, so the Update stays valid SQL.
    ''' </summary>
    Const ProviderColumns As String = "SmsUserName,SmsPassword,SmsHeader,`118UserName`,`118Password`,TcknProviderId,TcknSmsUserName,TcknSmsPassword," &
        "TcknTurkcellHeader,TcknVodafoneHeader,TcknAveaHeader,TcknTurkcellCid,TcknTurkcellJid,TcknVodafoneCid,TcknVodafoneJid,TcknAveaCid,TcknAveaJid,GsmByTcUserName,GsmByTcPassword,ByPassDays"
    ''' <summary>
    ''' The module type holding the program's global fields and LoadSettings, reached by name
    ''' through reflection.
    ''' </summary>
    Shared ReadOnly PublicItemsModule As Type = GetType(SendSms).Assembly.GetType("Selviren.publicitems")
    ''' <summary>
    ''' Shared across every test of the class, unlike the per-instance fields. MainForm creates it
    ''' lazily the first time it is needed.
    ''' </summary>
    Shared Main As frmMain
    ''' <summary>
    ''' CrmSettings provider columns as they were before the test changed them.
    ''' </summary>
    ReadOnly Saved As DataTable
    ''' <summary>
    ''' RecId of the PRVT1 customer, read after its insert and used by every note and lookup query.
    ''' </summary>
    ReadOnly RecId As Integer
    ''' <summary>
    ''' Message boxes seen by WatchMessages, each one stored as "title: text".
    ''' </summary>
    ReadOnly Messages As New List(Of String)
    ''' <summary>How message boxes are answered (Yes also closes an OK box).</summary>
    Private Answer As DialogResult = DialogResult.Yes
    ''' <summary>
    ''' Set when an OnShown action throws. Tests assert that it is Nothing after the modal call
    ''' returns.
    ''' </summary>
    Private Failure As Exception
    ''' <summary>
    ''' Message boxes are checked every 150 ms for the whole test. Dispose disposes this timer.
    ''' </summary>
    Private ReadOnly Watch As New Timer With {.Interval = 150}

    Sub New()
        ' The snapshot is taken before anything is overwritten, so Dispose can restore the
        ' original values.
        Saved = Q("Select " & ProviderColumns & " From CrmSettings Where RecId=1")
        Cleanup()
        ' Known credentials and empty campaign ids put every provider call into a fixed starting
        ' state.
        Q("Update CrmSettings Set SmsUserName='selviren',SmsPassword='sms-1234',SmsHeader='PRVTEST',`118UserName`='selviren',`118Password`='118-1234'," &
          "TcknProviderId=1,TcknSmsUserName='selviren',TcknSmsPassword='tckn-1234',TcknTurkcellHeader='PRVTEST',TcknVodafoneHeader='',TcknAveaHeader=''," &
          "TcknTurkcellCid='',TcknTurkcellJid='',TcknVodafoneCid='',TcknVodafoneJid='',TcknAveaCid='',TcknAveaJid=''," &
          "GsmByTcUserName='selviren',GsmByTcPassword='tckn-1234',ByPassDays='' Where RecId=1")
        ' Limits of 10 for each counter. Tests lower them when they need a refusal.
        Q("Insert Into CrmUsers(UserId,Password,IsAdmin,AdminTabs,SmsLimit,TcknSmsLimit,QueryLimit,GsmByTcknLimit) Values(@p0,'x','True','2,3,9,11',10,10,10,10)", Agent)
        Q("Insert Into Customers(FileNo,FileAccount,Name0,Phone0,City,TcNo,Agent) Values('PRVT1','HSP1','Ayşe Yılmaz','05321234567','Ankara',@p0,@p1)", Tckn, Agent)
        RecId = Q("Select RecId From Customers Where FileNo='PRVT1'").Rows(0)(0)
        ' Forms read the logged-in agent from these module fields, which stands in for a login.
        PublicItemsModule.GetField("AgentNumber").SetValue(Nothing, Agent)
        PublicItemsModule.GetField("AgentName").SetValue(Nothing, "Test Temsilci")
        ' Forms read provider settings from module fields rather than from the database, so
        ' LoadSettings must run after each settings change.
        PublicItemsModule.GetMethod("LoadSettings").Invoke(Nothing, Nothing)
        WatchMessages()
    End Sub

    ''' <summary>
    ''' The watcher is disposed first, so no box is answered while settings are being restored.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Watch.Dispose()
        Dim cols = ProviderColumns.Split(","c)
        ' Values are taken by column index from the saved row, matching the order of cols.
        Dim values = cols.Select(Function(c, i) Saved.Rows(0)(i)).ToArray()
        ' Builds "SmsUserName=@p0,SmsPassword=@p1,…" with one parameter per column. Q binds these
        ' parameters to values.
        Q("Update CrmSettings Set " & String.Join(",", cols.Select(Function(c, i) c & "=@p" & i)) & " Where RecId=1", values)
        Cleanup()
        ' Reloads the module fields so later tests start from the restored settings.
        PublicItemsModule.GetMethod("LoadSettings").Invoke(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Child tables are emptied before Customers, while the subquery can still find the PRVT
    ''' customers' RecIds.
    ''' </summary>
    Private Shared Sub Cleanup()
        For Each t In {"CustomerNotes", "Customers118", "CustomersGsmByTc"}
            Q("Delete From " & t & " Where CustomerId In (Select RecId From Customers Where FileNo Like 'PRVT%')")
        Next
        Q("Delete From Customers Where FileNo Like 'PRVT%'")
        Q("Delete From CrmUsers Where UserId=@p0", Agent)
    End Sub

    ''' <summary>
    ''' Maps both "no row" and NULL to "", so tests can compare plain strings.
    ''' </summary>
    Private Shared Function V(sql As String, ParamArray p() As Object) As String
        Dim dt = Q(sql, p)
        Return If(dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0)(0)), "", CStr(dt.Rows(0)(0)))
    End Function

    ''' <summary>
    ''' Writes a form field directly, including private ones, before the form is shown.
    ''' </summary>
    Private Shared Sub SetField(o As Object, name As String, value As Object)
        o.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).SetValue(o, value)
    End Sub

    ''' <summary>The main form, made once with the test agent logged in (no Login dialog) and kept hidden.</summary>
    Private Function MainForm() As frmMain
        ' Show followed by Hide runs the form's Load once, and the form then stays hidden for the
        ' other tests.
        If Main Is Nothing Then
            Main = New frmMain()
            Main.Show()
            Main.Hide()
        End If
        ' Clears messages on every call, so a test only sees the boxes that appear after it takes
        ' the form.
        Messages.Clear()
        Return Main
    End Function

    ''' <summary>A WithEvents member of the form (some of frmMain's are on no tab).</summary>
    Private Shared Function Member(f As Form, name As String) As Object
        ' Members declared WithEvents are exposed as properties in VB, so they are read with
        ' GetProperty.
        Return f.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(f)
    End Function

    ''' <summary>Keeps only the test customer in a frmMain grid after its list was filled.</summary>
    Private Shared Sub OnlyTestRows(f As Form, grid As String)
        Dim dt As DataTable = CType(Member(f, grid), DevExpress.XtraGrid.GridControl).DataSource
        ' Rows with a null file number are included in the delete, so only PRVT1 remains.
        For Each r In dt.Select("FileNo Is Null Or FileNo <> 'PRVT1'")
            r.Delete()
        Next
        ' AcceptChanges drops the deleted rows, so the bulk jobs see one row and not rows marked
        ' deleted.
        dt.AcceptChanges()
    End Sub

    ''' <summary>Once a window matching pred opens (inside a modal loop), runs act on it once.</summary>
    Private Sub OnShown(pred As Func(Of Form, Boolean), act As Action(Of Form))
        ' A timer is used because the target window opens modally inside the click that follows,
        ' when this method has already returned.
        Dim tm As New Timer With {.Interval = 200}
        AddHandler tm.Tick, Sub()
                                ' LastOrDefault picks the most recently opened visible match.
                                Dim found = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Visible AndAlso pred(f))
                                If found Is Nothing Then Exit Sub
                                ' Stopped before act runs, so act runs once even if it opens
                                ' further modal loops that keep the timer ticking.
                                tm.Stop()
                                Try
                                    act(found)
                                Catch ex As Exception
                                    ' Reflection-invoked clicks wrap errors, so the inner
                                    ' exception is kept. The window is closed so that the modal
                                    ' call returns and the test can check Failure.
                                    Failure = If(ex.InnerException, ex)
                                    found.Close()
                                End Try
                            End Sub
        tm.Start()
    End Sub

    ''' <summary>Answers every message box with Answer, keeping "title: text".</summary>
    Private Sub WatchMessages()
        ' seen ensures each box is recorded and answered once, even if it stays open for another
        ' tick.
        Dim seen As New HashSet(Of Form)
        AddHandler Watch.Tick, Sub()
                                For Each f As Form In Application.OpenForms
                                    If f.GetType().Name = "MessageBoxForm" AndAlso seen.Add(f) Then
                                        Messages.Add(f.Text & ": " & MessageText(f))
                                        f.DialogResult = Answer
                                        ' Setting DialogResult closes the box and changes
                                        ' OpenForms, so the loop stops there. Any other open box
                                        ' is handled on a later tick.
                                        Exit For
                                    End If
                                Next
                            End Sub
        Watch.Start()
    End Sub

    ''' <summary>
    ''' Pumps messages until the worker thread's status label shows its last text (it reports
    ''' through Invoke, so it can only finish while the form's thread pumps).
    ''' </summary>
    Private Shared Sub WaitFor(status As Control, done As String)
        ' Besides done, the known failure texts end the wait early, so the assertion reports them
        ' instead of waiting out the 30 seconds.
        Dim until = Now.AddSeconds(30)
        While Not {done, "Bağlantı Hatası", "Yetersiz Kredi."}.Contains(status.Text) AndAlso Now < until
            ' The worker reports through Invoke, so the UI thread must pump messages for the
            ' status text to change.
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        End While
        Assert.Equal(done, status.Text)
    End Sub

    Private Shared Function SmsBalance() As Integer
        ' Queries the balance directly with the constructor's credentials. The send tests use it
        ' as a before-and-after reference.
        Return New SmsService.SmsService2SoapClient("SmsService2Soap", "https://api.sms-gateway.example/SmsService2.asmx").GetBalance("selviren", "sms-1234")
    End Function

    ''' <summary>
    ''' Setting xId, xFileAccount and LogSms opens SendSms for the test customer's card, which makes
    ''' sends write customer notes.
    ''' </summary>
    Private Function CardSms() As SendSms
        Dim f As New SendSms
        SetField(f, "xId", RecId)
        SetField(f, "xFileAccount", "HSP1")
        SetField(f, "LogSms", True)
        f.Show()
        Return f
    End Function

    <Fact>
    Public Sub SmsSettings_SaveAndReload()
        Dim f As New EditSmsSettings
        f.Show()
        Assert.Equal("selviren", Ctl(f, "txtSmsUserName").Text)
        Ctl(f, "txtSmsUserName").Text = "selviren2"
        Ctl(f, "txtSmsHeader").Text = "FIRMA"
        Click(f, "btnOk_Click")
        Assert.Equal("selviren2|FIRMA", V("Select Concat(SmsUserName,'|',SmsHeader) From CrmSettings Where RecId=1"))
        ' The module field changes without a LoadSettings call, so the form itself updates it on
        ' save.
        Assert.Equal("selviren2", PublicItemsModule.GetField("SmsUserName").GetValue(Nothing))
    End Sub

    <Fact>
    Public Sub SmsAnd118Balance_ShownFromProvider()
        Dim m = MainForm()
        Click(m, "btnGetSmsBalance_Click")
        Click(m, "btnGet118Balance_Click")
        ' The expected 118 balance is read from the provider directly and compared with what the
        ' form showed.
        Dim bakiye118 = New SorguService.SorguService2SoapClient("SorguService2Soap", "https://api.callturk.com.tr/Service.asmx").GetBalance("selviren", "118-1234")
        ' The SMS box is expected first because it was clicked first.
        Assert.Equal({"Bilgi: Kalan Kredi : " & SmsBalance(), "Bilgi: Kalan Kredi : " & bakiye118}, Messages.ToArray())
    End Sub

    <Fact>
    Public Sub CardSms_SendsOne_WritesNoteAndCounter()
        ' Sent by the admin, within the limits of its seeded row (stubs/pbx-db/db.sql).
        PublicItemsModule.GetField("AgentNumber").SetValue(Nothing, "100")
        Dim sent = CInt(V("Select SmsCount From CrmUsers Where UserId=100"))
        Dim before = SmsBalance()
        Dim f = CardSms()
        Ctl(f, "txtNumber").Text = "05321234567"
        Ctl(f, "txtHeader").Text = "PRVTEST"
        Ctl(f, "txtMessage").Text = "Ödeme hatırlatması"
        Click(f, "btnOk_Click")
        ' A successful send shows no message box; it only changes the button text.
        Assert.Empty(Messages)
        Assert.Equal("Gönderildi", Ctl(f, "btnOk").Text)
        Dim note = Q("Select Note,Phone,JobId,NoteType From CustomerNotes Where CustomerId=@p0", RecId)
        Assert.Equal(1, note.Rows.Count)
        Assert.Equal("SMS Gönderildi - 05321234567 " & vbCrLf & "Ödeme hatırlatması", note.Rows(0)("Note"))
        Assert.Matches("^[0-9]+$", CStr(note.Rows(0)("JobId")))
        Assert.Equal(CStr(sent + 1), V("Select SmsCount From CrmUsers Where UserId=100"))
        ' Restores the admin's counter, since Cleanup only removes the test agent.
        Q("Update CrmUsers Set SmsCount=@p0 Where UserId=100", sent)
        ' One number sent costs exactly one credit.
        Assert.Equal(before - 1, SmsBalance())
    End Sub

    <Fact>
    Public Sub SmsToSeveralNumbers_CountsEach_ThenLimitRefuses()
        ' With a limit of 2, the first send of two numbers uses the whole allowance.
        Q("Update CrmUsers Set SmsLimit=2 Where UserId=@p0", Agent)
        Dim f As New SendSms
        f.Show()
        Ctl(f, "txtNumber").Text = "05321234567" & vbCrLf & "05441234567"
        Ctl(f, "txtHeader").Text = "PRVTEST"
        Ctl(f, "txtMessage").Text = "Toplu duyuru"
        Click(f, "btnOk_Click")
        Assert.Equal("2", V("Select SmsCount From CrmUsers Where UserId=@p0", Agent))
        Dim before = SmsBalance()
        ' With 2 of 2 used, the send is refused before reaching the provider, so the balance stays
        ' unchanged.
        Click(f, "btnOk_Click")
        Assert.Equal({"Hata: Günük Gönderim Limitini Aştınız."}, Messages.ToArray())
        Assert.Equal(before, SmsBalance())
        ' One message left: the two numbers are refused as a whole.
        Q("Update CrmUsers Set SmsLimit=3 Where UserId=@p0", Agent)
        ' Raising the limit to 3 leaves one message, which is fewer than the two numbers. Nothing
        ' is sent and the counter stays at 2.
        Click(f, "btnOk_Click")
        Assert.Equal(before, SmsBalance())
        Assert.Equal("2", V("Select SmsCount From CrmUsers Where UserId=@p0", Agent))
    End Sub

    <Fact>
    Public Sub CardSms_WrongPassword_ShowsProviderError()
        Q("Update CrmSettings Set SmsPassword='yanlis' Where RecId=1")
        ' The wrong password only reaches the form after the settings are reloaded.
        PublicItemsModule.GetMethod("LoadSettings").Invoke(Nothing, Nothing)
        Dim f = CardSms()
        Ctl(f, "txtNumber").Text = "05321234567"
        Ctl(f, "txtHeader").Text = "PRVTEST"
        Ctl(f, "txtMessage").Text = "Deneme"
        Click(f, "btnOk_Click")
        ' The provider's error text is shown under the title "Mesaj Gönderilemedi".
        Assert.Equal({"Mesaj Gönderilemedi: ERR:Kullanıcı adı veya şifre hatalı"}, Messages.ToArray())
        ' A failed send writes no note and leaves the counter at 0.
        Assert.Equal("0", V("Select Count(*) From CustomerNotes Where CustomerId=@p0", RecId))
        Assert.Equal("0", V("Select SmsCount From CrmUsers Where UserId=@p0", Agent))
    End Sub

    <Fact>
    Public Sub BulkSms_ToFilteredList_MarksSentAndWritesNotes()
        Dim m = MainForm()
        ' Fills the SMS list, which is then cut down to the test customer.
        Click(m, "btnRefreshSms_Click")
        OnlyTestRows(m, "dgSms")
        ' Registered before the click, because the bulk SMS dialog opens modally inside it.
        OnShown(Function(f) TypeOf f Is SendTopluSms,
                Sub(f)
                    Ctl(f, "txtHeader").Text = "PRVTEST"
                    ' [Name] and [FileNo] are replaced per customer, as the saved note checks.
                    Ctl(f, "txtMessage").Text = "Sayın [Name], [FileNo] dosyanız"
                    Click(f, "btnOk_Click")
                End Sub)
        Click(m, "BtnSendSms_Click")
        Assert.Null(Failure)
        Assert.Equal({"Sms: Gönderildi"}, Messages.ToArray())
        ' The customer is marked as sent with SentSms = 1.
        Assert.Equal("1", V("Select SentSms From Customers Where RecId=@p0", RecId))
        Assert.Equal("SMS Gönderildi - 05321234567 " & vbCrLf & "Sayın Ayşe Yılmaz, PRVT1 dosyanız", V("Select Note From CustomerNotes Where CustomerId=@p0", RecId))
    End Sub

    <Fact>
    Public Sub TcknCampaign_CreatedPerOperator_WrongPasswordRefused()
        Dim f As New EditTcknSmsSettings
        f.Show()
        Ctl(f, "txtTcknSmsUserName").Text = "selviren"
        Ctl(f, "txtTcknSmsPassword").Text = "tckn-1234"
        Ctl(f, "txtVodafoneHeader").Text = "PRVTEST"
        ' A successful creation stores numeric campaign and job ids, checked as "cid|jid".
        Click(f, "btnCreateVodafone_Click")
        Assert.Matches("^[0-9]+\|[0-9]+$", V("Select Concat(TcknVodafoneCid,'|',TcknVodafoneJid) From CrmSettings Where RecId=1"))
        Ctl(f, "txtTcknSmsPassword").Text = "yanlis"
        ' The other operator's campaign, created with a wrong password, is refused with the
        ' provider's text, and its job id stays empty.
        Click(f, "btnCreateAvea_Click")
        Assert.Equal({"Bilgi: Kampanya Oluşturuldu.", "Hata: Kullanıcı adı veya şifre hatalı"}, Messages.ToArray())
        Assert.Equal("", V("Select TcknAveaJid From CrmSettings Where RecId=1"))
    End Sub

    <Fact>
    Public Sub CardTcknSms_SentThroughBothProviders()
        ' Provider 1 (barabut XML Submit) with the Turkcell header.
        Dim f = CardSms()
        ' With TcknProviderId still 1 from the constructor, this send goes through the first
        ' provider.
        Ctl(f, "txtTcknNumber").Text = Tckn
        Ctl(f, "txtTcknMessage").Text = "Tckn mesajı"
        Click(f, "btnOkTckn_Click")
        Assert.Equal("Gönderildi", Ctl(f, "btnOkTckn").Text)
        ' Any other provider: SmartMessage SENDTCKNSMS on the campaign's message job.
        Dim reply = New TcSms.ServiceSoapClient("ServiceSoap", "https://api2.smartmessage-engage.com/Service.asmx").CREATECAMPAIGN(
            "<CREATECAMPAIGN><USR>selviren</USR><PWD>tckn-1234</PWD><CAMPAIGNTYPE>TCKNSMS</CAMPAIGNTYPE><MESSAGEFROMADDRESS>PRVTEST</MESSAGEFROMADDRESS></CREATECAMPAIGN>")
        Dim jid = XDocument.Parse(reply).Root.Element("MESSAGEJOBID").Value
        ' Switches to provider 2 with that job id. LoadSettings makes new forms pick it up.
        Q("Update CrmSettings Set TcknProviderId=2,TcknTurkcellJid=@p0 Where RecId=1", jid)
        PublicItemsModule.GetMethod("LoadSettings").Invoke(Nothing, Nothing)
        Dim g = CardSms()
        Ctl(g, "txtTcknNumber").Text = Tckn
        Ctl(g, "txtTcknMessage").Text = "Tckn mesajı"
        Click(g, "btnOkTckn_Click")
        Assert.Empty(Messages)
        Dim notes = Q("Select TmsgId,TProviderId From CustomerNotes Where CustomerId=@p0 Order By RecId", RecId)
        ' One note per send, ordered by RecId, so row 0 belongs to provider 1 and row 1 to
        ' provider 2.
        Assert.Equal(2, notes.Rows.Count)
        Assert.Matches("^[0-9]+$", CStr(notes.Rows(0)("TmsgId")))
        Assert.Equal("1|2", notes.Rows(0)("TProviderId") & "|" & notes.Rows(1)("TProviderId"))
        Assert.Matches("^[0-9]+$", CStr(notes.Rows(1)("TmsgId")))
        ' Both sends count against the same TcknSmsCount.
        Assert.Equal("2", V("Select TcknSmsCount From CrmUsers Where UserId=@p0", Agent))
    End Sub

    <Fact>
    Public Sub BulkTcknSms_SendsToListedTckn()
        Dim m = MainForm()
        ' Fills the TCKN SMS list before it is filtered to the test row.
        Click(m, "btnRefreshTcknSms_Click")
        OnlyTestRows(m, "dgTcknSms")
        OnShown(Function(f) TypeOf f Is SendTcknSms,
                Sub(f)
                    Ctl(f, "txtMessage").Text = "Sayın [Name]"
                    Click(f, "btnOk_Click")
                End Sub)
        Click(m, "btnSendTcknSms_Click")
        Assert.Null(Failure)
        ' The bulk send runs on a worker thread, so the test waits for its final status text.
        WaitFor(Member(m, "lblTcknStatus"), "Tckn Sms Gönderimi Bitti ")
        ' Exactly one note has a message id, which means one send for the single listed customer.
        Assert.Equal("1", V("Select Count(*) From CustomerNotes Where CustomerId=@p0 And TmsgId<>''", RecId))
        Assert.NotEqual("", V("Select LastTcknSmsDate From Customers Where RecId=@p0", RecId))
    End Sub

    <Fact>
    Public Sub Lookup118_ByNameThenNumber_CountsNewQueriesOnly()
        Dim f As New SendSms
        f.Show()
        Ctl(f, "txtName").Text = "Ayşe"
        Ctl(f, "txtSurname").Text = "Yılmaz"
        Dim city As ComboBox = Ctl(f, "ddlSehir")
        ' The city is chosen by its code value "06" rather than by position.
        city.SelectedItem = city.Items.Cast(Of CmbItem2).First(Function(i) i.Value = "06")
        ' A query the account made before asks first; Yes asks the provider again.
        Click(f, "btnOk2_Click")
        Dim rows As DataTable = CType(Ctl(f, "dgResult2"), DataGridView).DataSource
        Assert.Equal(1, rows.Rows.Count)
        Assert.Equal("Ayşe Yılmaz|5511032242|Avea|Ankara", String.Join("|", rows.Rows(0)("FullName"), rows.Rows(0)("Number"), rows.Rows(0)("Operator"), rows.Rows(0)("City")))
        ' The repeated query that was answered Yes is counted once.
        Assert.Equal("1", V("Select QueryCount From CrmUsers Where UserId=@p0", Agent))
        ' Asked again and answered No: the earlier answer is shown and nothing is counted.
        Messages.Clear()
        ' No reuses the earlier answer; the prompt text starts with today's date.
        Answer = DialogResult.No
        Click(f, "btnOk2_Click")
        Assert.Single(Messages)
        Assert.StartsWith("Tekrar Sorgulama Onayı: Daha önce bu sorguyu " & Now.ToString("dd.MM.yyyy"), Messages(0))
        Assert.Equal("1", V("Select QueryCount From CrmUsers Where UserId=@p0", Agent))
        ' By number: the owner found by name comes back.
        Answer = DialogResult.Yes
        Ctl(f, "txtNumber3").Text = "05511032242"
        ' A lookup by number is a new query, so the counter goes to 2.
        Click(f, "btnOk3_Click")
        rows = CType(Ctl(f, "dgResult3"), DataGridView).DataSource
        Assert.Equal("Ayşe Yılmaz", rows.Rows(0)("FullName"))
        Assert.Equal("2", V("Select QueryCount From CrmUsers Where UserId=@p0", Agent))
    End Sub

    <Fact>
    Public Sub Lookup118_WrongPassword_ShowsProviderError()
        Q("Update CrmSettings Set `118Password`='yanlis' Where RecId=1")
        PublicItemsModule.GetMethod("LoadSettings").Invoke(Nothing, Nothing)
        Dim f As New SendSms
        f.Show()
        Ctl(f, "txtNumber3").Text = "05511032242"
        Click(f, "btnOk3_Click")
        ' This error box has an empty title, hence the leading ": ".
        Assert.Equal({": Kullanıcı Bilgileri Hatalı"}, Messages.ToArray())
        ' A failed lookup is not counted.
        Assert.Equal("0", V("Select QueryCount From CrmUsers Where UserId=@p0", Agent))
    End Sub

    <Fact>
    Public Sub CardLookups_118AndGsmByTckn_StoreResults()
        ' Id is set and LoadCustomer runs before Show, so the card opens on the test customer.
        Dim f As New EditCustomer1 With {.Id = RecId}
        f.LoadCustomer()
        f.Show()
        Ctl(f, "txtName").Text = "Ayşe"
        Ctl(f, "txtSurname").Text = "Yılmaz"
        Dim city As ComboBox = Ctl(f, "ddlSehir")
        city.SelectedItem = city.Items.Cast(Of CmbItem2).First(Function(i) i.Value = "06")
        Click(f, "btnOk2_Click")
        ' The card stores the module's AgentName, not the agent number.
        Assert.Equal("Ayşe Yılmaz|05511032242|Avea|Test Temsilci", V("Select Concat(Name,'|',Phone,'|',Operator,'|',Agent) From Customers118 Where CustomerId=@p0", RecId))
        Assert.NotEqual("", V("Select LastQueryDate From Customers Where RecId=@p0", RecId))

        Messages.Clear()
        Ctl(f, "txtGsmByTc").Text = Tckn
        Ctl(f, "chkTurkcell").Checked = True
        Ctl(f, "chkVodafone").Checked = True
        ' Two operators checked give three results in total: one number from the first and two
        ' from the second, all stored. The counter still rises by one.
        Click(f, "btnOk3_Click")
        Assert.Empty(Messages)
        Assert.Equal("3 Sonuç Bulundu 3 Kayıt Eklendi", Ctl(f, "lblResult3").Text)
        Assert.Equal("Turkcell,Vodafone,Vodafone", V("Select Group_Concat(Operator Order By Operator) From CustomersGsmByTc Where CustomerId=@p0", RecId))
        Assert.Equal("1", V("Select GsmByTcknCount From CrmUsers Where UserId=@p0", Agent))

        ' With the daily limits used up both queries are refused, and their buttons stay usable.
        Q("Update CrmUsers Set QueryLimit=QueryCount,GsmByTcknLimit=GsmByTcknCount Where UserId=@p0", Agent)
        Messages.Clear()
        Click(f, "btnOk2_Click")
        Click(f, "btnOk3_Click")
        Assert.Equal({"Hata: Günük Sorgulama Limitini Aştınız.", "Hata: Günük Sorgulama Limitini Aştınız."}, Messages.ToArray())
        ' The refusals must leave both buttons enabled, so the user can retry.
        Assert.True(Ctl(f, "btnOkIsimden118Sorgula").Enabled And Ctl(f, "btnOkTcKndenGsmSorgula").Enabled)
    End Sub

    <Fact>
    Public Sub Bulk118_StoresNumbersAndQueryDate()
        Dim m = MainForm()
        Click(m, "btnRefresh118_Click")
        OnlyTestRows(m, "dg118")
        ' The bulk 118 dialog is accepted with its default options.
        OnShown(Function(f) TypeOf f Is Send118, Sub(f) Click(f, "btnOk_Click"))
        Click(m, "btnDo118_Click")
        Assert.Null(Failure)
        WaitFor(Member(m, "lbl118Status"), "Sorgulama Bitti ")
        Assert.NotEqual("", V("Select LastQueryDate From Customers Where RecId=@p0", RecId))
        ' The bulk job records "Yönetici" as the agent, unlike the card lookup.
        Assert.Equal("Ayşe Yılmaz|05511032242|Yönetici", V("Select Concat(Name,'|',Phone,'|',Agent) From Customers118 Where CustomerId=@p0", RecId))
        ' The 118 results report lists it.
        Dim rep As New Report118
        rep.Show()
        Dim shown As DataTable = CType(Ctl(rep, "dg118"), DevExpress.XtraGrid.GridControl).DataSource
        Assert.Equal("05511032242", String.Join(",", shown.Select("FileNo='PRVT1'").Select(Function(r) r("Phone118"))))
    End Sub

    <Fact>
    Public Sub BulkGsmByTckn_StoresNumbersPerOperator()
        Dim m = MainForm()
        Click(m, "btnRefreshGsmByTc_Click")
        OnlyTestRows(m, "dgGsmByTc")
        OnShown(Function(f) TypeOf f Is SendGsmByTc,
                Sub(f)
                    Ctl(f, "chkTurkcell").Checked = True
                    Ctl(f, "chkVodafone").Checked = False
                    Ctl(f, "chkAvea").Checked = False
                    Click(f, "btnOk_Click")
                End Sub)
        Click(m, "btnDoGsmByTc_Click")
        Assert.Null(Failure)
        WaitFor(Member(m, "lblGsmByTcStatus"), "Sorgulama Bitti ")
        Assert.NotEqual("", V("Select LastGsmByTcQueryDate From Customers Where RecId=@p0", RecId))
        ' Phones are stored without the leading zero, which the query adds back and the report
        ' does not show.
        Assert.Equal("05352008627|Turkcell|Yönetici", V("Select Concat('0',Phone,'|',Operator,'|',Agent) From CustomersGsmByTc Where CustomerId=@p0", RecId))
        ' The GSM-by-TCKN report lists it.
        Dim rep As New ReportTcByGsm
        rep.Show()
        Dim shown As DataTable = CType(Ctl(rep, "dgTc"), DevExpress.XtraGrid.GridControl).DataSource
        Assert.Equal("5352008627", String.Join(",", shown.Select("FileNo='PRVT1'").Select(Function(r) r("Phone"))))
    End Sub

    <Fact>
    Public Sub GsmByTcknSettings_SaveAndReload()
        Dim f As New EditGsmByTcSettings
        f.Show()
        Ctl(f, "txtUserName").Text = "selviren3"
        Ctl(f, "txtPassword").Text = "gizli"
        Click(f, "btnOk_Click")
        Assert.Equal("selviren3|gizli", V("Select Concat(GsmByTcUserName,'|',GsmByTcPassword) From CrmSettings Where RecId=1"))
        ' Saving updates the module field directly, without a LoadSettings call.
        Assert.Equal("selviren3", PublicItemsModule.GetField("GsmByTcUserName").GetValue(Nothing))
    End Sub
End Class
