Imports System.Reflection
Imports MySql.Data.MySqlClient

''' <summary>
''' Dahililer (Tab0): EditExtension'ın kaydı ve frmMain'in dahili silme kuralları, PBX stand-in'ine
''' (stubs/Pbx, HTTPS 127.0.0.1) ve veritabanına karşı. Test dahilileri 7851-7855, kuyruk 7990.
''' </summary>
Public Class PhoneSystemTests
    Implements IDisposable

    ''' <summary>
    ''' Every Sql call opens a fresh connection with these settings, so no session or transaction is
    ''' shared between statements or tests.
    ''' </summary>
    Const Cs As String = "server=127.0.0.1;user=asistan;port=3306;password=YOUR_DB_PASSWORD;Character Set=latin5"
    ''' <summary>
    ''' One batch that removes every row these tests can create: extensions 7851-7855 in users, sip,
    ''' findmefollow and CrmUsers, queue and dynamic route 7990, customer PHST1, and the log lines
    ''' agent 100 wrote for those extensions. It runs in both the constructor and Dispose, so rows
    ''' left by an interrupted run cannot make an insert collide. The statements are separated by
    ''' semicolons, so the whole batch goes through a single ExecuteScalar.
    ''' </summary>
    Const Temizle As String = "DELETE FROM asterisk.users WHERE extension BETWEEN '7851' AND '7855'; DELETE FROM asterisk.sip WHERE id BETWEEN '7851' AND '7855'; " &
        "DELETE FROM asterisk.findmefollow WHERE grpnum BETWEEN '7851' AND '7855'; DELETE FROM phonebook.CrmUsers WHERE UserId BETWEEN 7851 AND 7855; " &
        "DELETE FROM asterisk.queues_details WHERE id='7990'; DELETE FROM asterisk.dynroute_dests WHERE dynroute_id=7990 OR selection BETWEEN '7851' AND '7855'; DELETE FROM asterisk.dynroute WHERE dynroute_id=7990; " &
        "DELETE FROM phonebook.Customers WHERE FileNo='PHST1'; DELETE FROM phonebook.Log WHERE LogUser=100 AND LogDetails REGEXP 'Dahili [A-Za-zü]+ : 785[1-5]$';"
    ''' <summary>
    ''' Texts of the message boxes Sil answered, in the order they appeared. Tests compare it to an
    ''' exact array, so an extra or reordered prompt fails them. It is cleared only when Sil first
    ''' creates the main form. Because xUnit builds a new instance for each test, that happens once
    ''' per test, and messages from several Sil calls in one test accumulate.
    ''' </summary>
    Private ReadOnly Mesajlar As New List(Of String)

    ''' <summary>
    ''' The agent number is set through reflection before anything else runs. The value 100 matches
    ''' the LogUser that the cleanup deletes from the log.
    ''' </summary>
    Sub New()
        GetType(EditExtension).Assembly.GetType("Selviren.publicitems").GetField("AgentNumber").SetValue(Nothing, "100")
        Sql(Temizle)
    End Sub

    ''' <summary>
    ''' Cleans up after every test, whether or not the test passed.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Sql(Temizle)
    End Sub

    <Fact>
    Sub EditExtension_YeniDahiliyiEklerSonraDuzenler()
        ' Yeni dahili: form gizli anahtarı kendisi üretir, parola düğmeyle üretilir.
        Using frm As New EditExtension()
            frm.Show()
            Ctl(frm, "txtExtension").Text = "7851"
            Ctl(frm, "txtName").Text = "Test Dahili"
            Ctl(frm, "chkTab0").Checked = True
            ' The password is produced only by this button, while the secret is generated by the
            ' form itself. The next lines check the secret's length and the password's character
            ' set.
            Click(frm, "btnChangePass_Click")
            Dim gizli = Ctl(frm, "txtSecret").Text, parola = Ctl(frm, "txtPassword").Text
            Assert.Equal(12, gizli.Length)
            Assert.Matches("^[a-zA-Z0-9]{12}$", parola)
            Click(frm, "btnOk_Click")
            Assert.Equal(DialogResult.OK, frm.DialogResult)
            ' With no recording choice made, both directions are saved as Always.
            Assert.Equal("Test Dahili|out=Always|in=Always", Sql("SELECT CONCAT(name,'|',recording) FROM asterisk.users WHERE extension='7851'"))
            Assert.Equal(gizli, Sql("SELECT data FROM asterisk.sip WHERE id='7851' AND keyword='secret'"))
            ' The checked Tab0 box is stored as "0," in AdminTabs, and the generated password goes
            ' to CrmUsers unchanged.
            Assert.Equal(parola & "|0,", Sql("SELECT CONCAT(Password,'|',AdminTabs) FROM phonebook.CrmUsers WHERE UserId=7851"))
        End Using

        ' Santralde zaten olan numara orada reddedilir: form bunu söyler ve açık kalır.
        Using frm As New EditExtension()
            frm.Show()
            Ctl(frm, "txtExtension").Text = "7851"
            ' Armed before the click, so the box that opens during the click is caught and
            ' answered with OK. The returned function reads its text afterwards.
            Dim mesaj = OnNextMessage(DialogResult.OK)
            Click(frm, "btnOk_Click")
            Assert.Equal("Dahili santrale kaydedilemedi : error: extension 7851 already exists", mesaj())
            ' A refused save leaves the dialog result unset, so the form stays open.
            Assert.NotEqual(DialogResult.OK, frm.DialogResult)
        End Using

        ' Düzenleme: form kaydı yükler; ad, kayıt ayarı ve yönlendirme değişir.
        Using frm As New EditExtension()
            ' Setting extension before Show puts the form into edit mode and loads the existing
            ' record, as the name assertion confirms.
            frm.extension = "7851"
            frm.Show()
            Assert.Equal("Test Dahili", Ctl(frm, "txtName").Text)
            Ctl(frm, "txtName").Text = "Yeni Ad"
            ' Index 1 of ddlRecord is saved as Adhoc in both directions, as checked below.
            Ctl(frm, "ddlRecord").SelectedIndex = 1
            ' A follow-me number 7852 is stored as the postdest "from-did-direct,7852,1".
            Ctl(frm, "txtFollowme").Text = "7852"
            ' A secret containing & and = must round-trip verbatim through the PBX and the sip
            ' table.
            Ctl(frm, "txtSecret").Text = "yeni&gizli=1"
            Click(frm, "btnOk_Click")
            Assert.Equal(DialogResult.OK, frm.DialogResult)
        End Using
        Assert.Equal("Yeni Ad|out=Adhoc|in=Adhoc", Sql("SELECT CONCAT(name,'|',recording) FROM asterisk.users WHERE extension='7851'"))
        Assert.Equal("yeni&gizli=1", Sql("SELECT data FROM asterisk.sip WHERE id='7851' AND keyword='secret'"))
        Assert.Equal("from-did-direct,7852,1", Sql("SELECT postdest FROM asterisk.findmefollow WHERE grpnum='7851'"))

        ' sip'te pickupgroup satırı olmayan dahili de yüklenir.
        Sql("DELETE FROM asterisk.sip WHERE id='7851' AND keyword='pickupgroup'")
        ' Reopening after the pickupgroup row was deleted checks that loading does not depend on
        ' that row.
        Using frm As New EditExtension()
            frm.extension = "7851"
            frm.Show()
            Assert.Equal("Yeni Ad", Ctl(frm, "txtName").Text)
        End Using
    End Sub

    <Fact>
    Sub DahiliSilme_KuyruktaYaDaFoyuVarsaReddedilir()
        DahiliEkle("7853")
        DahiliEkle("7854")
        ' Extension 7853 appears only inside a queue member string, and 7854 only as a customer's
        ' Agent. Each one trips a different refusal rule.
        Sql("INSERT INTO asterisk.queues_details(id,keyword,data) VALUES('7990','member','Local/7853@from-queue/n,0');" &
            "INSERT INTO phonebook.Customers(GroupId,FileNo,Name0,Agent) VALUES(1,'PHST1','Test Borclu',7854);")
        Sil("7853")
        Sil("7854")
        ' Only the refusal texts are collected, with no confirmation prompt, so both checks run
        ' before the user is asked to confirm.
        Assert.Equal({"7853 Numaralı dahili bir kuyruğa kayıtlı.(Kuyruk 7990)", "7854 Numaralı dahiliye atanmış föyler var."}, Mesajlar.ToArray())
        ' Both extensions survive. COUNT comes back from MySQL as a 64-bit value, hence 2L.
        Assert.Equal(2L, Sql("SELECT COUNT(*) FROM asterisk.users WHERE extension IN ('7853','7854')"))
    End Sub

    <Fact>
    Sub DahiliSilme_PbxVeCrmKayitlariniSiler()
        DahiliEkle("7855")
        ' A dynamic route destination selecting 7855, so the test can check that deletion also
        ' clears routes pointing at the extension.
        Sql("INSERT INTO asterisk.dynroute(dynroute_id,name) VALUES(7990,'Test');" &
            "INSERT INTO asterisk.dynroute_dests(dynroute_id,selection,dest) VALUES(7990,'7855','from-did-direct,7855,1');")
        Sil("7855")
        ' The only box shown is the confirmation, which Sil answers with Yes.
        Assert.Equal({"Bu kaydı silmek istediğinizden eminmisiniz.?"}, Mesajlar.ToArray())
        ' The four counts are summed into one scalar, so any table still holding 7855 makes the
        ' result non-zero.
        Assert.Equal(0L, Sql("SELECT (SELECT COUNT(*) FROM asterisk.users WHERE extension='7855') + (SELECT COUNT(*) FROM asterisk.sip WHERE id='7855') + " &
                             "(SELECT COUNT(*) FROM phonebook.CrmUsers WHERE UserId=7855) + (SELECT COUNT(*) FROM asterisk.dynroute_dests WHERE selection='7855')"))
    End Sub

    ''' <summary>Dahiliyi EditExtension ile ekler (PBX'in users ve sip satırları, CrmUsers).</summary>
    Private Sub DahiliEkle(no As String)
        Using frm As New EditExtension()
            frm.Show()
            Ctl(frm, "txtExtension").Text = no
            Click(frm, "btnOk_Click")
        End Using
        ' The CrmUsers row is checked because it only exists if the form's save went through.
        Assert.Equal(1L, Sql("SELECT COUNT(*) FROM phonebook.CrmUsers WHERE UserId=" & no))
    End Sub

    ''' <summary>
    ''' frmMain'in dahili listesindeki sil düğmesi; açılan mesaj kutularının metnini toplar, silme
    ''' onayına Evet der.
    ''' </summary>
    Private Sub Sil(no As String)
        ' A Windows Forms timer ticks on the UI thread while a modal message box pumps messages.
        ' That lets it answer boxes that open inside the click handler invoked below.
        Dim zamanlayici As New Timer With {.Interval = 200}
        AddHandler zamanlayici.Tick, Sub()
                                         ' The list is copied with ToArray because closing a box
                                         ' changes OpenForms during the loop.
                                         For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                             If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                                                 Dim metin = MessageText(f)
                                                 Mesajlar.Add(metin)
                                                 ' Only the delete confirmation gets Yes; every other
                                                 ' box is dismissed with OK.
                                                 f.DialogResult = If(metin.StartsWith("Bu kaydı silmek"), DialogResult.Yes, DialogResult.OK)
                                             End If
                                         Next
                                     End Sub
        zamanlayici.Start()
        ' The main form is created once per test instance and reused by every Sil call in that
        ' test.
        If AnaForm Is Nothing Then
            AnaForm = New frmMain()
            Mesajlar.Clear()
        End If
        ' The handler is invoked with this editor as its sender, carrying the extension number in
        ' EditValue.
        Dim dugme As New DevExpress.XtraEditors.TextEdit With {.EditValue = no}
        ' The click handler is private, so it is reached through reflection. An exception thrown
        ' inside it arrives wrapped in TargetInvocationException.
        AnaForm.GetType().GetMethod("btnDeleteExtension_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(AnaForm, {dugme, EventArgs.Empty})
        zamanlayici.Stop()
    End Sub
    Private AnaForm As frmMain

    ''' <summary>
    ''' Returns the first column of the first row, or Nothing for statements without a result set.
    ''' This is why the tests compare counts against Long values.
    ''' </summary>
    Private Shared Function Sql(komut As String) As Object
        Using con As New MySqlConnection(Cs)
            con.Open()
            Return New MySqlCommand(komut, con).ExecuteScalar()
        End Using
    End Function

    <Fact>
    Sub AramaDetayi_TestAramasiniTariheVeNumarayaGoreGosterir()
        ' Gizli "Test" düğmesinin araması stand-in santralden geçer; kaydı Arama Detayı'nda (Tab7) numarayla bulunur.
        ' frmMain'in açılışı (Load) santrale bağlanır ve Arama Detayı'nın seçeneklerini doldurur.
        Dim frm As New frmMain()
        frm.Show()
        ' The start time is taken from the database server's clock, so it compares consistently
        ' with cdr calldate values.
        Dim t0 As Date = Sql("SELECT NOW()")
        Dim yontem = Function(ad As String) frm.GetType().GetMethod(ad, BindingFlags.NonPublic Or BindingFlags.Instance)
        ' Calls the handler of the hidden test button directly, starting a call to the fixed test
        ' number.
        yontem("SimpleButton2_Click_1").Invoke(frm, {frm, EventArgs.Empty})
        ' Müşteri bacağı (dst = numara) aramanın son kaydıdır.
        Dim bitis = Now.AddSeconds(30)
        ' Polls every 500 ms for up to 30 seconds until the customer leg's cdr row appears. Q
        ' binds t0 to @p0.
        Do While Now < bitis AndAlso Q("SELECT * FROM asteriskcdrdb.cdr WHERE dst='05550000000' AND calldate>=@p0", t0).Rows.Count = 0
            Threading.Thread.Sleep(500)
        Loop
        ' The manager connection is closed before the form's own CDR query runs.
        yontem("CloseAsteriskManager").Invoke(frm, Nothing)
        Ctl(frm, "txtStartDate").DateTime = Today
        Ctl(frm, "txtEndDate").DateTime = Today
        Ctl(frm, "txtPhoneNo").Text = "05550000000"
        ' Selection 0 filters on the source column and selection 1 on the destination column, as
        ' the assertion inside the loop checks.
        For Each secim In {0, 1}
            Ctl(frm, "ddlSourceDest").SelectedIndex = secim
            Click(frm, "btnShowCdr_Click")
            ' Keeps only the rows from this test's call: those at or after t0 with accountcode
            ' "O|0".
            Dim satirlar = CType(Ctl(frm, "dgCdr").DataSource, DataTable).Rows.Cast(Of DataRow).Where(Function(r) CDate(r("calldate")) >= t0 AndAlso r("accountcode") = "O|0").ToArray()
            Assert.NotEmpty(satirlar)
            Assert.All(satirlar, Sub(r) Assert.Equal("05550000000", r(If(secim = 0, "src", "dst"))))
            ' Dispositions are checked against the form's translated labels rather than the raw
            ' cdr values.
            Assert.All(satirlar, Sub(r) Assert.Contains(CStr(r("disposition")), {"Başarılı", "Cevap Yok", "Başarısız"}))
        Next
        ' frmMain kapanınca süreci bitirir; yalnızca gizlenir.
        frm.Hide()
    End Sub
End Class
