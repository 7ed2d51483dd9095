' Runs the main form's extension, group and customer tabs and the automatic-dialing campaign
' poller. Each step opens its own MySQL connection from the settings returned by
' Model.Servis.AyarServis.SelvirenAyarlarınıOku. CheckOtoCampain reads the campaigns active at
' this minute and starts one oDialer thread per campaign id not yet in the shared oDialers list;
' tmrOtoStatus_Tick copies each dialer's status into the matching dgvOto row. The extension and
' group handlers open edit dialogs and then reload their grids. Option Compare Text makes every
' string comparison here case-insensitive, including the checks against "Bitti" and "2323".
Option Compare Text

Imports Selviren.OtoAramalar
Imports Asterisk.NET.Manager
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo

Partial Public Class frmMain
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Declared WithEvents so that the form can hit-test double-clicks against this grid's client
    ''' area in dgvGroupss_DoubleClick.
    ''' </summary>
    Private WithEvents dgGroups As DevExpress.XtraGrid.GridControl

    ''' <summary>
    ''' Polls for automatic-dialing campaigns and starts any that are due and not already running;
    ''' oDialers is the shared registry of started campaigns that tmrOtoStatus_Tick also reads.
    ''' </summary>
    Private Sub CheckOtoCampain()
        ' At the minute the clock formats as 2323, every registered dialer is marked "Bitti" and
        ' the registry is emptied, so campaigns still inside their window can be started again by
        ' later polls.
        If Date.Now.ToString("HHmm") = "2323" Then
            FillOtoCalls()
            For i As Integer = 0 To oDialers.Count - 1
                oDialers(i).DialerStatus = "Bitti"
            Next
            oDialers.Clear()
        End If

        Dim c_ = Model.Servis.AyarServis.SelvirenAyarlarınıOku()

        Dim sorgu_ As String = ""

        Dim conn_ As MySql.Data.MySqlClient.MySqlConnection = New MySql.Data.MySqlClient.MySqlConnection("server=" & c_.ServerIp & ";user=asistan;database=phonebook;port=" & c_.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
        conn_.Open()
        ' A campaign qualifies only if it belongs to this agent, has Status 1, and today's date
        ' and current HHmm fall inside its ranges. For example, at 14:30 the hour parameters are
        ' "1430", so a row with StartHour 0900 and EndHour 1800 matches as the query compares
        ' them.
        sorgu_ = "Select OCampainId,CampainName,StartDate,StartHour,EndDate,EndHour,Trunk,Queue,QueueType,MaxChannel,MaxRetry,RecordCount,DialedCount,CallParents,CallOwnList,CallAgentsFirst,TransferToAgent from OCampains Where UserId=@UserId and Status=1 and StartDate <= @StartDate and EndDate >= @EndDate and StartHour <= @StartHour and EndHour >= @EndHour"
        Dim comm_ As MySql.Data.MySqlClient.MySqlCommand = New MySql.Data.MySqlClient.MySqlCommand(sorgu_, conn_)
        comm_.Parameters.AddWithValue("@StartDate", Date.Now.ToString("yyyy-MM-dd"))
        comm_.Parameters.AddWithValue("@EndDate", Date.Now.ToString("yyyy-MM-dd"))
        comm_.Parameters.AddWithValue("@StartHour", Date.Now.ToString("HHmm"))
        comm_.Parameters.AddWithValue("@EndHour", Date.Now.ToString("HHmm"))
        comm_.Parameters.AddWithValue("@UserId", AgentNumber)
        Dim reader As MySql.Data.MySqlClient.MySqlDataReader = comm_.ExecuteReader()

        Do While reader.Read
            Dim oto_ As oDialer = New oDialer

            Dim campaignName As String = reader("CampainName")
            oto_.CampainName = reader("CampainName")
            oto_.CampainId = reader("OCampainId")

            oto_.StartDate = reader("StartDate")
            oto_.EndDate = reader("EndDate")
            oto_.StartTime = reader("StartHour")
            oto_.EndTime = reader("EndHour")
            oto_.Trunk = reader("Trunk")
            oto_.Queue = reader("Queue")
            ' The optional columns go through the ChkNull helpers with defaults, while the columns
            ' read directly above are assigned without a null check.
            oto_.QueueType = ChkNullString(reader("QueueType"), "")
            oto_.MaxChannel = reader("MaxChannel")
            oto_.MaxRetry = reader("MaxRetry")
            ' The three flag columns become True only when they hold exactly 1; null falls back to
            ' 0 and therefore to False.
            oto_.CallParentList = IIf(ChkNullToDecimal(reader("CallParents"), 0) = 1, True, False)
            oto_.CallAgentsFirst = IIf(ChkNullToDecimal(reader("CallAgentsFirst"), 0) = 1, True, False)
            oto_.TransferToAgent = IIf(ChkNullToDecimal(reader("TransferToAgent"), 0) = 1, True, False)
            oto_.CallOwnList = ChkNullToNumber(reader("CallOwnList"), -1)
            Dim i As Integer = 0
            ' If a dialer with this campaign id is already registered, the jump to devam_ skips
            ' creating a second thread, so each campaign id runs at most once until the nightly
            ' clear.
            For i = 0 To oDialers.Count - 1
                If oDialers(i).CampainId = reader("OCampainId") Then GoTo devam_
            Next
            ' The manager is handed over before the thread starts because the dialer's Start
            ' routine runs on its own thread from this point on.
            oto_.manager = manager
            oDialers.Add(oto_)
            Dim oTh As Threading.Thread = New Threading.Thread(AddressOf oto_.Start)
            oTh.Start()
            LogDb("Otomatik Arama Kampanyası Başlatıldı", "Otomatik Arama Kampanyası :" & campaignName)
devam_:
        Loop
        reader.Close()
        conn_.Close()
    End Sub

    ''' <summary>
    ''' Copies each registered dialer's status onto the dgvOto row whose OCampainId matches. Any
    ''' exception is written to the log instead of being shown, so the timer keeps firing.
    ''' </summary>
    Private Sub tmrOtoStatus_Tick(sender As Object, e As EventArgs) Handles tmrOtoStatus.Tick
        Try
            For i As Integer = 0 To oDialers.Count - 1
                ' This is a linear search over the grid's data rows; Exit For stops it at the
                ' first matching row.
                For k As Integer = 0 To dgvOto.DataRowCount - 1

                    Dim dr As DataRowView = dgvOto.GetRow(k)
                    If oDialers(i).CampainId = dr("OCampainId") Then
                        ' WorkingNow shows DialerStatus and CoutStatus joined by a space; a dialer
                        ' that reports "Bitti" also sets the row's Status column to "Tamamlandı".
                        dr("WorkingNow") = oDialers(i).DialerStatus & " " & oDialers(i).CoutStatus
                        If oDialers(i).DialerStatus = "Bitti" Then
                            dr("Status") = "Tamamlandı"
                        End If
                        Exit For
                    End If
                Next
            Next
        Catch ex As Exception
            log.WriteLog("tmrOtoStatus_Tick", "", ex.ToString())
        End Try
    End Sub




    Private Sub btnRefreshExtensions_Click(sender As Object, e As EventArgs) Handles btnRefreshExtensions.Click
        FillExtensions()
    End Sub

    ''' <summary>
    ''' Loads every entry from asterisk.users with an extension longer than one character into
    ''' dgExtensions, sorted by extension. Any error is shown in a message box and leaves the
    ''' previous data in place.
    ''' </summary>
    Private Sub FillExtensions()
        Try
            Dim c_ = Model.Servis.AyarServis.SelvirenAyarlarınıOku()

            Dim conn_ As MySql.Data.MySqlClient.MySqlConnection = New MySql.Data.MySqlClient.MySqlConnection("server=" & c_.ServerIp & ";user=asistan;database=asterisk;port=" & c_.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")

            ' The two correlated subqueries pull the IsEditor and IsAdmin flags from
            ' phonebook.CrmUsers. An extension with no CrmUsers row gets nulls in both columns
            ' rather than being dropped.
            Dim sorgu_ As String = "Select extension,name,(Select IsEditor From phonebook.CrmUsers Where CrmUsers.UserId=users.extension) as IsEditor,(Select IsAdmin From phonebook.CrmUsers Where CrmUsers.UserId=users.extension) as IsAdmin " &
                    " FROM users Where length(extension)>1 order by extension "

            Dim adapter As MySql.Data.MySqlClient.MySqlDataAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter(sorgu_, conn_)
            ' The string is converted implicitly to the integer 6000, which is the command timeout
            ' in seconds.
            adapter.SelectCommand.CommandTimeout = "6000"

            Dim data As DataSet = New DataSet()
            ' The data adapter opens the closed connection for the fill and closes it again, so no
            ' explicit Open is needed here.
            adapter.Fill(data)
            dgExtensions.DataSource = data.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Mesaj")
        End Try
    End Sub

    ''' <summary>
    ''' Opens an empty EditExtension dialog for a new extension and reloads the grid behind a
    ''' WaitForm only when the dialog returns OK.
    ''' </summary>
    Private Sub btnAddnewExtension_Click(sender As Object, e As EventArgs) Handles btnAddnewExtension.Click
        Dim FrmEditExtension As EditExtension = New EditExtension
        Dim result As DialogResult = FrmEditExtension.ShowDialog()
        If result = DialogResult.OK Then
            Dim wt As WaitForm = New WaitForm()
            wt.Show()
            wt.lblmsg.Text = "Dahililer Yükleniyor."
            FillExtensions()
            wt.Close()
        End If
    End Sub

    Private Sub btnEditExtension_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles btnEditExtension.ButtonClick
        Dim FrmEditExtension As EditExtension = New EditExtension
        ' The sender is the grid's button editor, and EditValue is read late-bound to get the
        ' extension of the row whose button was pressed.
        FrmEditExtension.extension = sender.EditValue
        Dim result As DialogResult = FrmEditExtension.ShowDialog()
        If result = DialogResult.OK Then
            Dim wt As WaitForm = New WaitForm()
            wt.Show()
            wt.lblmsg.Text = "Dahililer Yükleniyor."
            FillExtensions()
            wt.Close()
        End If
    End Sub

    ''' <summary>
    ''' The extension is read from the focused row before the hit test. The edit dialog opens only
    ''' if the double-click landed on a row or a row cell, so clicks on headers or empty space do
    ''' nothing. An empty cell converts to 0.
    ''' </summary>
    Private Sub dgvExtensions_DoubleClick(sender As Object, e As EventArgs) Handles dgvExtensions.DoubleClick
        Dim view As GridView = DirectCast(sender, GridView)
        Dim rowHandle As Integer = view.FocusedRowHandle
        Dim extension As Integer = view.GetRowCellValue(rowHandle, "extension")

        Dim info As GridHitInfo = view.CalcHitInfo(view.GridControl.PointToClient(Control.MousePosition))
        If info.InRow OrElse info.InRowCell Then
            Dim FrmEditExtension As EditExtension = New EditExtension
            FrmEditExtension.extension = extension
            Dim result As DialogResult = FrmEditExtension.ShowDialog()
            If result = DialogResult.OK Then
                Dim wt As WaitForm = New WaitForm()
                wt.Show()
                wt.lblmsg.Text = "Dahililer Yükleniyor."
                FillExtensions()
                wt.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes an extension only after two checks pass: it must not be a queue member and no
    ''' customer files may be assigned to it. The user then confirms, the rows are removed from both
    ''' databases, the server is called over HTTPS, and dynamic-route destinations pointing at the
    ''' extension are cleared.
    ''' </summary>
    Private Sub btnDeleteExtension_Click(sender As Object, e As EventArgs) Handles btnDeleteExtension.Click
        Dim extension As String = sender.EditValue
        Dim queueNumber As String = CheckQueues(extension)
        If queueNumber = "" Then
            Dim fileNumber As String = CheckFiles(extension)
            If fileNumber = "" Then
                Dim deleted As Boolean = False
                Try
                    If (MessageBox.Show("Bu kaydı silmek istediğinizden eminmisiniz.?", "Silme Onayı", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes) Then
                        Dim c_ = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                        Dim conn_ As MySql.Data.MySqlClient.MySqlConnection = New MySql.Data.MySqlClient.MySqlConnection("server=" & c_.ServerIp & ";user=asistan;database=asterisk;port=" & c_.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                        ' A single command carries both statements, removing the asterisk.users
                        ' row and the matching phonebook.CrmUsers row through the same @extension
                        ' parameter.
                        Dim sorgu_ As String = "Delete from asterisk.users Where extension=@extension; Delete from phonebook.CrmUsers Where UserId=@extension;"
                        Dim comm_ As MySql.Data.MySqlClient.MySqlCommand = New MySql.Data.MySqlClient.MySqlCommand(sorgu_, conn_)
                        comm_.Parameters.AddWithValue("@extension", extension)
                        conn_.Open()
                        comm_.ExecuteNonQuery()
                        conn_.Close()
                        ' The flag is set right after the database delete, so the dynroute cleanup
                        ' below still runs even if the web calls, logging or refresh that follow
                        ' throw.
                        deleted = True

                        'Freepbx Api fonksiyonları

                        Dim deleteext_ = "https://" & c_.ServerIp & "/deleteextention.php?extension=" & extension
                        Dim applyconfig_ = "https://" & c_.ServerIp & "/admin/config.php?handler=reload"

                        ' Two HTTPS requests with admin credentials go to the server through
                        ' ReadWebPage: the first asks the server page to delete the extension, the
                        ' second asks for a configuration reload.
                        ReadWebPage(deleteext_, "admin", "YOUR_ADMIN_PASSWORD")
                        ReadWebPage(applyconfig_, "admin", "YOUR_ADMIN_PASSWORD")
                        LogDb("Kayıt Silme", "Dahili Silindi : " & extension)
                        FillExtensions()
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.ToString)
                End Try

                ' Only reached after a confirmed, successful database delete. Any failure in this
                ' cleanup is discarded without a message, so it does not change what the user
                ' sees.
                If deleted Then
                    Try
                        Dim c_ = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                        Dim conn_ As MySql.Data.MySqlClient.MySqlConnection = New MySql.Data.MySqlClient.MySqlConnection("server=" & c_.ServerIp & ";user=asistan;database=asterisk;port=" & c_.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                        Dim sorgu_ As String

                        conn_.Open()

                        Try
                            sorgu_ = "Select * From dynroute Where dynroute_id > 1;"
                            Dim comm_ As MySql.Data.MySqlClient.MySqlCommand = New MySql.Data.MySqlClient.MySqlCommand(sorgu_, conn_)
                            Dim reader As MySql.Data.MySqlClient.MySqlDataReader = comm_.ExecuteReader()
                            Do While reader.Read
                                ' A second connection is opened for each delete because the first
                                ' connection is still busy with the open reader from the dynroute
                                ' query.
                                Dim conn1_ As MySql.Data.MySqlClient.MySqlConnection = New MySql.Data.MySqlClient.MySqlConnection("server=" & c_.ServerIp & ";user=asistan;database=asterisk;port=" & c_.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                                ' For every dynamic route with dynroute_id above 1, the
                                ' destination whose selection equals this extension is removed.
                                Dim comm1_ As MySql.Data.MySqlClient.MySqlCommand = New MySql.Data.MySqlClient.MySqlCommand("Delete From dynroute_dests Where dynroute_id=@dynroute_id and selection=@selection;", conn1_)
                                comm1_.Parameters.AddWithValue("@dynroute_id", reader("dynroute_id"))
                                comm1_.Parameters.AddWithValue("@selection", extension)
                                conn1_.Open()
                                comm1_.ExecuteNonQuery()
                                conn1_.Close()
                            Loop

                        Catch ex As Exception

                        End Try

                        conn_.Close()



                    Catch ex As Exception

                    End Try
                End If


            Else
                ' Return leaves before the queue-failure branch; the message names the extension
                ' that still owns customer files.
                MessageBox.Show(extension & " Numaralı dahiliye atanmış föyler var.", "Silme İşlemi Başarısız")
                Return
            End If

        Else
            MessageBox.Show(extension & " Numaralı dahili bir kuyruğa kayıtlı.(Kuyruk " & queueNumber & ")", "Silme İşlemi Başarısız")
        End If
    End Sub

    ''' <summary>
    ''' Returns the id of the first queue whose member data contains the extension, or "" when none
    ''' does. The match is by substring: for extension 10, any member line containing the characters
    ''' 10 counts. On an error the message is shown and "" is returned, which the caller treats as
    ''' no queue.
    ''' </summary>
    Private Function CheckQueues(extension As String) As String
        Dim queueId As String = ""
        Try
            Dim c_ = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
            Dim conn_ As MySql.Data.MySqlClient.MySqlConnection = New MySql.Data.MySqlClient.MySqlConnection("server=" & c_.ServerIp & ";user=asistan;database=asterisk;port=" & c_.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
            Dim sorgu_ As String = "Select id from asterisk.queues_details Where keyword='member' and data like CONCAT('%' , @extension , '%')  Limit 1;"
            Dim comm_ As MySql.Data.MySqlClient.MySqlCommand = New MySql.Data.MySqlClient.MySqlCommand(sorgu_, conn_)
            comm_.Parameters.AddWithValue("@extension", extension)
            conn_.Open()
            ' ChkNullString turns a missing row, which ExecuteScalar returns as Nothing, into "".
            queueId = ChkNullString(comm_.ExecuteScalar(), "")
            conn_.Close()

        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
        Return queueId
    End Function

    ''' <summary>
    ''' Returns the RecId of the first customer whose Agent equals the extension, or "" if there is
    ''' none. As with CheckQueues, an error shows a message and returns "".
    ''' </summary>
    Private Function CheckFiles(extension As String) As String
        Dim fileNumber As String = ""
        Try
            Dim c_ = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
            Dim conn_ As MySql.Data.MySqlClient.MySqlConnection = New MySql.Data.MySqlClient.MySqlConnection("server=" & c_.ServerIp & ";user=asistan;database=asterisk;port=" & c_.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
            Dim sorgu_ As String = "Select RecId from phonebook.Customers Where Agent=@extension Limit 1;"
            Dim comm_ As MySql.Data.MySqlClient.MySqlCommand = New MySql.Data.MySqlClient.MySqlCommand(sorgu_, conn_)
            comm_.Parameters.AddWithValue("@extension", extension)
            conn_.Open()
            fileNumber = ChkNullString(comm_.ExecuteScalar(), "")
            conn_.Close()
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
        Return fileNumber
    End Function

#Region "Kurumlar"

    Private Sub btnRefreshGroups_Click(sender As Object, e As EventArgs) Handles btnRefreshGroups.Click
        FillGroups()
    End Sub

    ''' <summary>
    ''' Fills dgGroups with every group and its customer count. The left join keeps groups that have
    ''' no customers, and Count(RecId) skips the null RecIds, so those groups show a GroupCount of
    ''' 0.
    ''' </summary>
    Private Sub FillGroups()
        Try
            Dim c_ = Model.Servis.AyarServis.SelvirenAyarlarınıOku()

            Dim conn_ As MySql.Data.MySqlClient.MySqlConnection = New MySql.Data.MySqlClient.MySqlConnection("server=" & c_.ServerIp & ";user=asistan;database=phonebook;port=" & c_.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")

            Dim sorgu_ As String = "Select Groups.GroupId, GroupName,Count(RecId) GroupCount FROM Groups Left Join Customers on Groups.GroupId=Customers.GroupId GROUP BY Groups.GroupId;"

            Dim adapter As MySql.Data.MySqlClient.MySqlDataAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter(sorgu_, conn_)
            ' The string "6000" is converted to a command timeout of 6000 seconds.
            adapter.SelectCommand.CommandTimeout = "6000"

            Dim data As DataSet = New DataSet()
            adapter.Fill(data)
            dgGroups.DataSource = data.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Mesaj")
        End Try
    End Sub

    Private Sub btnAddNewGroup_Click(sender As Object, e As EventArgs) Handles btnAddNewGroup.Click
        Dim frmEditGroup As EditGroup = New EditGroup()
        Dim result As DialogResult = frmEditGroup.ShowDialog()
        If result = DialogResult.OK Then
            Dim wt As WaitForm = New WaitForm()
            wt.Show()
            wt.lblmsg.Text = "Kurumlar Yükleniyor."
            FillGroups()
            wt.Close()
        End If
    End Sub

    ''' <summary>
    ''' The groups grid is reloaded whatever the transfer dialog returns, because customers may have
    ''' moved between groups.
    ''' </summary>
    Private Sub btnTransferGroup_Click(sender As Object, e As EventArgs) Handles btnTransferGroup.Click
        Dim frmTransferGroup As New TransferCustomers()
        frmTransferGroup.ShowDialog()
        FillGroups()
    End Sub

    Private Sub btnEditGroup_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles btnEditGroup.ButtonClick
        Dim frmEditGroup As EditGroup = New EditGroup()
        ' The group id comes late-bound from the grid button editor's EditValue for the clicked
        ' row.
        frmEditGroup.Id = sender.EditValue
        Dim result As DialogResult = frmEditGroup.ShowDialog()
        If result = DialogResult.OK Then
            Dim wt As WaitForm = New WaitForm()
            wt.Show()
            wt.lblmsg.Text = "Kurumlar Yükleniyor."
            FillGroups()
            wt.Close()
        End If
    End Sub

    Private Sub dgvGroupss_DoubleClick(sender As Object, e As EventArgs) Handles dgvGroups.DoubleClick
        Dim view As GridView = TryCast(sender, GridView)
        ' The hit test uses dgGroups coordinates. Reading GroupId before the test is harmless
        ' because the id is used only when the click was on a row.
        Dim info As GridHitInfo = view.CalcHitInfo(dgGroups.PointToClient(Control.MousePosition))
        Dim groupId As Integer = view.GetRowCellValue(view.FocusedRowHandle, "GroupId")
        If info.InRow OrElse info.InRowCell Then
            'Güncelleme Yap.
            Dim frmEditGroup As EditGroup = New EditGroup()
            frmEditGroup.Id = groupId
            Dim result As DialogResult = frmEditGroup.ShowDialog()
            If result = DialogResult.OK Then
                Dim wt As WaitForm = New WaitForm()
                wt.Show()
                wt.lblmsg.Text = "Kurumlar Yükleniyor."
                FillGroups()
                wt.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The confirmation text shows GroupCount from the focused row, so it reflects the grid as last
    ''' loaded.
    ''' </summary>
    Private Sub btnDeleteGroup_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles btnDeleteGroup.ButtonClick
        Dim groupId As Integer = sender.EditValue
        Try
            If (MessageBox.Show("Bu kaydı silmek istediğinizden eminmisiniz.? Buna kayda bağlı tüm Föyler ve Notlar silinecek! Silinecek Föy Sayısı : " & dgvGroups.GetRowCellValue(dgvGroups.FocusedRowHandle, "GroupCount"), "Silme Onayı", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes) Then
                Dim c_ = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                Dim conn_ As MySql.Data.MySqlClient.MySqlConnection = New MySql.Data.MySqlClient.MySqlConnection("server=" & c_.ServerIp & ";user=asistan;database=phonebook;port=" & c_.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")

                ' Child tables are emptied first because their subqueries find customers by
                ' Customers.GroupId. Deleting Customers before them would leave those child rows
                ' with no match, so Customers and then Groups come last.
                Dim Sql1 As String = "Delete From CustomerPromises Where CustomerId In (Select RecId From Customers Where GroupId=@GroupId); "
                Dim Sql2 As String = "Delete From CustomersGsmByTc Where CustomerId In (Select RecId From Customers Where GroupId=@GroupId); "
                Dim Sql3 As String = "Delete From Customers118 Where CustomerId In (Select RecId From Customers Where GroupId=@GroupId); "
                Dim Sql4 As String = "Delete From CustomerNotes Where CustomerId In (Select RecId From Customers Where GroupId=@GroupId); "
                Dim Sql5 As String = "Delete From Customers Where GroupId=@GroupId; "
                Dim Sql6 As String = "Delete From Groups Where GroupId=@GroupId; "


                ' All six statements share this one open connection without a transaction. A
                ' failure partway keeps the deletions already run and goes to the message box.
                conn_.Open()

                DeleteRecords(groupId, conn_, Sql1)
                DeleteRecords(groupId, conn_, Sql2)
                DeleteRecords(groupId, conn_, Sql3)
                DeleteRecords(groupId, conn_, Sql4)
                DeleteRecords(groupId, conn_, Sql5)
                DeleteRecords(groupId, conn_, Sql6)

                conn_.Close()

                ' The log reads GroupName and GroupCount from the focused row before FillGroups
                ' reloads the grid, while the deleted group's row is still shown.
                LogDb("Kayıt Silme", "Kurum Silindi : " & dgvGroups.GetRowCellValue(dgvGroups.FocusedRowHandle, "GroupName") & " Silinen Föy Sayısı : " & dgvGroups.GetRowCellValue(dgvGroups.FocusedRowHandle, "GroupCount"))

                FillGroups()

            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Runs one parameterized delete on a connection the caller has already opened and will close.
    ''' The timeout is set to Integer.MaxValue so that large groups are not cut off, and Serilog
    ''' records each statement before and after it runs, which shows which one is still in progress.
    ''' </summary>
    Private Shared Sub DeleteRecords(groupId As Integer, con As MySql.Data.MySqlClient.MySqlConnection, sql As String)
        Dim comm = New MySql.Data.MySqlClient.MySqlCommand(sql, con)
        comm.Parameters.AddWithValue("@GroupId", groupId)
        comm.CommandTimeout = Integer.MaxValue
        Serilog.Log.Information("DeleteRecords {Sql} {RecId} ", sql, groupId)
        comm.ExecuteNonQuery()
        Serilog.Log.Information("DeleteRecords silindi {Sql} {RecId} ", sql, groupId)
    End Sub

#End Region

    ''' <summary>
    ''' Loads every customer with its group name into dgCustomers. The left join keeps customers
    ''' whose group is missing, with a null GroupName.
    ''' </summary>
    Private Sub FillCustomers()

        ' The grid is cleared first, so it stays empty while loading and after a failed load
        ' instead of showing stale rows.
        dgCustomers.DataSource = Nothing

        Try

            Dim c_ = Model.Servis.AyarServis.SelvirenAyarlarınıOku()

            Dim conn_ As New MySql.Data.MySqlClient.MySqlConnection("server=" & c_.ServerIp & ";user=asistan;database=phonebook;port=" & c_.SqlServerPort & ";Connection Timeout=60000;password=YOUR_DB_PASSWORD;Character Set=latin5")

            Dim sorgu_ As String = "SELECT Customers.RecId,Customers.GroupId,Customers.FileNo,Customers.FileAccount,Customers.FileDate,Customers.FileType,Customers.FileStatus,Customers.FileStatus2,Customers.FileCloseDate,Customers.Phone0,Customers.Phone1,Customers.Phone2,Customers.Name0,Customers.SentSms,Customers.Phone3,Customers.Name3,Customers.Phone4,Customers.Name4,Customers.Phone5,Customers.Name5,Customers.CreatedDate,Customers.NextCallDate,Customers.LastCallDate,Customers.LastCallExt,Customers.Note,Customers.Note2,Customers.MessageCount,Customers.CallCount,Customers.PromiseDate,Customers.PromiseValue,Customers.PromiseAgent,Customers.Agent,Customers.Ssk,Customers.Total,Customers.City,Customers.Phone0Checked,Customers.UyapChecked,Customers.EsasNo,Customers.IcraDairesi,Customers.UyapCheckResult,Customers.UyapCheckedDate,Groups.GroupName,Customers.TcNo,Customers.BirthDate,Customers.FatherName,Customers.MotherName,Customers.AracAktif ,Customers.SgkAktif ,Customers.BagKurAktif ,Customers.EmekliAktif ,Customers.KamuSgkAktif,Customers.RotatedDate,Barkod,TebligatDurumu,TebligatTarihi,EkAlan1,EkAlan2,EkAlan3,FileCompany  " &
                " FROM Customers Left Join Groups on Customers.GroupId=Groups.GroupId "

            Dim adapter_ As New MySql.Data.MySqlClient.MySqlDataAdapter(sorgu_, conn_)
            ' The command timeout "0" becomes 0, which the ADO.NET provider treats as no time
            ' limit for this full-table read.
            adapter_.SelectCommand.CommandTimeout = "0"

            Dim data_ As New DataSet()
            adapter_.Fill(data_)
            dgCustomers.DataSource = data_.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Mesaj")
        End Try


    End Sub


End Class
