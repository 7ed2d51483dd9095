Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraTab
Imports MySql.Data.MySqlClient
Imports Xunit

''' <summary>
''' The DevExpress replacement as the program's forms use it, against the phonebook
''' database on 127.0.0.1: grids showing their rows and acting on the focused and the filtered
''' rows, editor buttons and links, tab pages, saved views and the .xlsx backup. Rows made here
''' carry a "dxtest-" name and are removed.
''' </summary>
Public Class DevExpressTests

    ''' <summary>
    ''' Connection string for every query Scalar runs. The latin5 character set carries the Turkish
    ''' text in the rows and log details these tests write and match.
    ''' </summary>
    Private Const Db As String = "server=127.0.0.1;user=asistan;database=phonebook;port=3306;password=YOUR_DB_PASSWORD;Character Set=latin5"

    ''' <summary>
    ''' Opens a new connection per call and returns the first column of the first row. A batch such
    ''' as "Insert ...; Select Last_Insert_Id();" therefore yields the new key, because both
    ''' statements run on that one connection.
    ''' </summary>
    Private Shared Function Scalar(sql As String, ParamArray values() As Object) As Object
        Using conn As New MySqlConnection(Db)
            Dim cmd As New MySqlCommand(sql, conn)
            ' Values bind in order as @p0, @p1, and so on, so the SQL text must use exactly those
            ' names. A value with no matching placeholder is simply unused.
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            conn.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>Handles the next modal form (a dialog or a message box) once it is shown.</summary>
    Private Shared Sub OnNextDialog(handle As Action(Of Form))
        ' A WinForms Timer ticks on the UI thread's message loop, which keeps pumping while a
        ' modal form runs its own loop. That is why callers register the handler before the call
        ' that opens the dialog: that call does not return until the dialog closes.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               ' Takes the last open form that is both modal and visible. If no
                               ' such form ever appears, the timer keeps polling every 100 ms.
                               Dim modal = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
                               If modal IsNot Nothing Then
                                   ' The timer is stopped and disposed before the handler runs, so
                                   ' the handler fires at most once per registration.
                                   t.Stop()
                                   t.Dispose()
                                   handle(modal)
                               End If
                           End Sub
        t.Start()
    End Sub

    ''' <summary>A control or component of a form, by its field name.</summary>
    Private Shared Function M(Of T)(owner As Object, name As String) As T
        ' Designer controls declared WithEvents are exposed in VB through properties, so the
        ' lookup uses GetProperty with public and non-public flags. An unknown name makes
        ' GetProperty return Nothing and the GetValue call throw. A control of another type fails
        ' the CType cast.
        Return CType(owner.GetType().GetProperty(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).GetValue(owner), T)
    End Function

    ''' <summary>The DataGridView a grid shows its rows in.</summary>
    Private Shared Function Shown(form As Form, name As String) As DataGridView
        ' The tests expect exactly one DataGridView child inside the GridControl. Single throws
        ' when there are none or more than one.
        Return M(Of DevExpress.XtraGrid.GridControl)(form, name).Controls.OfType(Of DataGridView)().Single()
    End Function

    Private Shared Sub SetAgent(agent As String, tabs As String)
        ' The publicitems type is reached by reflection, through the assembly that holds
        ' EditStatuss. Each test calls this before it creates the form under test.
        Dim items = GetType(EditStatuss).Assembly.GetType("Selviren.publicitems")
        items.GetField("AgentNumber").SetValue(Nothing, agent)
        items.GetField("AdminTabs").SetValue(Nothing, tabs)
    End Sub

    <Fact>
    Public Sub EditStatuss_ShowsTheStatusesAndDeletesTheRowWhoseButtonIsClicked()
        ' Two rows are inserted so the test can show that only the clicked row goes and the other
        ' stays.
        Dim keep As Integer = CInt(Scalar("Insert Into StatusMessages(StatusName) Values('dxtest-kalan'); Select Last_Insert_Id();"))
        Dim gone As Integer = CInt(Scalar("Insert Into StatusMessages(StatusName) Values('dxtest-silinen'); Select Last_Insert_Id();"))
        Dim frm As New EditStatuss
        Try
            frm.Show()
            Dim view = M(Of GridView)(frm, "dgvMessages")
            Dim grid = Shown(frm, "dgMessages")
            ' The view must list every row of the table, not just the test's rows, so its count is
            ' compared with a plain Count(*).
            Assert.Equal(CLng(Scalar("Select Count(*) From StatusMessages")), CLng(view.RowCount))
            Assert.Equal(view.RowCount, grid.RowCount)
            ' Finds the row handle of the row to delete. Single fails the test if that name is
            ' missing or appears twice, for example when an earlier run's rows were never removed.
            Dim row = Enumerable.Range(0, view.RowCount).Single(Function(h) CStr(view.GetRowCellValue(h, "StatusName")) = "dxtest-silinen")
            ' The column is located by its header text rather than by position.
            Dim nameColumn = grid.Columns.Cast(Of DataGridViewColumn).Single(Function(c) c.HeaderText = "Gelişme Sonucu")
            Assert.Equal("dxtest-silinen", grid.Rows(row).Cells(nameColumn.Index).FormattedValue)

            ' A click on that row's "Sil" cell button, answered Yes.
            Dim deleteColumn = grid.Columns.OfType(Of DataGridViewButtonColumn).Single(Function(c) c.HeaderText = "Sil")
            ' Registered before the click, because the confirmation box is modal and the Invoke
            ' below does not return until it is answered.
            OnNextDialog(Sub(box) box.DialogResult = DialogResult.Yes)
            ' OnCellContentClick is protected, so it is invoked by reflection with the button
            ' column's index and the row. This raises CellContentClick as a real click would. The
            ' row handle serves as the DataGridView row index, which the FormattedValue check
            ' above confirms for this row.
            GetType(DataGridView).GetMethod("OnCellContentClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, New Object() {New DataGridViewCellEventArgs(deleteColumn.Index, row)})

            Assert.Equal(0L, CLng(Scalar("Select Count(*) From StatusMessages Where RecId=@p0", gone)))
            Assert.Equal(1L, CLng(Scalar("Select Count(*) From StatusMessages Where RecId=@p0", keep)))
            ' The log names the focused row, which the click moved to the clicked row.
            Assert.Equal(1L, CLng(Scalar("Select Count(*) From Log Where LogDetails='Gelişme Sonucu Silindi : dxtest-silinen'")))
            Assert.DoesNotContain("dxtest-silinen", Enumerable.Range(0, view.RowCount).Select(Function(h) CStr(view.GetRowCellValue(h, "StatusName"))))
        Finally
            ' Cleanup by the "dxtest-" prefix runs even when an assertion failed. It removes both
            ' inserted rows and any log line that names them.
            Scalar("Delete From StatusMessages Where StatusName Like 'dxtest-%'")
            Scalar("Delete From Log Where LogDetails Like '%dxtest-%'")
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub TransferCustomers_MovesOnlyTheRowsTheActiveFilterLeaves()
        Dim source As Integer = CInt(Scalar("Insert Into Groups(GroupName) Values('dxtest-eski'); Select Last_Insert_Id();"))
        Dim target As Integer = CInt(Scalar("Insert Into Groups(GroupName) Values('dxtest-yeni'); Select Last_Insert_Id();"))
        For Each fileNo In {"dxtest-1", "dxtest-2", "dxtest-3"}
            ' Totals are 500, 500 and 10. The filter "Total > 100" below therefore keeps dxtest-1
            ' and dxtest-2 and drops dxtest-3.
            Scalar("Insert Into Customers(GroupId,FileNo,Name0,Total) Values(@p0,@p1,'dxtest kişi',@p2)", source, fileNo, If(fileNo = "dxtest-3", 10, 500))
        Next
        ' Agent "100" with an empty tab list, set before TransferCustomers is created.
        SetAgent("100", "")
        Dim frm As New TransferCustomers
        Try
            frm.Show()
            Dim view = M(Of GridView)(frm, "dgvCustomers")
            ' The filter narrows the view to the test's source group and excludes dxtest-3. The
            ' view and the drawn grid should then both hold 2 rows.
            view.ActiveFilterString = "[GroupName] = 'dxtest-eski' And [Total] > 100"
            Assert.Equal(2, view.RowCount)
            Assert.Equal(2, Shown(frm, "dgCustomers").RowCount)
            Dim groups = M(Of ComboBoxEdit)(frm, "ddlGroup")
            ' The target group is picked by matching the text of the combo's items.
            groups.SelectedItem = groups.Properties.Items.Cast(Of Object).Single(Function(i) i.ToString = "dxtest-yeni")
            OnNextDialog(Sub(box) box.DialogResult = DialogResult.Yes)
            ' The confirmation is answered Yes before the click. The checks below show that
            ' dxtest-3, hidden by the filter, keeps its source group while the two visible rows
            ' move.
            M(Of SimpleButton)(frm, "btnOk").PerformClick()

            Assert.Equal(target, CInt(Scalar("Select GroupId From Customers Where FileNo='dxtest-1'")))
            Assert.Equal(target, CInt(Scalar("Select GroupId From Customers Where FileNo='dxtest-2'")))
            Assert.Equal(source, CInt(Scalar("Select GroupId From Customers Where FileNo='dxtest-3'")))
            ' Inside the SQL literal the filter's quotes are doubled. The LIKE requires the log
            ' line to hold the filter text, then the target group name, then "Toplam Kayıt :2" at
            ' the very end.
            Assert.Equal(1L, CLng(Scalar("Select Count(*) From Log Where LogTitle='Toplu Föy Transferi' And LogDetails Like '%[GroupName] = ''dxtest-eski'' And [Total] > 100%dxtest-yeni%Toplam Kayıt :2'")))
        Finally
            Scalar("Delete From Customers Where FileNo Like 'dxtest-%'")
            Scalar("Delete From Groups Where GroupName Like 'dxtest-%'")
            Scalar("Delete From Log Where LogDetails Like '%dxtest-%'")
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ImportCustomer_FileButtonOpensThePickerAndErrorLinkOpensTheFailedRowsWorkbook()
        ' The link hands its file to the desktop's opener; a stand-in opener on PATH records it.
        Dim bin = IO.Path.Combine(IO.Path.GetTempPath(), "dxtest-open")
        ' The folder under the temp path holds the opener script, its record file and the
        ' workbook.
        IO.Directory.CreateDirectory(bin)
        Dim opened = IO.Path.Combine(bin, "opened.txt")
        ' Removing an earlier record means the wait below sees only this run's call. File.Delete
        ' does nothing when the file is absent.
        IO.File.Delete(opened)
        ' A shell script named xdg-open that appends its first argument as one line to opened.txt.
        IO.File.WriteAllText(IO.Path.Combine(bin, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" >> '" & opened & "'" & vbLf)
        ' chmod makes the script executable. UseShellExecute False starts chmod directly, without
        ' a shell.
        Process.Start(New ProcessStartInfo("chmod", "+x " & IO.Path.Combine(bin, "xdg-open")) With {.UseShellExecute = False}).WaitForExit()
        ' Prepending the folder to this process's PATH makes a lookup of xdg-open find the script
        ' first. The ":" separator and /bin/sh tie this to Unix.
        Environment.SetEnvironmentVariable("PATH", bin & ":" & Environment.GetEnvironmentVariable("PATH"))
        Dim failedRows = IO.Path.Combine(bin, "dxtest hatalı kayıtlar.xlsx")
        ' An empty file is written. The test checks only that this path reaches the opener, not
        ' what the workbook holds.
        IO.File.WriteAllText(failedRows, "")

        Dim frm As New ImportCustomer
        Try
            frm.Show()
            Dim picker As Form = Nothing
            ' The handler records whichever modal form appears and cancels it. The empty text
            ' afterwards shows that cancelling leaves the path field unchanged.
            OnNextDialog(Sub(f)
                             picker = f
                             f.DialogResult = DialogResult.Cancel
                         End Sub)
            Dim file = M(Of ButtonEdit)(frm, "txtFilePath")
            file.PerformClick(file.Properties.Buttons(0))
            Assert.NotNull(picker)
            Assert.Equal("", file.Text)

            ' The DalnoLor import reports its failed rows; the link then opens that workbook.
            frm.GetType().GetMethod("ExcelAktar_DosyaGuncellemeDurumuEventHandler", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, New Object() {Nothing, New Servis.ExcelAktarEventArgs With {.HataliMesaj = "Hatalı Kayıtlar : 2", .HataliExcelDosyaYolu = failedRows}})
            Dim link = M(Of HyperLinkEdit)(frm, "lnkErrorsDalnoLor")
            Assert.Equal("Hatalı Kayıtlar : 2", link.Properties.Caption)
            ' The opener runs as a separate process, so the record file appears some time after
            ' this call returns.
            link.ShowBrowser()
            Dim waited = 0
            ' Waits at most 50 × 100 ms, that is 5 seconds, and stops as soon as the record
            ' exists.
            While Not IO.File.Exists(opened) AndAlso waited < 50
                Threading.Thread.Sleep(100)
                waited += 1
            End While
            ' Trim drops the newline that echo appends.
            Assert.Equal(failedRows, IO.File.ReadAllText(opened).Trim())
        Finally
            IO.File.Delete(failedRows)
            frm.Close()
        End Try
    End Sub

    <Fact>
    Public Sub FrmMain_ShowsTheLogTabOnlyToAgent999()
        ' Agent "999" with tab list "1", set before frmMain is created.
        SetAgent("999", "1")
        Dim frm As New frmMain
        frm.Show()
        Try
            Dim tabs = M(Of XtraTabControl)(frm, "tabMenu")
            Dim logTab = M(Of XtraTabPage)(frm, "Tab999"), customerTab = M(Of XtraTabPage)(frm, "Tab1")
            Assert.True(logTab.PageVisible)
            ' The log tab's start date is expected to be today once the form is shown.
            Assert.Equal(Date.Today, M(Of DateEdit)(frm, "txtStartDateLog").DateTime.Date)
            ' Selecting the log page makes it the shown page, so the customer page must be hidden.
            tabs.SelectedTabPage = logTab
            Assert.True(logTab.Visible)
            Assert.False(customerTab.Visible)
            ' Hiding the shown page goes back to the other visible one.
            logTab.PageVisible = False
            Assert.Same(customerTab, tabs.SelectedTabPage)
            Assert.True(customerTab.Visible)
        Finally
            ' Closing frmMain ends the process, so it is only hidden.
            frm.Hide()
        End Try
    End Sub

    <Fact>
    Public Sub FrmMain_BackupWritesTheFilteredCustomersInTheExportLayoutAndKeepsTheView()
        Dim grp As Integer = CInt(Scalar("Insert Into Groups(GroupName) Values('dxtest-grup'); Select Last_Insert_Id();"))
        ' Totals are 500, 250 and 10. The filter "Total > 100" below leaves dxtest-1 and dxtest-2,
        ' the two rows the backup must contain.
        For Each row In {({"dxtest-1", "Ali Veli", "500"}), ({"dxtest-2", "Ayşe Kaya", "250"}), ({"dxtest-3", "Can Er", "10"})}
            Scalar("Insert Into Customers(GroupId,FileNo,Name0,Total) Values(@p0,@p1,@p2,@p3)", grp, row(0), row(1), CInt(row(2)))
        Next
        ' Agent "99931" with tab list "1", set before frmMain is created.
        SetAgent("99931", "1")
        Dim frm As New frmMain
        frm.Show()
        ' The program writes to "\log\"; on Mono that is whichever folder matches the name in any case.
        Dim backups = Function() IO.Directory.GetDirectories(Application.StartupPath).Where(Function(d) IO.Path.GetFileName(d).ToLower() = "log").SelectMany(Function(d) IO.Directory.GetFiles(d, "dxtest*-Backup.xlsx")).ToArray()
        Try
            Dim view = M(Of GridView)(frm, "dgvCustomers")
            Dim layouts = M(Of ComboBoxEdit)(frm, "cmbCustomerLayout")
            ' The user's own view hides the name column and is kept as "Son Görünüm".
            view.Columns("Name0").Visible = False
            ' With the first layout entry selected, the update button saves the current columns,
            ' with Name0 hidden, into it.
            layouts.SelectedIndex = 0
            M(Of SimpleButton)(frm, "btnUpdateCustomerLayout").PerformClick()
            ' The export view shows the name column again.
            view.Columns("Name0").Visible = True
            ' "SaveExport" is the hidden admin button that keeps the export view.
            frm.GetType().GetMethod("btnSaveExport_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, New Object() {Nothing, EventArgs.Empty})
            ' Going to -1 and back to 0 forces a selection change, so the saved layout is
            ' reloaded. Selecting 0 while already on 0 would change nothing. The hidden Name0
            ' afterwards shows that the user's layout, not the export one, is active.
            layouts.SelectedIndex = -1
            layouts.SelectedIndex = 0
            Assert.False(view.Columns("Name0").Visible)

            view.ActiveFilterString = "[GroupName] = 'dxtest-grup' And [Total] > 100"
            Assert.Equal(2, view.RowCount)
            ' Old backups are deleted so that Single below finds only this run's file.
            For Each old In backups()
                IO.File.Delete(old)
            Next
            ' The "dxtest" argument appears at the start of the file name, which is what backups()
            ' matches on.
            frm.BackupToExcel("dxtest")

            Dim file = backups().Single()
            Using stream = IO.File.OpenRead(file)
                ' NPOI reads the first sheet of the written .xlsx.
                Dim sheet = New NPOI.XSSF.UserModel.XSSFWorkbook(stream).GetSheetAt(0)
                Dim header = sheet.GetRow(0).Cells.Select(Function(c) c.StringCellValue).ToList()
                Assert.Contains("Adı Soyadı", header)
                ' The header follows the export layout. It shows the name column although the
                ' user's view hides it, and it leaves out the "Düzenle" column.
                Assert.DoesNotContain("Düzenle", header)
                ' LastRowNum is zero-based, so 2 means a header plus two data rows, the two
                ' filtered customers.
                Assert.Equal(2, sheet.LastRowNum)
                Dim fileNo = header.IndexOf("Föy No"), name = header.IndexOf("Adı Soyadı")
                ' The two file numbers are sorted before comparing, so the order in which the rows
                ' were written does not matter.
                Assert.Equal({"dxtest-1", "dxtest-2"}, {sheet.GetRow(1).GetCell(fileNo).StringCellValue, sheet.GetRow(2).GetCell(fileNo).StringCellValue}.OrderBy(Function(s) s).ToArray())
                Assert.Contains(sheet.GetRow(1).GetCell(name).StringCellValue, {"Ali Veli", "Ayşe Kaya"})
            End Using
            ' The user's view and filter are back after the backup.
            Assert.False(view.Columns("Name0").Visible)
            Assert.Equal("[GroupName] = 'dxtest-grup' And [Total] > 100", view.ActiveFilterString)
            Assert.Equal(2, view.RowCount)
        Finally
            Scalar("Delete From Customers Where FileNo Like 'dxtest-%'")
            Scalar("Delete From Groups Where GroupName Like 'dxtest-%'")
            ' Hidden rather than closed, for the same reason given in the log-tab test.
            frm.Hide()
        End Try
    End Sub
End Class
