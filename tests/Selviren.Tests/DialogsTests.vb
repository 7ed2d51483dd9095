Imports DevExpress.XtraEditors
Imports MySql.Data.MySqlClient

''' <summary>
''' The dialogs frmMain and its forms open, run through the real forms against the
''' phonebook database on 127.0.0.1. Rows made here carry a "dlgtest" name and are removed.
''' </summary>
Public Class DialogsTests

    ''' <summary>
    ''' Connection string for every call to Sql. Each call opens its own connection with it.
    ''' </summary>
    Const Db As String = "server=127.0.0.1;user=asistan;database=phonebook;port=3306;password=YOUR_DB_PASSWORD;Character Set=utf8"

    Private Shared Function Sql(komut As String, ParamArray values() As Object) As Object
        Using conn As New MySqlConnection(Db)
            Dim cmd As New MySqlCommand(komut, conn)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            conn.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>A control of a form by its designer name (the fields are Friend).</summary>
    Private Shared Function C(Of T As Control)(frm As Form, name As String) As T
        ' Find with searchAllChildren set to True also looks inside nested containers. The first
        ' match is taken. No match throws on index 0, and a control of another type fails the cast
        ' to T.
        Return CType(frm.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Sub Click(frm As Form, name As String)
        ' Raises the button's Click as a user's click would. The control must be a Button or a
        ' type derived from it, or the cast in C fails.
        C(Of Button)(frm, name).PerformClick()
    End Sub

    ''' <summary>A dialog handler a failed test left waiting must not catch the next test's dialogs.</summary>
    Sub New()
        ' xUnit creates a new instance of the class for each test, so this runs before every test.
        StopPending()
    End Sub

    Private Shared Function Rows(frm As Form, grid As String) As DataRow()
        ' Reads the rows from the grid's DataSource, which must be a DataTable. DataTable.Rows
        ' holds every loaded row, including any a view filter would hide.
        Return CType(C(Of DevExpress.XtraGrid.GridControl)(frm, grid).DataSource, DataTable).Rows.Cast(Of DataRow).ToArray
    End Function

    ''' <summary>The main form as the program opens it after an admin's login (seeded user 100).</summary>
    Private Shared Function OpenMain() As frmMain
        ' Agent 100 and the name "Yonetici" are set on publicitems before frmMain is created.
        Dim items = GetType(EditGroup).Assembly.GetType("Selviren.publicitems")
        items.GetField("AgentNumber").SetValue(Nothing, "100")
        items.GetField("AgentName").SetValue(Nothing, "Yonetici")
        Dim frm As New frmMain()
        frm.Show()
        Return frm
    End Function

    ''' <summary>Opens a tab of the main form, as the user does before using its buttons.</summary>
    Private Shared Sub OpenTab(main As frmMain, page As String)
        Dim tabs = C(Of DevExpress.XtraTab.XtraTabControl)(main, "tabMenu")
        ' Single throws when no page, or more than one page, has that name.
        tabs.SelectedTabPage = tabs.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage).Single(Function(p) p.Name = page)
    End Sub

    ''' <summary>Runs a report button with the date range (and note types) picked in its filter dialog.</summary>
    Private Shared Function Report(main As frmMain, button As String, start As Date, [end] As Date, Optional noteTypes As String = Nothing) As DataRow()
        ' Registered before the report button is clicked, because the filter dialog is modal and
        ' Click does not return until the dialog closes.
        OnNextDialog(Sub(f)
                         C(Of DateEdit)(f, "txtStartDate").DateTime = start
                         C(Of DateEdit)(f, "txtEndDate").DateTime = [end]
                         If noteTypes IsNot Nothing Then
                             For Each item As DevExpress.XtraEditors.Controls.CheckedListBoxItem In C(Of CheckedComboBoxEdit)(f, "ddlNoteType").Properties.Items
                                 ' An item is checked when its value occurs anywhere inside
                                 ' noteTypes. For example, "10" would check the items whose values
                                 ' are "1", "0" and "10".
                                 item.CheckState = If(noteTypes.Contains(item.Value.ToString), CheckState.Checked, CheckState.Unchecked)
                             Next
                         End If
                         Click(f, "btnOk")
                     End Sub)
        Click(main, button)
        ' The rows are read after the dialog has closed and the report has filled dgReport.
        Return Rows(main, "dgReport")
    End Function

    <Fact>
    Sub EditStatuss_AddsAndRenamesAStatusThroughEditStatus()
        Dim list As New EditStatuss
        list.Show()
        ' Registered before the add button opens the edit dialog modally.
        OnNextDialog(Sub(f)
                         C(Of TextEdit)(f, "txtName").Text = "dlgtest-durum"
                         Click(f, "btnOk")
                     End Sub)
        Click(list, "btnAddnewMessage")
        Try
            ' The new row's RecId is taken from the grid's table so that the edit can target
            ' exactly this row.
            Dim id = Rows(list, "dgMessages").Single(Function(r) r("StatusName").ToString = "dlgtest-durum")("RecId")
            OnNextDialog(Sub(f)
                             Assert.Equal("dlgtest-durum", C(Of TextEdit)(f, "txtName").Text)
                             C(Of TextEdit)(f, "txtName").Text = "dlgtest-durum2"
                             Click(f, "btnOk")
                         End Sub)
            ' The edit dialog is expected to open already holding the current name, as the
            ' assertion inside the handler checks.
            GridButton(list, "btnEditMessage_ButtonClick", id)
            Assert.Equal("dlgtest-durum2", Rows(list, "dgMessages").Single(Function(r) r("RecId").Equals(id))("StatusName"))
        Finally
            ' Cleanup by prefix, which removes the row whether or not it was renamed.
            Sql("Delete from StatusMessages Where StatusName like 'dlgtest-%'")
        End Try
    End Sub

    <Fact>
    Sub EditStatus_RefusesAnEmptyNameWithTheSiblingsMessage()
        Dim frm As New EditStatus
        frm.Show()
        ' The message text is captured and the box is answered OK.
        Dim message = OnNextMessage(DialogResult.OK)
        Click(frm, "btnOk")
        Assert.Equal("Lütfen tüm alanları doldurunuz.", message())
        ' The form has no OK result and stays visible, so the empty name is refused rather than
        ' saved.
        Assert.NotEqual(DialogResult.OK, frm.DialogResult)
        Assert.True(frm.Visible)
        frm.Close()
    End Sub

    <Fact>
    Sub EditSmsTemplate_AddsEditsAndDeletesATemplate()
        ' The current header is kept so that Finally can put it back.
        Dim header = Sql("Select SmsHeader from CrmSettings Where RecId=1")
        ' EditSms takes its header list from the SMS settings.
        Sql("Update CrmSettings set SmsHeader='DLGTEST' Where RecId=1")
        Try
            Dim list As New EditSmsTemplate
            list.Show()
            OnNextDialog(Sub(f)
                             C(Of TextEdit)(f, "txtName").Text = "dlgtest-sablon"
                             C(Of MemoEdit)(f, "txtMessage").Text = "Sayin [Name] dosya [FileNo]"
                             Click(f, "btnOk")
                         End Sub)
            Click(list, "btnAddnewMessage")
            Dim row = Rows(list, "dgMessages").Single(Function(r) r("name").ToString = "dlgtest-sablon")
            ' The new template takes its header from the settings value written above.
            Assert.Equal("DLGTEST", row("header"))

            OnNextDialog(Sub(f)
                             C(Of MemoEdit)(f, "txtMessage").Text = "Yeni metin"
                             Click(f, "btnOk")
                         End Sub)
            GridButton(list, "btnEditMessage_ButtonClick", row("RecId"))
            Assert.Equal("Yeni metin", Rows(list, "dgMessages").Single(Function(r) r("RecId").Equals(row("RecId")))("message"))

            ' Answers Yes to the delete confirmation before the grid button is pressed.
            OnNextMessage(DialogResult.Yes)
            GridButton(list, "btnDelete_ButtonClick", row("RecId"))
            Assert.Empty(Rows(list, "dgMessages").Where(Function(r) r("name").ToString = "dlgtest-sablon"))
            ' The delete is checked both in the grid and in the table itself.
            Assert.Equal(0L, Sql("Select Count(*) from SmsMessages Where name like 'dlgtest-%'"))
        Finally
            Sql("Delete from SmsMessages Where name like 'dlgtest-%'; Delete from Log Where LogDetails like '%dlgtest-%'")
            ' The saved header is bound as a parameter and restored even when an assertion failed.
            Sql("Update CrmSettings set SmsHeader=@p0 Where RecId=1", header)
        End Try
    End Sub

    <Fact>
    Sub EditTcknSmsTemplate_AddsEditsAndDeletesATemplate()
        Try
            Dim list As New EditTcknSmsTemplate
            list.Show()
            OnNextDialog(Sub(f)
                             C(Of TextEdit)(f, "txtName").Text = "dlgtest-tckn"
                             C(Of MemoEdit)(f, "txtMessage").Text = "Sayin [Name]"
                             Click(f, "btnOk")
                         End Sub)
            Click(list, "btnAddnewMessage")
            Dim row = Rows(list, "dgMessages").Single(Function(r) r("name").ToString = "dlgtest-tckn")
            ' The new template's fixed column is stored as the text "true".
            Assert.Equal("true", Sql("Select fixed from TcknSmsMessages Where RecId=@p0", row("RecId")))

            OnNextDialog(Sub(f)
                             C(Of MemoEdit)(f, "txtMessage").Text = "Yeni metin"
                             Click(f, "btnOk")
                         End Sub)
            GridButton(list, "btnEditMessage_ButtonClick", row("RecId"))
            ' The edited text is checked in the table, not the grid.
            Assert.Equal("Yeni metin", Sql("Select message from TcknSmsMessages Where RecId=@p0", row("RecId")))

            OnNextMessage(DialogResult.Yes)
            GridButton(list, "btnDelete_ButtonClick", row("RecId"))
            Assert.Empty(Rows(list, "dgMessages").Where(Function(r) r("name").ToString = "dlgtest-tckn"))
        Finally
            Sql("Delete from TcknSmsMessages Where name like 'dlgtest-%'; Delete from Log Where LogDetails like '%dlgtest-%'")
        End Try
    End Sub

    <Fact>
    Sub Edit118Settings_SavesTheCredentialsAndReloadsTheSettings()
        ' Both credentials are read first so that Finally can restore them.
        Dim user = Sql("Select `118UserName` from CrmSettings Where RecId=1")
        Dim pass = Sql("Select `118Password` from CrmSettings Where RecId=1")
        Try
            Dim frm As New Edit118Settings
            frm.Show()
            C(Of TextEdit)(frm, "txtUserName").Text = "dlgtest-user"
            C(Of TextEdit)(frm, "txtPassword").Text = "dlgtest-pass"
            Click(frm, "btnOk")
            Assert.Equal("dlgtest-user", Sql("Select `118UserName` from CrmSettings Where RecId=1"))
            Dim settings = GetType(EditGroup).Assembly.GetType("Selviren.publicitems")
            ' After saving, the password is also kept in publicitems.Password118, which is read by
            ' reflection.
            Assert.Equal("dlgtest-pass", settings.GetField("Password118").GetValue(Nothing))
            ' A second, fresh instance shows the saved user name, so the form loads its values
            ' from the table when opened.
            Dim again As New Edit118Settings
            again.Show()
            Assert.Equal("dlgtest-user", C(Of TextEdit)(again, "txtUserName").Text)
            again.Close()
        Finally
            Sql("Update CrmSettings set `118UserName`=@p0, `118Password`=@p1 Where RecId=1", user, pass)
        End Try
    End Sub

    <Fact>
    Sub SendTopluSms_TakesATemplateWithItsHeaderAndPlaceholders()
        ' A fixed template with its own header, DLGHDR, which the form must take over.
        Dim id = Sql("INSERT INTO SmsMessages(fixed,name,message,header) Values('true','dlgtest-toplu','Sayin [Name] [FileNo]','DLGHDR'); Select LAST_INSERT_ID();")
        Try
            Dim frm As New SendTopluSms
            frm.Show()
            Dim ddl = C(Of ComboBoxEdit)(frm, "ddlSms")
            ddl.SelectedItem = ddl.Properties.Items.Cast(Of Object).Single(Function(i) i.ToString = "dlgtest-toplu")
            Assert.Equal("Sayin [Name] [FileNo]", C(Of MemoEdit)(frm, "txtMessage").Text)
            ' Choosing the template fills the header box with that template's header.
            Assert.Equal("DLGHDR", C(Of ComboBoxEdit)(frm, "txtHeader").Text)
            ' Plain i and I count once; a case-insensitive match would take them for İ (en-US here) or ı.
            Dim culture = Threading.Thread.CurrentThread.CurrentCulture
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
            ' The culture is switched only around this text change and restored right after, so
            ' later code runs in the original culture. "Sayin [FileNo]" has 14 characters,
            ' matching the first number in the label.
            C(Of MemoEdit)(frm, "txtMessage").Text = "Sayin [FileNo]"
            Threading.Thread.CurrentThread.CurrentCulture = culture
            Assert.Equal("Mesaj Uzunluğu : 14 + 5", C(Of Label)(frm, "lblLenInfo").Text)
            ' The message box is disabled for a fixed template, whose fixed column is 'true'.
            Assert.False(C(Of MemoEdit)(frm, "txtMessage").Enabled)
            Click(frm, "btnOk")
            Assert.Equal(DialogResult.OK, frm.DialogResult)
        Finally
            Sql("Delete from SmsMessages Where RecId=@p0", id)
        End Try
    End Sub

    <Fact>
    Sub SendTcknSms_TakesATemplateAndRefusesAnEmptyMessage()
        ' fixed is 'false' here, so the message stays editable, unlike the fixed template in the
        ' previous test.
        Dim id = Sql("INSERT INTO TcknSmsMessages(fixed,name,message) Values('false','dlgtest-tc','Sayin [Name]'); Select LAST_INSERT_ID();")
        Try
            Dim frm As New SendTcknSms
            frm.Show()
            Dim ddl = C(Of ComboBoxEdit)(frm, "ddlSms")
            ddl.SelectedItem = ddl.Properties.Items.Cast(Of Object).Single(Function(i) i.ToString = "dlgtest-tc")
            Dim txt = C(Of MemoEdit)(frm, "txtMessage")
            Assert.Equal("Sayin [Name]", txt.Text)
            Assert.True(txt.Enabled)
            txt.Text = ""
            ' The message is captured and the box is answered OK, ahead of the click on an empty
            ' message.
            Dim message = OnNextMessage(DialogResult.OK)
            Click(frm, "btnOk")
            Assert.Equal("Lütfen tüm alanları doldurunuz.", message())
            Assert.NotEqual(DialogResult.OK, frm.DialogResult)
            ' After the refusal the form is still open, and a second click with text is accepted.
            txt.Text = "Sayin [Name] borcunuz"
            Click(frm, "btnOk")
            Assert.Equal(DialogResult.OK, frm.DialogResult)
        Finally
            Sql("Delete from TcknSmsMessages Where RecId=@p0", id)
        End Try
    End Sub

    <Fact>
    Sub Send118_ConfirmsTheLookup()
        Dim frm As New Send118
        frm.Show()
        Click(frm, "btnOk")
        Assert.Equal(DialogResult.OK, frm.DialogResult)
    End Sub

    <Fact>
    Sub SendGsmByTc_ReturnsTheChosenOperatorsAndNeedsOne()
        Dim frm As New SendGsmByTc
        frm.Show()
        ' All three operators are unchecked so that none is chosen.
        For Each name In {"chkTurkcell", "chkVodafone", "chkAvea"}
            C(Of CheckEdit)(frm, name).Checked = False
        Next
        Dim message = OnNextMessage(DialogResult.OK)
        Click(frm, "btnOk")
        Assert.Equal("Lütfen Operatör Seçiniz", message())
        Assert.NotEqual(DialogResult.OK, frm.DialogResult)
        frm.Close()

        Dim dialog As New SendGsmByTc
        ' A second instance is shown with ShowDialog, with the handler queued first. Only Turkcell
        ' is unchecked there, and Vodafone is expected to remain checked.
        OnNextDialog(Sub(f)
                         C(Of CheckEdit)(f, "chkTurkcell").Checked = False
                         Click(f, "btnOk")
                     End Sub)
        Assert.Equal(DialogResult.OK, dialog.ShowDialog())
        ' The check states can still be read after ShowDialog returns, because ShowDialog does not
        ' dispose the form.
        Assert.False(C(Of CheckEdit)(dialog, "chkTurkcell").Checked)
        Assert.True(C(Of CheckEdit)(dialog, "chkVodafone").Checked)
    End Sub

    <Fact>
    Sub Groups_AddAndRenameThroughEditGroupRefreshTheList()
        Dim main = OpenMain()
        ' Tab10 is opened first, as a user does before using its buttons.
        OpenTab(main, "Tab10")
        Try
            OnNextDialog(Sub(f)
                             C(Of TextEdit)(f, "txtName").Text = "dlgtest-kurum"
                             Click(f, "btnOk")
                         End Sub)
            Click(main, "btnAddNewGroup")
            Dim id = Rows(main, "dgGroups").Single(Function(r) r("GroupName").ToString = "dlgtest-kurum")("GroupId")
            OnNextDialog(Sub(f)
                             Assert.Equal("dlgtest-kurum", C(Of TextEdit)(f, "txtName").Text)
                             C(Of TextEdit)(f, "txtName").Text = "dlgtest-kurum2"
                             Click(f, "btnOk")
                         End Sub)
            ' The edit dialog must open holding the current group name, as the assertion inside
            ' the handler checks.
            GridButton(main, "btnEditGroup_ButtonClick", id)
            Assert.Equal("dlgtest-kurum2", Rows(main, "dgGroups").Single(Function(r) r("GroupId").Equals(id))("GroupName"))
        Finally
            ' Hidden rather than closed, because closing frmMain ends the process. The groups are
            ' then removed by prefix.
            main.Hide()
            Sql("Delete from Groups Where GroupName like 'dlgtest-%'")
        End Try
    End Sub

    <Fact>
    Sub Reports_ShowTheRowsOfTheRangePickedInTheFilter()
        Dim group = Sql("Insert Into Groups(GroupName) Values('dlgtest-rapor'); Select LAST_INSERT_ID();")
        Dim customer = Sql("Insert Into Customers(GroupId,FileNo,Name0) Values(@p0,'DLG1','Dlg Test'); Select LAST_INSERT_ID();", group)
        ' The promise and the note are both dated 2001-02-02 10:00, so the date ranges below
        ' either include them or exclude them.
        Sql("Insert Into CustomerPromises(CustomerId,Agent,AgentNumber,PromiseDate,PromiseValue) Values(@p0,'Yonetici',100,'2001-02-02 10:00:00',50)", customer)
        Sql("Insert Into CustomerNotes(CustomerId,Agent,AgentNumber,Note,NoteType,CreatedDate) Values(@p0,'Yonetici',100,'dlgtest not',1,'2001-02-02 10:00:00')", customer)
        Dim main = OpenMain()
        OpenTab(main, "Tab6")
        Try
            ' The range from 1 to 2 February includes the 10:00 promise on the 2nd, so the end
            ' date covers that whole day. The range from 3 to 4 February returns nothing.
            Assert.Equal({"DLG1"}, Report(main, "btnPromiseReport", #2/1/2001#, #2/2/2001#).Select(Function(r) r("Föy No")))
            Assert.Empty(Report(main, "btnPromiseReport", #2/3/2001#, #2/4/2001#))
            ' The note has NoteType 1. Picking "1" finds it, and picking "0" leaves item 1
            ' unchecked, so the report comes back empty.
            Assert.Equal({"dlgtest not"}, Report(main, "btnFileReport", #2/2/2001#, #2/2/2001#, "1").Select(Function(r) r("Görüşme Notu")))
            Assert.Empty(Report(main, "btnFileReport", #2/2/2001#, #2/2/2001#, "0"))
        Finally
            main.Hide()
            ' One batch removes the note, the promise and the customer before the group. @p0 is
            ' the customer and @p1 the group.
            Sql("Delete from CustomerNotes Where CustomerId=@p0; Delete from CustomerPromises Where CustomerId=@p0; Delete from Customers Where RecId=@p0; Delete from Groups Where GroupId=@p1", customer, group)
        End Try
    End Sub

    <Fact>
    Sub CustomerView_IsSavedUnderTheNameGivenInEditFilterPickedAndDeleted()
        Dim main = OpenMain()
        OpenTab(main, "Tab1")
        Dim layouts = C(Of ComboBoxEdit)(main, "cmbCustomerLayout")
        Try
            OnNextDialog(Sub(f)
                             ' The name is given with leading and trailing spaces. The selected
                             ' item and the file name checked below are both the trimmed form.
                             C(Of TextEdit)(f, "txtName").Text = " dlgtest görünüm "
                             Click(f, "btnOk")
                         End Sub)
            Click(main, "btnSaveCustomerLayout")
            Assert.Equal("dlgtest görünüm", layouts.SelectedItem)
            ' The layout file is searched for in every folder below the startup path.
            Dim file = IO.Directory.GetFiles(Application.StartupPath, "dlgtest görünüm.xml", IO.SearchOption.AllDirectories)
            Assert.Single(file)
            ' Moving to the first entry and back makes the saved layout the current selection
            ' before it is deleted.
            layouts.SelectedIndex = 0
            layouts.SelectedItem = "dlgtest görünüm"
            ' Answers Yes to the delete confirmation. The file and the combo entry must then both
            ' be gone.
            OnNextMessage(DialogResult.Yes)
            Click(main, "btnDeleteCustomerLayout")
            Assert.False(IO.File.Exists(file(0)))
            Assert.False(layouts.Properties.Items.Contains("dlgtest görünüm"))
        Finally
            ' Hidden rather than closed, because closing frmMain ends the process.
            main.Hide()
        End Try
    End Sub
End Class
