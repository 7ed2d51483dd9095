Imports DevExpress.XtraEditors
Imports OfficeOpenXml

''' <summary>
''' Customer files and the customer card: the Föy list, EditCustomer1 with its notes and promises,
''' EditNote/EditPayment, the rotation, the transfer, groups, settings, the log tab and the programs frmMain starts,
''' run through the real forms against phonebook on 127.0.0.1. Each test works in its own group "custtest-…" with
''' three files C1..C3; the groups, their rows, test agents and files are removed afterwards.
''' </summary>
Public Class CustomerTests
    Implements IDisposable

    ''' <summary>
    ''' Eight hex characters of a new GUID give each test instance its own group. Dispose deletes by
    ''' the shared prefix, so groups left by any earlier run go too.
    ''' </summary>
    ReadOnly GroupName As String = "custtest-" & Guid.NewGuid().ToString("N").Substring(0, 8)
    ReadOnly GroupId As Integer
    ReadOnly C1, C2, C3 As Integer
    ''' <summary>
    ''' The program keeps its settings in shared fields of this type, which is looked up by name and
    ''' written through SetItem.
    ''' </summary>
    Shared ReadOnly Items As Type = GetType(EditCustomer1).Assembly.GetType("Selviren.publicitems")

    Sub New()
        ' Turkish culture, so the numbers and dates that the forms parse and format follow the
        ' rules the assertions expect, for example the Mernis date text.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("tr-TR")
        StopPending()
        ' Agent 100 is the number the tests expect in LastCallExt, PromiseAgent and the Agent
        ' columns.
        SetItem("AgentNumber", "100")
        SetItem("AgentName", "Yonetici")
        SetItem("IsEditor", "True")
        SetItem("ForceNotes", "False")
        IO.Directory.CreateDirectory(Application.StartupPath & "/log")
        ' The program's folder is the test runner's here: the export layout it ships goes beside it.
        IO.Directory.CreateDirectory(Application.StartupPath & "/data")
        ' Overwrites any earlier copy, so each test starts from the export layout that was built.
        IO.File.Copy(AppDomain.CurrentDomain.BaseDirectory & "/data/export.xml", Application.StartupPath & "/data/export.xml", True)
        ' The insert and LAST_INSERT_ID run as one command, so the new id comes back from the same
        ' connection.
        GroupId = Sql("Insert Into `Groups`(GroupName) Values(@p0); Select LAST_INSERT_ID()", GroupName)
        ' Every file is in ANKARA, in state Derdest, with agent 100. C3 gets an empty TcNo, and
        ' the rotation test later gives it C1's number.
        Dim add = "Insert Into Customers(GroupId,FileNo,FileAccount,Name0,TcNo,City,Phone0,Total,FileStatus,FileDate,Agent) Values(@p0,@p1,@p2,@p3,@p4,'ANKARA',@p5,@p6,'Derdest','2024-01-05',100); Select LAST_INSERT_ID()"
        C1 = Sql(add, GroupId, "CT1", "A1", "Ahmet Yilmaz", "11111111111", "05321112233", 1500)
        C2 = Sql(add, GroupId, "CT2", "A2", "Mehmet Kaya", "22222222222", "05331112233", 2500)
        C3 = Sql(add, GroupId, "CT3", "A3", "Ayse Demir", "", "05341112233", 500)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Forms left open by a failed test are closed so they cannot catch dialogs or timers meant
        ' for the next test.
        StopPending()
        ' Forms a failed test left open; the main form's FormClosed would end the process.
        For Each f In Application.OpenForms.Cast(Of Form).ToList
            ' frmMain is only hidden, because closing it would run its FormClosed and end the
            ' process.
            If TypeOf f Is frmMain Then f.Hide() Else f.Close()
        Next
        ' Tests change these shared settings, so they are put back to the constructor's values for
        ' the next test instance.
        SetItem("IsEditor", "True")
        SetItem("ForceNotes", "False")
        ' Child rows go first, found by joining to the test groups, because once the customers are
        ' deleted those joins can no longer reach them. Then the customers, the groups, the log
        ' entries mentioning the group or a CT file, and the agents and statuses that some tests
        ' create.
        Sql("Delete x From CustomerNotes x Join Customers c On c.RecId=x.CustomerId Join `Groups` g On g.GroupId=c.GroupId Where g.GroupName Like 'custtest-%';" &
            "Delete x From CustomerPromises x Join Customers c On c.RecId=x.CustomerId Join `Groups` g On g.GroupId=c.GroupId Where g.GroupName Like 'custtest-%';" &
            "Delete x From Customers118 x Join Customers c On c.RecId=x.CustomerId Join `Groups` g On g.GroupId=c.GroupId Where g.GroupName Like 'custtest-%';" &
            "Delete x From CustomersGsmByTc x Join Customers c On c.RecId=x.CustomerId Join `Groups` g On g.GroupId=c.GroupId Where g.GroupName Like 'custtest-%';" &
            "Delete c From Customers c Join `Groups` g On g.GroupId=c.GroupId Where g.GroupName Like 'custtest-%';" &
            "Delete From `Groups` Where GroupName Like 'custtest-%'; Delete From Log Where LogDetails Like '%custtest%' Or LogDetails Like '%Föy No : CT%';" &
            "Delete From CrmUsers Where UserId Between 8801 And 8809; Delete From StatusMessages Where StatusName Like 'custtest%'")
        ' The extensions are text, so the range is compared as strings; it covers the 8801..8809
        ' that AddAgents and the rotation tests use.
        Sql("Delete From asterisk.users Where extension Between '8801' And '8809'")
    End Sub

    Private Shared Sub SetItem(name As String, value As Object)
        ' The field is shared across the whole process, so a value set here stays until it is set
        ' again; Dispose resets the two that tests change.
        Items.GetField(name).SetValue(Nothing, value)
    End Sub

    ''' <summary>Answers the next file dialog with a path (Mono's dialog is a form with a file-name box).</summary>
    Private Shared Sub OnNextFileDialog(path As String, Optional offered As String = "Müşteriler")
        ' The file dialog is a form. The combo box whose text starts with the offered name is
        ' taken to be the file-name box. First throws if there is none.
        OnNextDialog(Sub(f)
                         Dim box = All(f).OfType(Of ComboBox).First(Function(c) c.Text.StartsWith(offered))
                         box.Text = path
                         ' Pressing the dialog's AcceptButton confirms the typed path, just as the
                         ' Save button would.
                         CType(f.AcceptButton, Button).PerformClick()
                     End Sub)
    End Sub

    ''' <summary>
    ''' Walks the whole control tree depth first, parent before children, and yields lazily, so
    ''' First stops as soon as it finds a match.
    ''' </summary>
    Private Shared Iterator Function All(c As Control) As IEnumerable(Of Control)
        For Each child As Control In c.Controls
            Yield child
            For Each grand In All(child)
                Yield grand
            Next
        Next
    End Function

    Private Shared Function Rows(grid As DevExpress.XtraGrid.GridControl) As DataRow()
        ' A grid with nothing bound reads as no rows. Any other source must be a DataTable, or the
        ' cast throws.
        If grid.DataSource Is Nothing Then Return {}
        Return CType(grid.DataSource, DataTable).Rows.Cast(Of DataRow).ToArray
    End Function

    Private Shared Function Grid(frm As Form, name As String) As DevExpress.XtraGrid.GridControl
        ' Searches all nested containers. Index 0 throws if no control has that name.
        Return CType(frm.Controls.Find(name, True)(0), DevExpress.XtraGrid.GridControl)
    End Function

    Private Shared Function View(frm As Form, name As String) As DevExpress.XtraGrid.Views.Grid.GridView
        Return CType(Grid(frm, name).MainView, DevExpress.XtraGrid.Views.Grid.GridView)
    End Function

    Private Shared Function Shown(frm As frmMain) As IEnumerable(Of String)
        ' Captions of the visible columns in display order, without the edit and delete button
        ' columns. This is the header an as-shown export must reproduce.
        Return View(frm, "dgCustomers").Columns.Cast(Of DevExpress.XtraGrid.Columns.GridColumn).Where(Function(c) c.Visible AndAlso c.Name <> "colCustomerEdit" AndAlso c.Name <> "colCustomerDelete").OrderBy(Function(c) c.VisibleIndex).Select(Function(c) c.Caption).ToArray
    End Function

    Private Shared Sub Focus(view As DevExpress.XtraGrid.Views.Grid.GridView, column As String, value As Object)
        ' RowCount and the row handles follow the view's current filter and sort, so only the rows
        ' shown can be focused.
        For i = 0 To view.RowCount - 1
            ' Both sides go through CLng, so an Integer id matches a Long or Decimal cell value.
            If CLng(view.GetRowCellValue(i, column)) = CLng(value) Then view.FocusedRowHandle = i : Return
        Next
        ' Thrown when no shown row has the value, rather than leaving the earlier focus in place.
        Throw New Exception("row not found: " & value.ToString)
    End Sub

    Private Shared Function Card(id As Integer) As EditCustomer1
        Dim frm = New EditCustomer1 With {.Id = id}
        ' The customer is loaded before Show. Id 0 opens an empty card, which is how a new
        ' customer is created.
        frm.LoadCustomer()
        frm.Show()
        Return frm
    End Function

    ''' <summary>The main form as the program opens it after the admin's login, on the given tab.</summary>
    Private Shared Function Main(page As String) As frmMain
        Dim frm As New frmMain()
        frm.Show()
        ' Single throws unless exactly one tab page has that name.
        Dim tab = frm.tabMenu.TabPages.Cast(Of DevExpress.XtraTab.XtraTabPage).Single(Function(p) p.Name = page)
        ' Tab999 (the log) is shown to agent 999 as the program does.
        tab.PageVisible = True
        frm.tabMenu.SelectedTabPage = tab
        Return frm
    End Function

    Private Function Note(type As Integer) As String
        ' All of C1's notes of one type, joined by "||" in insertion order, so that a second note
        ' or an unchanged history shows in the comparison.
        Return CStr(Sql("Select Group_Concat(Note Order By RecId Separator '||') From CustomerNotes Where CustomerId=@p0 And NoteType=@p1", C1, type))
    End Function

    <Fact>
    Sub Card_SavesOnlyTheChangedColumns_AndNotesTheAuditedOnes()
        Dim frm = Card(C1)
        Assert.Equal("Ahmet Yilmaz", frm.Text)
        ' Save stays disabled until a field changes, and is disabled again after each save.
        Assert.False(frm.btnSave.Enabled)
        ' A column changed elsewhere after the card was loaded is not written back.
        Sql("Update Customers Set City='BURSA' Where RecId=@p0", C1)
        frm.txtPhone0CepTelefonu.Text = "05329998877"
        frm.txtName3.Text = "Veli Yilmaz"
        frm.txtTotal.Text = "2000"
        frm.btnSave.PerformClick()
        Assert.Equal("05329998877|Veli Yilmaz|2000|BURSA", Sql("Select Concat(Phone0,'|',Name3,'|',Total,'|',City) From Customers Where RecId=@p0", C1))
        Dim audit = Note(2)
        Assert.Contains("Cep Telefonu : 05321112233 -> 05329998877", audit)
        ' The audit note reads "label : old -> new". The relative's name was empty, which leaves
        ' two spaces before the arrow.
        Assert.Contains("1.Yakını Adı :  -> Veli Yilmaz", audit)
        ' City was not changed on the card, so it gets no audit line.
        Assert.DoesNotContain("Şehir", audit)
        Assert.False(frm.btnSave.Enabled)
        ' The amount is saved without an audit note.
        frm.txtTotal.Text = "2100"
        frm.btnSave.PerformClick()
        Assert.Equal(2100, Sql("Select Total From Customers Where RecId=@p0", C1))
        ' The audit notes are unchanged after the amount alone was saved.
        Assert.Equal(audit, Note(2))
        frm.Close()
    End Sub

    <Fact>
    Sub Card_ForANewCustomer_InsertsIt_AndNeedsItSavedBeforeANote()
        Dim frm = Card(0)
        frm.ddlGroup.SelectedItem = frm.ddlGroup.Properties.Items.Cast(Of Object).Single(Function(i) i.ToString = GroupName)
        frm.txtFileNo.Text = "CT9"
        frm.txtName0.Text = "Yeni Borclu"
        ' The number is typed with dashes and spaces and stored as digits only: 05350001122.
        frm.txtPhone0CepTelefonu.Text = "0535-000 11 22"
        ' A VB date literal is month/day, so this is 4 March 2024, stored as 2024-03-04.
        frm.txtFileDate.EditValue = #3/4/2024#
        frm.ddlFileStatus2.SelectedIndex = 0
        frm.txtNotes.Text = "ilk not"
        frm.txtNextCallDate.EditValue = Date.Today.AddDays(2)
        ' The answer is armed before the click, because the refusal box opens inside the click
        ' handler.
        Dim message = OnNextMessage(DialogResult.OK)
        frm.btnAddNote.PerformClick()
        Assert.Equal("Önce müşteriyi kartını kaydetmelisiniz. ", message())
        frm.btnSave.PerformClick()
        ' The insert gives the card its new RecId, so later notes can be attached to it.
        Assert.True(frm.Id > 0)
        Assert.Equal(GroupId & "|CT9|Yeni Borclu|05350001122|2024-03-04", Sql("Select Concat(GroupId,'|',FileNo,'|',Name0,'|',Phone0,'|',Date(FileDate)) From Customers Where RecId=@p0", frm.Id))
        frm.Close()
    End Sub

    <Fact>
    Sub Card_CallNote_UpdatesTheFile_AndForceNotesKeepsTheCardOpenUntilThen()
        SetItem("ForceNotes", "True")
        Dim frm = Card(C1)
        ' The number called (the call buttons work only on an agent's phone).
        frm.txtLastNumber.Text = "05321112233"
        ' With ForceNotes on, Cancel neither closes the card nor sets a result while the called
        ' number has no note.
        frm.btnCancel.PerformClick()
        Assert.True(frm.Visible)
        Assert.Equal(DialogResult.None, frm.DialogResult)
        ' Adding a note stays disabled until a status, a note text and a next call date are all
        ' filled in.
        Assert.False(frm.btnAddNote.Enabled)
        ' The predicate also accepts any non-empty item, so this takes the first non-empty status
        ' in the list; it is read back as text for the expected values.
        frm.ddlFileStatus2.SelectedItem = frm.ddlFileStatus2.Properties.Items.Cast(Of Object).First(Function(i) i.ToString = "ÖDEME SÖZÜ" OrElse i.ToString.Length > 0)
        Dim status = frm.ddlFileStatus2.Text
        frm.txtNotes.Text = "borcunu soyledi"
        frm.txtNextCallDate.EditValue = Date.Today.AddDays(3)
        Assert.True(frm.btnAddNote.Enabled)
        frm.btnAddNote.PerformClick()
        ' Adding the note closes the card with OK, which the grid's edit button uses later to
        ' refresh.
        Assert.Equal(DialogResult.OK, frm.DialogResult)
        ' The note is type 0, and it records the called number with IsPhoneCall 1 because
        ' txtLastNumber was filled.
        Assert.Equal("05321112233|borcunu soyledi|" & status & "|1", Sql("Select Concat(Phone,'|',Note,'|',Status,'|',IsPhoneCall) From CustomerNotes Where CustomerId=@p0 And NoteType=0", C1))
        ' The note also updates the customer's status, LastCallExt (the agent number 100) and next
        ' call date.
        Assert.Equal(status & "|100|" & Date.Today.AddDays(3).ToString("yyyy-MM-dd"), Sql("Select Concat(FileStatus2,'|',LastCallExt,'|',Date(NextCallDate)) From Customers Where RecId=@p0", C1))
        ' The called number is cleared after the note, which is what allows Cancel to close the
        ' card.
        Assert.Equal("", frm.txtLastNumber.Text)
        frm.btnCancel.PerformClick()
        Assert.False(frm.Visible)
    End Sub

    <Fact>
    Sub Card_NoteHistory_FiltersByType()
        For Each type In {0, 2, 3}
            Sql("Insert Into CustomerNotes(CustomerId,Agent,AgentNumber,Note,NoteType) Values(@p0,'Yonetici',100,@p1,@p2)", C1, "tip" & type, type)
        Next
        Dim frm = Card(C1)
        Dim types = Function() Rows(frm.dgNotes).Select(Function(r) CInt(r("NoteType"))).OrderBy(Function(x) x).ToArray
        ' By default the history shows call notes (0) and type 3, and hides the audit notes (2).
        Assert.Equal({0, 3}, types())
        frm.chkShowNotes2.Checked = True
        Assert.Equal({0, 2, 3}, types())
        frm.chkShowNotes0.Checked = False
        frm.chkShowNotes3.Checked = False
        ' Each box adds or removes its own type: with only the audit box checked, only the audit
        ' note remains.
        Assert.Equal({2}, types())
        frm.Close()
    End Sub

    <Fact>
    Sub Card_EditsANoteThroughEditNote_AndDeletesOnlyCallNotes()
        Dim own = Sql("Insert Into CustomerNotes(CustomerId,Agent,AgentNumber,Note,NoteType) Values(@p0,'Yonetici',100,'eski',0); Select LAST_INSERT_ID()", C1)
        Dim audit = Sql("Insert Into CustomerNotes(CustomerId,Agent,AgentNumber,Note,NoteType) Values(@p0,'Yonetici',100,'guncelleme',2); Select LAST_INSERT_ID()", C1)
        Dim frm = Card(C1)
        ' Audit notes are shown so the audit row can be focused and its delete tried.
        frm.chkShowNotes2.Checked = True
        OnNextDialog(Sub(f)
                         CType(f, EditNote).txtNotes.Text = "yeni"
                         CType(f, EditNote).btnOk.PerformClick()
                     End Sub)
        ' EditNote opens modally from the grid button, and the armed handler changes the text and
        ' saves it before the grid is read.
        GridButton(frm, "btnEditNote_ButtonClick", own)
        Assert.Equal("yeni", Sql("Select Note From CustomerNotes Where RecId=@p0", own))
        Assert.Contains("yeni", Rows(frm.dgNotes).Select(Function(r) r("Note").ToString))

        ' The row is focused in the notes view before its delete button is pressed.
        Focus(frm.dgvNotes, "RecId", audit)
        Dim refused = OnNextMessage(DialogResult.OK)
        GridButton(frm, "btnDeleteNote_ButtonClick", audit)
        ' Audit notes cannot be deleted, so only the refusal is shown.
        Assert.Equal("Bu kaydı silemezsisniz.", refused())
        Focus(frm.dgvNotes, "RecId", own)
        OnNextMessage(DialogResult.Yes)
        GridButton(frm, "btnDeleteNote_ButtonClick", own)
        ' Only the audit note remains, and the grid already reflects the delete.
        Assert.Equal({CInt(audit)}, Rows(frm.dgNotes).Select(Function(r) CInt(r("RecId"))).ToArray)
        ' The delete is logged with the file number and the note's last text.
        Assert.Equal(1L, Sql("Select Count(*) From Log Where LogDetails='Not Silindi Föy No : CT1 Not :yeni'"))
        frm.Close()
    End Sub

    <Fact>
    Sub EditNote_OnlyTheAuthorOrAnEditorMayEditACallNote()
        Dim others = Sql("Insert Into CustomerNotes(CustomerId,Agent,AgentNumber,Note,NoteType) Values(@p0,'Baska',555,'n',0); Select LAST_INSERT_ID()", C1)
        Dim own = Sql("Insert Into CustomerNotes(CustomerId,Agent,AgentNumber,Note,NoteType) Values(@p0,'Yonetici',100,'n',0); Select LAST_INSERT_ID()", C1)
        Dim audit = Sql("Insert Into CustomerNotes(CustomerId,Agent,AgentNumber,Note,NoteType) Values(@p0,'Yonetici',100,'n',2); Select LAST_INSERT_ID()", C1)
        Dim editable = Function(id As Object) As Boolean
                           Dim f As New EditNote With {.RecId = CInt(id)}
                           f.Show()
                           ' A note counts as editable only when both the OK button and the text
                           ' box are enabled.
                           Dim result = f.btnOk.Enabled AndAlso f.txtNotes.Enabled
                           f.Close()
                           Return result
                       End Function
        SetItem("IsEditor", "False")
        ' A non-editor can edit only their own call notes, and no one can edit an audit note, not
        ' even an editor.
        Assert.False(editable(others))
        Assert.True(editable(own))
        Assert.False(editable(audit))
        SetItem("IsEditor", "True")
        Assert.True(editable(others))
        Assert.False(editable(audit))
    End Sub

    <Fact>
    Sub Card_PaymentPromise_IsAddedEditedInEditPaymentAndDeleted()
        Dim frm = Card(C1)
        ' Tab index 1 holds the promise fields.
        frm.tabMenu.SelectedIndex = 1
        frm.txtPromiseDate.EditValue = Date.Today.AddDays(5)
        frm.txtPromiseValue.Text = "300"
        Assert.True(frm.btnAddPromise.Enabled)
        frm.btnAddPromise.PerformClick()
        ' Adding a promise closes the card with OK, and it also writes the amount, agent and date
        ' onto the customer row.
        Assert.Equal(DialogResult.OK, frm.DialogResult)
        Dim id = Sql("Select RecId From CustomerPromises Where CustomerId=@p0", C1)
        Assert.Equal("300|100|" & Date.Today.AddDays(5).ToString("yyyy-MM-dd"), Sql("Select Concat(PromiseValue,'|',PromiseAgent,'|',Date(PromiseDate)) From Customers Where RecId=@p0", C1))
        Dim refused As Func(Of String) = Nothing
        OnNextDialog(Sub(f)
                         Dim p = CType(f, EditPayment)
                         p.chkPayed.Checked = True
                         p.txtPaymentTotal.Text = "0"
                         ' Armed inside the dialog, because the refusal box opens while
                         ' EditPayment is still up.
                         refused = OnNextMessage(DialogResult.OK)
                         ' Marked paid with a total of 0, the save is refused and the dialog stays
                         ' open; the total is then set to 300 and saved.
                         p.btnOk.PerformClick()
                         p.txtPaymentTotal.Text = "300"
                         p.btnOk.PerformClick()
                     End Sub)
        GridButton(frm, "btnEditPayment_ButtonClick", id)
        Assert.Equal("Kaydetme Başarısız", refused())
        ' The promise is now paid, with PayedValue 300.
        Assert.Equal("1|300", Sql("Select Concat(IsPayed,'|',PayedValue) From CustomerPromises Where RecId=@p0", id))
        Focus(frm.dgvPromise, "RecId", id)
        OnNextMessage(DialogResult.Yes)
        ' The row is focused first and the confirmation answered Yes, so the promise row and the
        ' grid row both go.
        GridButton(frm, "btnDeletePayment_ButtonClick", id)
        Assert.Equal(0L, Sql("Select Count(*) From CustomerPromises Where CustomerId=@p0", C1))
        Assert.Empty(Rows(frm.dgPromise))
        frm.Close()
    End Sub

    <Fact>
    Sub EditPayment_AnotherAgentsPromiseIsLockedUnlessEditorOrTheFilesAgent()
        Dim others = Sql("Insert Into CustomerPromises(CustomerId,Agent,AgentNumber,PromiseDate,PromiseValue) Values(@p0,'Baska',555,'2030-01-01',50); Select LAST_INSERT_ID()", C1)
        Dim own = Sql("Insert Into CustomerPromises(CustomerId,Agent,AgentNumber,PromiseDate,PromiseValue) Values(@p0,'Yonetici',100,'2030-01-01',50); Select LAST_INSERT_ID()", C1)
        Dim editable = Function(id As Object, allow As Boolean) As Boolean
                           Dim f As New EditPayment With {.PaymentId = CInt(id), .AllowEdit = allow}
                           f.Show()
                           ' A payment counts as editable only when the paid box, the total and
                           ' the promise date are all enabled.
                           Dim result = f.chkPayed.Enabled AndAlso f.txtPaymentTotal.Enabled AndAlso f.txtPromiseDate.Enabled
                           f.Close()
                           Return result
                       End Function
        SetItem("IsEditor", "False")
        ' For a non-editor, another agent's promise is locked unless AllowEdit is passed. Their
        ' own promise is always open, and for an editor every promise is.
        Assert.False(editable(others, False))
        Assert.True(editable(others, True))
        Assert.True(editable(own, False))
        SetItem("IsEditor", "True")
        Assert.True(editable(others, False))
    End Sub

    <Fact>
    Sub Card_QueryTabs_ShowTheStoredResults()
        Sql("Insert Into Customers118(CustomerId,Phone,Status) Values(@p0,'03121234567',1)", C1)
        Sql("Insert Into CustomersGsmByTc(CustomerId,Phone,Status) Values(@p0,'05551234567',4)", C1)
        Sql("Update Customers Set UyapCheckedDate='2024-02-03 10:00:00',MernisHtml='<b>Mernis</b>' Where RecId=@p0", C1)
        Dim frm = Card(C1)
        ' Tab 2 shows the 118 results, where Status 1 is shown as Kendisi.
        frm.tabMenu.SelectedIndex = 2
        Assert.Equal("03121234567|Kendisi", Rows(frm.dg118).Select(Function(r) r("Phone") & "|" & r("Status2")).Single)
        frm.tabMenu.SelectedIndex = 3
        ' On the GSM-by-TC tab, Status 4 is shown as Yakını.
        Assert.Equal("05551234567|Yakını", Rows(frm.dgGsmByTc).Select(Function(r) r("Phone") & "|" & r("Status2")).Single)
        ' The Mernis date box shows UyapCheckedDate in the Turkish culture set in the constructor.
        ' StartsWith allows any text that follows it.
        Assert.StartsWith(#2/3/2024 10:00:00 AM#.ToString, frm.txtMernisDate.Text)
        frm.Close()
    End Sub

    <Fact>
    Sub FoyList_OpensTheCardAndDeletesAFileWithItsNotes()
        Sql("Insert Into CustomerNotes(CustomerId,Agent,AgentNumber,Note,NoteType) Values(@p0,'Yonetici',100,'n',0)", C2)
        Dim frm = Main("Tab1")
        ' Only this test's group is read, because the list shows every group in the database.
        Dim list = Function() Rows(Grid(frm, "dgCustomers")).Where(Function(r) r("GroupName").ToString = GroupName).Select(Function(r) r("FileNo").ToString).OrderBy(Function(x) x).ToArray
        Assert.Equal({"CT1", "CT2", "CT3"}, list())
        Sql("Insert Into Customers(GroupId,FileNo) Values(@p0,'CT4')", GroupId)
        ' A file inserted straight into the table appears only after the list is refreshed.
        frm.btnRefreshCustomers.PerformClick()
        Assert.Equal({"CT1", "CT2", "CT3", "CT4"}, list())
        ' The card opens modally from the list's edit button, and adding the promise closes it
        ' with OK.
        OnNextDialog(Sub(f)
                         Dim c = CType(f, EditCustomer1)
                         Assert.Equal("Ahmet Yilmaz", c.txtName0.Text)
                         Assert.True(c.btnCall0.Enabled)
                         c.tabMenu.SelectedIndex = 1
                         c.txtPromiseDate.EditValue = Date.Today.AddDays(1)
                         c.txtPromiseValue.Text = "100"
                         c.btnAddPromise.PerformClick()
                     End Sub)
        GridButton(frm, "btnEditCustomer_ButtonClick", C1)
        ' The list row already shows the new PromiseValue, so the list is reloaded after the card
        ' returns OK.
        Assert.Equal(100, Rows(Grid(frm, "dgCustomers")).Single(Function(r) CInt(r("RecId")) = C1)("PromiseValue"))
        OnNextMessage(DialogResult.Yes)
        ' Deleting a file after the Yes confirmation also removes its notes.
        GridButton(frm, "btnDeleteCustomer_ButtonClick", C2)
        Assert.Equal({"CT1", "CT3", "CT4"}, list())
        Assert.Equal(0L, Sql("Select Count(*) From CustomerNotes Where CustomerId=@p0", C2))
        frm.Hide()
        ' With the admin's "Telefon Aktif" off, the next start's cards cannot call.
        Sql("Update CrmUsers Set IsPhoneActive='False' Where UserId=100")
        Try
            Main("Tab1").Hide()
            Dim off = Card(C1)
            Assert.False(off.btnCall0.Enabled)
            off.Close()
        Finally
            Sql("Update CrmUsers Set IsPhoneActive='True' Where UserId=100")
        End Try
    End Sub

    <Fact>
    Sub Grids_RightClickExport_WritesTheGridAsShown()
        Dim frm = Main("Tab10")
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), GroupName & ".xlsx")
        ' SetSourceControl is non-public. Calling it sets what a right-click on the groups grid
        ' would set, the grid the menu acts on.
        GetType(ContextMenuStrip).GetMethod("SetSourceControl", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm.cntMenu, New Object() {Grid(frm, "dgGroups")})
        ' The export's save dialog offers a name starting with Kurumlar, so that text is used to
        ' find the file-name box.
        OnNextFileDialog(file, "Kurumlar")
        ' A click on the menu's item is a click on the menu, whose Click the export handles.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm.cntMenu, New Object() {EventArgs.Empty})
        Try
            Using p As New ExcelPackage(New IO.FileInfo(file))
                Dim ws = p.Workbook.Worksheets(1)
                ' The workbook holds the grid's visible column captions and its rows, with the
                ' group's three files.
                Assert.Equal("Kurum Adı|Föy Sayısı", ws.Cells(1, 1).Text & "|" & ws.Cells(1, 2).Text)
                ' Only the two visible columns are written.
                Assert.Equal(2, ws.Dimension.End.Column)
                Assert.Contains(GroupName & "|3", Enumerable.Range(2, ws.Dimension.End.Row - 1).Select(Function(r) ws.Cells(r, 1).Text & "|" & ws.Cells(r, 2).Text))
            End Using
        Finally
            ' The export is deleted in Finally, so a failed assertion does not leave it in the
            ' temp folder.
            IO.File.Delete(file)
        End Try
        frm.Hide()
    End Sub

    Private Function ExportWith(frm As frmMain, item As ToolStripItem) As String()()
        ' The item name goes into the file name, so two exports in one test do not overwrite each
        ' other.
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), GroupName & "-" & item.Name & ".xlsx")
        ' A right-click on the list opens its menu with the list as the menu's source control.
        GetType(ContextMenuStrip).GetMethod("SetSourceControl", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm.cntMenuCustomer, New Object() {Grid(frm, "dgCustomers")})
        OnNextFileDialog(file)
        item.PerformClick()
        Try
            Using p As New ExcelPackage(New IO.FileInfo(file))
                Dim ws = p.Workbook.Worksheets(1)
                ' Every used cell is returned as its displayed text, row by row; row 0 is the
                ' header.
                Return Enumerable.Range(1, ws.Dimension.End.Row).Select(Function(r) Enumerable.Range(1, ws.Dimension.End.Column).Select(Function(c) CStr(ws.Cells(r, c).Text)).ToArray).ToArray
            End Using
        Finally
            IO.File.Delete(file)
        End Try
    End Function

    <Fact>
    Sub FoyList_ExportsTheFilteredFilesAsShownAndInTheImportFormat()
        Dim frm = Main("Tab1")
        frm.btnUpdateCustomerLayout.PerformClick()
        ' The filter limits the list to the three test files, and the exports follow it.
        View(frm, "dgCustomers").ActiveFilterString = "[GroupName] = '" & GroupName & "'"
        Dim asShown = ExportWith(frm, frm.btnExportCustomerToExcel)
        ' The as-shown export's header matches the visible captions, and its four rows are the
        ' header plus three files.
        Assert.Equal(Shown(frm), asShown(0))
        Assert.Equal(4, asShown.Length)
        Dim org = ExportWith(frm, frm.btnExportCustomerToExcelOrg)
        ' The import-format export always writes these 37 columns, whatever the grid shows.
        Assert.Equal("Kurum Adı,Föy No,Hukuki Durumu,İcra Dairesi,Esas No,Uyap Sorgulandı,Dosya Tarihi,Dosya Türü,Borçlu Türü,Müşteri No,Adı Soyadı,T.C. Kimlik No,Doğum Tarihi,Baba Adı,Ana Adı,Şehir,Cep Telefonu,İş Telefonu,Ev Telefonu,1.Yakını,1.Yakını Telefon,2.Yakını,2.Yakını Telefon,3.Yakını,3.Yakını Telefon,Barkod,Tebligat Durumu,Tebligat Tarihi,Gelişme Sonucu,Sonraki Arama Tarihi,Agent,Borç Tutarı,Kapanma Tarihi,Ek Alan 1,Ek Alan 2,Ek Alan 3,Not", String.Join(",", org(0)))
        Assert.Equal({"CT1", "CT2", "CT3"}, org.Skip(1).Select(Function(r) r(1)).OrderBy(Function(x) x).ToArray)
        ' Column index 11 is T.C. Kimlik No, the twelfth header.
        Assert.Equal("11111111111", org.Skip(1).Single(Function(r) r(1) = "CT1")(11))
        ' The list is shown as before, still filtered.
        Assert.Equal(asShown(0), Shown(frm))
        Assert.Equal(3, View(frm, "dgCustomers").RowCount)
        frm.Hide()
    End Sub

    <Fact>
    Sub BackupToExcel_WritesTheShownFilesInTheImportFormatToTheLogFolder()
        Dim frm = Main("Tab1")
        frm.btnUpdateCustomerLayout.PerformClick()
        View(frm, "dgCustomers").ActiveFilterString = "[GroupName] = '" & GroupName & "'"
        frm.BackupToExcel(GroupName)
        ' The backup's name starts with the group name and ends in -Backup.xlsx. Single fails if
        ' the search finds none, or more than one, under the program folder.
        Dim file = IO.Directory.GetFiles(Application.StartupPath, GroupName & "*-Backup.xlsx", IO.SearchOption.AllDirectories).Single
        Try
            Using p As New ExcelPackage(New IO.FileInfo(file))
                Dim ws = p.Workbook.Worksheets(1)
                Assert.Equal("Kurum Adı", ws.Cells(1, 1).Text)
                ' Column 37 is Not, the last of the import format's columns.
                Assert.Equal("Not", ws.Cells(1, 37).Text)
                ' Four rows: the header and the three files that the filter shows.
                Assert.Equal(4, ws.Dimension.End.Row)
            End Using
        Finally
            IO.File.Delete(file)
        End Try
        Assert.Equal(3, View(frm, "dgCustomers").RowCount)
        frm.Hide()
    End Sub

    Private Sub AddAgents(ParamArray extensions() As String)
        For Each ext In extensions
            Sql("Insert Into asterisk.users(extension,name) Values(@p0,@p1)", ext, "Agent " & ext)
            ' An agent also needs a CrmUsers row with its phone active. Dispose deletes both rows
            ' for 8801..8809.
            Sql("Insert Into CrmUsers(UserId,IsPhoneActive) Values(@p0,'True')", CInt(ext))
        Next
    End Sub

    Private Function Rotate(grouping As DialogResult, byTcNo As Boolean, ParamArray checkedAgents() As String) As Dictionary(Of Integer, Integer)
        Dim frm = Main("Tab1")
        View(frm, "dgCustomers").ActiveFilterString = "[GroupName] = '" & GroupName & "'"
        ' The first box asks about grouping, and its answer (Yes or No) is passed in by each test.
        OnNextMessage(grouping)
        OnNextDialog(Sub(f)
                         Dim r = CType(f, RotateCustomers)
                         ' The count on the dialog equals the rows shown after filtering.
                         Assert.Equal("Atanacak Foy Toplamı : " & View(frm, "dgCustomers").RowCount, r.lblFileCount.Text)
                         r.chkTCNo.Checked = byTcNo
                         For i = 0 To r.lstAgents.Items.Count - 1
                             ' Each list item's text starts with the extension before a dash, and
                             ' only the agents asked for are checked.
                             r.lstAgents.SetItemChecked(i, checkedAgents.Contains(r.lstAgents.Items(i).ToString.Split("-"c)(0)))
                         Next
                         ' Armed before Rotate, because the confirmation opens inside that click.
                         OnNextMessage(DialogResult.Yes)
                         r.btnRotate.PerformClick()
                         r.Close()
                     End Sub)
        frm.btnFileRotation.PerformClick()
        ' Returns each test file's agent as the list shows it after the rotation.
        Dim result = Rows(Grid(frm, "dgCustomers")).Where(Function(r) r("GroupName").ToString = GroupName).ToDictionary(Function(r) CInt(r("RecId")), Function(r) CInt(r("Agent")))
        frm.Hide()
        Return result
    End Function

    <Fact>
    Sub Rotation_SpreadsTheShownFilesEvenlyAcrossTheCheckedAgents()
        AddAgents("8801", "8802", "8803")
        ' Adds five more files, CT4..CT8, so eight files are shared out.
        For i = 4 To 8
            Sql("Insert Into Customers(GroupId,FileNo,TcNo,Agent) Values(@p0,@p1,'',100)", GroupId, "CT" & i)
        Next
        Dim agents = Rotate(DialogResult.Yes, False, "8801", "8802", "8803")
        Assert.Equal(8, agents.Count)
        Dim counts = agents.Values.GroupBy(Function(a) a).Select(Function(g) g.Count).OrderBy(Function(x) x).ToArray
        ' Eight files over three agents, as evenly as possible: 3, 3 and 2.
        Assert.Equal({2, 3, 3}, counts)
        Assert.Equal({8801, 8802, 8803}, agents.Values.Distinct.OrderBy(Function(x) x).ToArray)
        ' Every rotated file gets a RotatedDate.
        Assert.Equal(0L, Sql("Select Count(*) From Customers Where GroupId=@p0 And RotatedDate Is Null", GroupId))
    End Sub

    <Fact>
    Sub Rotation_KeepsFilesOfOnePersonWithOneAgent()
        AddAgents("8801", "8802")
        ' C3 is given C1's TcNo, which makes them files of one person when grouping by TC number.
        Sql("Update Customers Set TcNo='11111111111' Where RecId=@p0", C3)
        Dim agents = Rotate(DialogResult.No, True, "8801", "8802")
        Assert.Equal(agents(C1), agents(C3))
        ' With two agents and two people, C2 goes to the agent that C1 and C3 did not get.
        Assert.NotEqual(agents(C1), agents(C2))
    End Sub

    <Fact>
    Sub Rotation_ToATypedAgent_AssignsEveryShownFile()
        Dim frm = Main("Tab1")
        ' CT3 is filtered out, so it keeps agent 100 while CT1 and CT2 go to the typed agent.
        View(frm, "dgCustomers").ActiveFilterString = "[GroupName] = '" & GroupName & "' And [FileNo] <> 'CT3'"
        OnNextMessage(DialogResult.No)
        OnNextDialog(Sub(f)
                         Dim r = CType(f, RotateCustomers)
                         r.XtraTabControl1.SelectedTabPage = r.XtraTabPage2
                         ' The typed agent need not exist among the users: 8809 is assigned as
                         ' written.
                         r.txtAgent.Text = "8809"
                         OnNextMessage(DialogResult.Yes)
                         r.btnRotate2.PerformClick()
                         r.Close()
                     End Sub)
        frm.btnFileRotation.PerformClick()
        Assert.Equal("8809,8809,100", Sql("Select Group_Concat(Agent Order By FileNo) From Customers Where GroupId=@p0", GroupId))
        frm.Hide()
    End Sub

    <Fact>
    Sub Transfer_MovesTheShownFilesToTheChosenGroup()
        Dim target = GroupName & "-b"
        Dim targetId = Sql("Insert Into `Groups`(GroupName) Values(@p0); Select LAST_INSERT_ID()", target)
        Dim frm = Main("Tab10")
        Dim failed As Func(Of String) = Nothing
        OnNextDialog(Sub(f)
                         Dim t = CType(f, TransferCustomers)
                         ' The transfer dialog keeps its own list, filtered here to CT1 and CT2.
                         t.dgvCustomers.ActiveFilterString = "[GroupName] = '" & GroupName & "' And [FileNo] <> 'CT3'"
                         t.ddlGroup.SelectedItem = t.ddlGroup.Properties.Items.Cast(Of Object).Single(Function(i) i.ToString = target)
                         ' The nested box is the confirmation. Answering it Yes starts the
                         ' transfer, and the report box is armed at that moment.
                         OnNextDialog(Sub(box)
                                          box.DialogResult = DialogResult.Yes
                                          failed = OnNextMessage(DialogResult.OK)
                                      End Sub)
                         t.btnOk.PerformClick()
                         ' The label shows both files as processed, even though one of them
                         ' failed.
                         Assert.Equal("Transfer Ediliyor : 2/2", t.lblInfo.Text)
                         t.btnCancel.PerformClick()
                     End Sub)
        ' The second file's update fails (as on a dropped connection); it keeps its group and is reported.
        Sql("Create Trigger TransferFails Before Update On Customers For Each Row Begin If NEW.RecId = " & C2 & " Then Signal SqlState '45000'; End If; End")
        Try
            frm.btnTransferGroup.PerformClick()
        Finally
            Sql("Drop Trigger TransferFails")
        End Try
        ' The failure is reported as a count of files not moved.
        Assert.Equal("Transfer edilemeyen kayıt : 1", failed())
        ' Ordered by FileNo: CT1 is in the target group, CT2 failed and stayed, and CT3 was
        ' filtered out and stayed.
        Assert.Equal(targetId & "," & GroupId & "," & GroupId, Sql("Select Group_Concat(GroupId Order By FileNo) From Customers Where RecId In (@p0,@p1,@p2)", C1, C2, C3))
        ' The group grid is refreshed, and the target group now counts the one file that moved.
        Assert.Equal(1L, Rows(Grid(frm, "dgGroups")).Single(Function(r) r("GroupName").ToString = target)("GroupCount"))
        frm.Hide()
    End Sub

    <Fact>
    Sub Groups_DeletingAGroupDeletesItsFilesAndTheirRecords()
        Sql("Insert Into CustomerNotes(CustomerId,Agent,AgentNumber,Note,NoteType) Values(@p0,'Yonetici',100,'n',0)", C1)
        Sql("Insert Into CustomerPromises(CustomerId,Agent,AgentNumber,PromiseDate,PromiseValue) Values(@p0,'Yonetici',100,'2030-01-01',50)", C2)
        Sql("Insert Into Customers118(CustomerId,Phone,Status) Values(@p0,'03121234567',1)", C3)
        Dim frm = Main("Tab10")
        ' The group row is focused before its delete button is pressed.
        Focus(View(frm, "dgGroups"), "GroupId", GroupId)
        Dim message = OnNextMessage(DialogResult.Yes)
        GridButton(frm, "btnDeleteGroup_ButtonClick", GroupId)
        ' The confirmation names how many files will be deleted: three.
        Assert.EndsWith("Silinecek Föy Sayısı : 3", message())
        ' The group, its files, and their notes, promises and 118 rows all add up to zero.
        Assert.Equal(0L, Sql("Select (Select Count(*) From `Groups` Where GroupId=@p0)+(Select Count(*) From Customers Where GroupId=@p0)+(Select Count(*) From CustomerNotes Where CustomerId In (@p1,@p2,@p3))+(Select Count(*) From CustomerPromises Where CustomerId In (@p1,@p2,@p3))+(Select Count(*) From Customers118 Where CustomerId In (@p1,@p2,@p3))", GroupId, C1, C2, C3))
        ' The delete is logged with the group name and the count of files deleted.
        Assert.Equal(1L, Sql("Select Count(*) From Log Where LogDetails=@p0", "Kurum Silindi : " & GroupName & " Silinen Föy Sayısı : 3"))
        Assert.DoesNotContain(GroupName, Rows(Grid(frm, "dgGroups")).Select(Function(r) r("GroupName").ToString))
        frm.Hide()
    End Sub

    <Fact>
    Sub CrmSettings_ForceNotesIsSavedAndTakenIntoTheSettings()
        ' The shared setting row is read first and written back in Finally, since the test changes
        ' it for everyone.
        Dim before = Sql("Select ForceNotes From CrmSettings Where RecId=1")
        Try
            Dim frm = Main("Tab0")
            OnNextDialog(Sub(f)
                             Dim s = CType(f, EditCrmSettings)
                             s.chkForceNotes.Checked = True
                             s.btnOk.PerformClick()
                         End Sub)
            frm.btnEditCrmSettings.PerformClick()
            Assert.Equal("True", Sql("Select ForceNotes From CrmSettings Where RecId=1"))
            ' Saving the setting also loads it into the program's shared field, as the text
            ' "True".
            Assert.Equal("True", Items.GetField("ForceNotes").GetValue(Nothing))
            frm.Hide()
        Finally
            Sql("Update CrmSettings Set ForceNotes=@p0 Where RecId=1", before)
        End Try
    End Sub

    <Fact>
    Sub Statuses_EditedFromTheFoyListAreOfferedOnTheCard()
        Dim frm = Main("Tab1")
        ' The inner handler is armed inside the outer one, so it only waits once the status list
        ' is up. Adding a status opens EditStatus on top of the list.
        OnNextDialog(Sub(list)
                         OnNextDialog(Sub(f)
                                          CType(f, EditStatus).txtName.Text = "custtest durum"
                                          CType(f, EditStatus).btnOk.PerformClick()
                                      End Sub)
                         CType(list, EditStatuss).btnAddnewMessage.PerformClick()
                         CType(list, EditStatuss).btnOk.PerformClick()
                     End Sub)
        frm.btnShowFileStatus.PerformClick()
        Dim c = Card(C1)
        ' A new card loads its status list from the database, so the added status is offered
        ' there.
        Assert.Contains("custtest durum", c.ddlFileStatus2.Properties.Items.Cast(Of Object).Select(Function(i) i.ToString))
        c.Close()
        frm.Hide()
    End Sub

    <Fact>
    Sub LogTab_ShowsTheAuditLogOfTheChosenDays()
        ' LogDb is invoked through reflection to write a log entry containing the group name.
        Items.GetMethod("LogDb").Invoke(Nothing, New Object() {"Test", GroupName & " kaydı"})
        Dim frm = Main("Tab999")
        frm.txtStartDateLog.DateTime = Date.Today
        frm.txtEndDateLog.DateTime = Date.Today
        frm.btnShowLogs.PerformClick()
        Assert.Contains(GroupName & " kaydı", Rows(frm.dgLogs).Select(Function(r) r("LogDetails").ToString))
        ' A range that ends eight days ago leaves out today's entry.
        frm.txtStartDateLog.DateTime = Date.Today.AddDays(-9)
        frm.txtEndDateLog.DateTime = Date.Today.AddDays(-8)
        frm.btnShowLogs.PerformClick()
        Assert.DoesNotContain(GroupName & " kaydı", Rows(frm.dgLogs).Select(Function(r) r("LogDetails").ToString))
        frm.Hide()
    End Sub

    ''' <summary>Waits for a started program's record (the stand-in's own output file, or its process).</summary>
    Private Shared Function WaitFor(Of T)(probe As Func(Of T)) As T
        ' Up to 50 tries 100 ms apart, about 5 seconds; after that it returns Nothing and the
        ' test's assertion reports the failure.
        For i = 1 To 50
            Dim v = probe()
            If v IsNot Nothing Then Return v
            Threading.Thread.Sleep(100)
        Next
        Return Nothing
    End Function

    <Fact>
    Sub WorkingFolder_IsHandedToTheDesktopOpener()
        ' The desktop's opener is replaced for this test by one that notes the folder it was given.
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), GroupName)
        IO.Directory.CreateDirectory(dir)
        ' The script writes its first argument to the file opened in the same folder, so the test
        ' can read which folder it was given.
        IO.File.WriteAllText(dir & "/xdg-open", "#!/bin/sh" & vbLf & "echo ""$1"" > """ & dir & "/opened""" & vbLf)
        ' Made executable, so a search along PATH can run it.
        Process.Start("chmod", "+x " & dir & "/xdg-open").WaitForExit()
        Dim path = Environment.GetEnvironmentVariable("PATH")
        ' The script's folder comes first on PATH, so it is found before any other xdg-open.
        Environment.SetEnvironmentVariable("PATH", dir & ":" & AppDomain.CurrentDomain.BaseDirectory & ":" & path)
        Try
            Dim frm = Main("Tab999")
            frm.btnCalisilanKlasoruAc.PerformClick()
            Dim opened = WaitFor(Function() If(IO.File.Exists(dir & "/opened"), IO.File.ReadAllText(dir & "/opened").Trim, Nothing))
            Assert.Equal(AppDomain.CurrentDomain.BaseDirectory, opened)
            frm.Hide()
        Finally
            ' PATH is restored and the folder removed even when the assertion fails.
            Environment.SetEnvironmentVariable("PATH", path)
            IO.Directory.Delete(dir, True)
        End Try
    End Sub

    <Fact>
    Sub RemoteSupport_StartsOnlineDestekWithTheSession()
        ' The program starts it beside its own exe; here that is the test runner's folder.
        Dim exe = Application.StartupPath & "/OnlineDestek.exe"
        ' Overwrites any earlier copy and marks it executable, so the program can start it from
        ' beside its own exe.
        IO.File.Copy(AppDomain.CurrentDomain.BaseDirectory & "/OnlineDestek.exe", exe, True)
        Process.Start("chmod", "+x " & exe).WaitForExit()
        Dim frm = Main("Tab0")
        ' Answers Yes to the box that opens on the link click.
        OnNextMessage(DialogResult.Yes)
        Dim link = frm.lnkHelp
        ' OnLinkClicked is non-public. Calling it with the first link has the same effect as the
        ' user clicking the label.
        link.GetType().GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(link, New Object() {New LinkLabelLinkClickedEventArgs(link.Links(0))})
        ' Scans the numeric folders under /proc for a process whose command line contains the
        ' session text.
        Dim started = WaitFor(Function() IO.Directory.GetDirectories("/proc").Select(Function(p) IO.Path.GetFileName(p)).Where(Function(p) p.All(AddressOf Char.IsDigit)).Select(Function(p) New With {.Id = CInt(p), .Cmd = ReadCmd(p)}).FirstOrDefault(Function(p) p.Cmd.Contains("Online Destek oturumu istendi: SUPPORT_GROUP SUPPORT_ID SUPPORT_PASSWORD")))
        Assert.NotNull(started)
        ' The arguments in cmdline end with a NUL, so it is trimmed before checking that the line
        ' ends with the agent number 100.
        Assert.EndsWith("-100", started.Cmd.TrimEnd(ChrW(0)))
        ' The started process is ended, so it does not outlive the test.
        Process.GetProcessById(started.Id).Kill()
        frm.Hide()
        IO.File.Delete(exe)
    End Sub

    Private Shared Function ReadCmd(pid As String) As String
        ' A process can exit between listing /proc and reading its file; that read then fails, and
        ' the empty result simply does not match.
        Try
            Return IO.File.ReadAllText("/proc/" & pid & "/cmdline")
        Catch
            Return ""
        End Try
    End Function
End Class
