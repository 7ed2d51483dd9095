Option Compare Text

Imports Asterisk.NET.Manager.Action
Imports DevExpress.XtraEditors
Imports Microsoft.Win32
Imports Serilog

Partial Public Class EditExtension
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Saves the form's dahili in four steps. It checks the numbers, rejects a number already used
    ''' by a queue and resolves the followme target. It then points every dynroute at the extension.
    ''' Last, it writes the dahili to the PBX through its web page and, if the PBX answers with
    ''' "ok", upserts the CrmUsers row. A positive extension edits that dahili; otherwise the number
    ''' typed in txtExtension is added. Only a full success sets DialogResult.OK and closes the
    ''' form; every early exit leaves it open for correction.
    ''' </summary>
    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        Try
            ' The trimmed text must parse as a number, so "101" passes but "" or "10a" stops the
            ' save before any database or web call.
            If Not IsNumeric(txtExtension.Text.Trim) Then
                MessageBox.Show("Telefon No geçersiz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Forwarding a dahili to itself is refused, so 101 in both boxes stops the save here.
            ' Two empty boxes have already failed the numeric check above.
            If txtExtension.Text.Trim = txtFollowme.Text.Trim Then
                MessageBox.Show("Çağrı yönlendirme geçersiz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Empty means no forwarding. The add path still sends it as an empty value, while the
            ' edit path then leaves followme out of the URL.
            Dim followmeDest As String = ""
            If txtFollowme.Text.Trim <> "" Then
                ' The default target dials the number directly, in the Asterisk
                ' context,exten,priority form, so followme 205 gives "from-did-direct,205,1". The
                ' queue scan below may replace it.
                followmeDest = "from-did-direct," & txtFollowme.Text.Trim & ",1"
            End If

            ' ServerIp and SqlServerPort from these settings feed every connection string and URL
            ' in this method.
            Dim cnf As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()

            ' This connection reads the PBX's asterisk database; the CRM row later goes to the
            ' phonebook database on the same server.
            Dim sc As New MySql.Data.MySqlClient.MySqlConnection("server=" & cnf.ServerIp & ";user=asistan;database=asterisk;port=" & cnf.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
            Dim queueSql As String = "Select extension from queues_config"
            Dim queueCmd As New MySql.Data.MySqlClient.MySqlCommand(queueSql, sc)
            sc.Open()
            Dim sdr As MySql.Data.MySqlClient.MySqlDataReader = queueCmd.ExecuteReader
            ' Each queue number is checked against both the new extension and the followme number,
            ' and the scan stops at the first queue equal to followme.
            Do While sdr.Read
                ' A dahili may not take a queue's number: with a queue 500, saving extension 500
                ' stops here after the reader and connection are closed.
                If ChkNullEmptyString(sdr("extension"), "") = txtExtension.Text.Trim Then
                    sdr.Close()
                    sc.Close()
                    MessageBox.Show(txtExtension.Text.Trim & " Numaralı bir kuyruk var. Lütfen başka bir telefon numarası veriniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                ' A followme number that is a queue is reached through the queue context instead,
                ' so followme 500 becomes "ext-queues,500,1".
                If txtFollowme.Text.Trim <> "" And ChkNullEmptyString(sdr("extension"), "") = txtFollowme.Text.Trim Then
                    followmeDest = "ext-queues," & txtFollowme.Text.Trim & ",1"
                    sdr.Close()
                    Exit Do
                End If
            Loop
            ' Closing the connection also ends the reader when the loop ran to its end without a
            ' match.
            sc.Close()

            Dim dynrouteConn As New MySql.Data.MySqlClient.MySqlConnection("server=" & cnf.ServerIp & ";user=asistan;database=asterisk;port=" & cnf.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
            dynrouteConn.Open()
            Try
                ' Every dynroute except ids 0 and 1 gets an entry for this extension.
                Dim dynrouteSql As String = "Select * From dynroute Where dynroute_id > 1;"
                Dim dyncmd As New MySql.Data.MySqlClient.MySqlCommand(dynrouteSql, dynrouteConn)
                ' The reader keeps dynrouteConn busy while rows are read, so each write below uses
                ' its own connection; Connector/NET allows one open reader per connection.
                Dim dynrd As MySql.Data.MySqlClient.MySqlDataReader = dyncmd.ExecuteReader
                Do While dynrd.Read
                    Dim destConn As New MySql.Data.MySqlClient.MySqlConnection("server=" & cnf.ServerIp & ";user=asistan;database=asterisk;port=" & cnf.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                    ' Deleting before inserting keeps one dynroute_dests row per dynroute and
                    ' selection. Saving the same extension again therefore replaces its row:
                    ' dynroute 3 with selection 101 always ends up with the single dest
                    ' "from-did-direct,101,1".
                    Dim destCmd As New MySql.Data.MySqlClient.MySqlCommand("Delete From dynroute_dests Where dynroute_id=@dynroute_id and selection=@selection; Insert Into dynroute_dests(dynroute_id,selection,dest) values(@dynroute_id,@selection,@dest);", destConn)
                    destCmd.Parameters.AddWithValue("@dynroute_id", dynrd("dynroute_id"))
                    destCmd.Parameters.AddWithValue("@selection", txtExtension.Text.Trim)
                    ' The dest dials the extension directly in the same context,exten,priority
                    ' form as the followme target, with the selection number as the exten.
                    destCmd.Parameters.AddWithValue("@dest", "from-did-direct," & txtExtension.Text.Trim & ",1")
                    destConn.Open()
                    destCmd.ExecuteNonQuery()
                    destConn.Close()
                Loop
            Catch ex As Exception
                Log.Error(ex, "Dinamik yönlendirme hatası")
            End Try
            dynrouteConn.Close()

            ' A positive extension is the dahili being edited. On this path that value, not
            ' txtExtension, goes into the URL and UserId, so the edit keeps the original number.
            If extension > 0 Then
                ' This entry is logged before the PBX is contacted, so it is written even when the
                ' PBX rejects the change.
                LogDb("Kayıt Düzenleme", "Dahili Düzenlendi : " & extension)
                Dim rec As String = "Always"
                ' Recording is Always unless "Pasif" is picked, which maps to Adhoc.
                If ddlRecord.SelectedItem.ToString = "Pasif" Then rec = "Adhoc"
                ' Free-text values are escaped so that spaces, "&" or "=" cannot break the query
                ' string, and the name goes through Turkce first. followme is appended only when a
                ' number was given.
                Dim urladdress As String = "https://" & cnf.ServerIp & "/editextention.php?tech=sip&extension=" & extension & "&name=" & Uri.EscapeDataString(Turkce(txtName.Text.Trim)) & "&devinfo_secret=" & Uri.EscapeDataString(txtSecret.Text.Trim) & "&record=" & rec & "&callgroup=" & Uri.EscapeDataString(txtGroup.Text.Trim) & IIf(txtFollowme.Text.Trim <> "", "&followme=" & Uri.EscapeDataString(followmeDest), "")
                Dim reloadurl As String = "https://" & cnf.ServerIp & "/admin/config.php?handler=reload"
                ' The edit page's reply decides success below. The reload request that follows is
                ' sent whatever that reply was, and its own reply is ignored.
                Dim pbxReply As String = ReadWebPage(urladdress, "admin", "YOUR_ADMIN_PASSWORD")
                ReadWebPage(reloadurl, "admin", "YOUR_ADMIN_PASSWORD")

                ' Any reply containing "ok" counts as success. Anything else is shown to the user,
                ' and the CRM row is left as it was.
                If pbxReply.Contains("ok") Then
                    Dim cs As New MySql.Data.MySqlClient.MySqlConnection("server=" & cnf.ServerIp & ";user=asistan;database=phonebook;port=" & cnf.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                    ' Upserts by key: a new UserId is inserted, and an existing one has every
                    ' column but UserId overwritten with the form's values.
                    Dim sqlcm As String = "Insert Into CrmUsers(UserId,Password,AutoFilter,IsPhoneActive,GsmByTcknLimit,SmsLimit,TcknSmsLimit,QueryLimit,FormVersion,CrmApplicationPath,ForceNotes,PromiseAgent, CrmIncomingBusyEvent, CrmIncomingCanceledEvent, CrmIncomingEndEvent, CrmIncomingErrorEvent, CrmIncomingRingingEvent, CrmIncomingStartEvent, CrmOutgoingBusyEvent, CrmOutgoingCanceledEvent, CrmOutgoingEndEvent, CrmOutgoingErrorEvent, CrmOutgoingRingingEvent, CrmOutgoingStartEvent, IsEditor,IsAdmin,AdminTabs,CanSpy,ShowOnList,ShowFiles) Values(@UserId,@Password,@AutoFilter,@IsPhoneActive,@GsmByTcknLimit,@SmsLimit,@TcknSmsLimit,@QueryLimit,@FormVersion,@CrmApplicationPath,@ForceNotes,@PromiseAgent, @CrmIncomingBusyEvent, @CrmIncomingCanceledEvent, @CrmIncomingEndEvent, @CrmIncomingErrorEvent, @CrmIncomingRingingEvent, @CrmIncomingStartEvent, @CrmOutgoingBusyEvent, @CrmOutgoingCanceledEvent, @CrmOutgoingEndEvent, @CrmOutgoingErrorEvent, @CrmOutgoingRingingEvent, @CrmOutgoingStartEvent, @IsEditor,@IsAdmin,@AdminTabs,@CanSpy,@ShowOnList,@ShowFiles) ON DUPLICATE KEY UPDATE Password=@Password,AutoFilter=@AutoFilter,IsPhoneActive=@IsPhoneActive,GsmByTcknLimit=@GsmByTcknLimit,SmsLimit=@SmsLimit,TcknSmsLimit=@TcknSmsLimit,QueryLimit=@QueryLimit,FormVersion=@FormVersion,CrmApplicationPath=@CrmApplicationPath,ForceNotes=@ForceNotes,PromiseAgent=@PromiseAgent,CrmIncomingBusyEvent=@CrmIncomingBusyEvent,CrmIncomingCanceledEvent=@CrmIncomingCanceledEvent,CrmIncomingEndEvent=@CrmIncomingEndEvent,CrmIncomingErrorEvent=@CrmIncomingErrorEvent,CrmIncomingRingingEvent=@CrmIncomingRingingEvent,CrmIncomingStartEvent=@CrmIncomingStartEvent,CrmOutgoingBusyEvent=@CrmOutgoingBusyEvent,CrmOutgoingCanceledEvent=@CrmOutgoingCanceledEvent,CrmOutgoingEndEvent=@CrmOutgoingEndEvent,CrmOutgoingErrorEvent=@CrmOutgoingErrorEvent,CrmOutgoingRingingEvent=@CrmOutgoingRingingEvent,CrmOutgoingStartEvent=@CrmOutgoingStartEvent,IsEditor=@IsEditor,IsAdmin=@IsAdmin,AdminTabs=@AdminTabs,CanSpy=@CanSpy,ShowOnList=@ShowOnList,ShowFiles=@ShowFiles;"
                    Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(sqlcm, cs)
                    ' The stored extension is used here, so the CRM key follows the dahili being
                    ' edited.
                    cmd.Parameters.AddWithValue("@UserId", extension)
                    cmd.Parameters.AddWithValue("@Password", txtPassword.Text)
                    ' Empty limit boxes fall back to 10 for GsmByTcknLimit and 1000 for the other
                    ' limits; typed text is passed as it stands.
                    cmd.Parameters.AddWithValue("@GsmByTcknLimit", IIf(txtGsmByTcLimit.Text <> "", txtGsmByTcLimit.Text, 10))
                    cmd.Parameters.AddWithValue("@SmsLimit", IIf(txtSmsLimit.Text <> "", txtSmsLimit.Text, 1000))
                    cmd.Parameters.AddWithValue("@TcknSmsLimit", IIf(txtTcknSmsLimit.Text <> "", txtTcknSmsLimit.Text, 1000))
                    cmd.Parameters.AddWithValue("@QueryLimit", IIf(txtQueryLimit.Text <> "", txtQueryLimit.Text, 1000))
                    cmd.Parameters.AddWithValue("@FormVersion", txtFormVersion.Text)
                    cmd.Parameters.AddWithValue("@CrmApplicationPath", txtCrmApplicationPath.Text)
                    ' Check boxes are stored as the strings "True" and "False", not as numbers.
                    cmd.Parameters.AddWithValue("@ForceNotes", IIf(chkForceNotes.Checked = True, "True", "False"))
                    cmd.Parameters.AddWithValue("@PromiseAgent", IIf(chkPromiseAgent.Checked = True, "True", "False"))

                    cmd.Parameters.AddWithValue("@CrmIncomingBusyEvent", IIf(chkCrmIncomingBusyEvent.Checked = True, "True", "False"))
                    cmd.Parameters.AddWithValue("@CrmIncomingCanceledEvent", IIf(chkCrmIncomingCanceledEvent.Checked = True, "True", "False"))
                    cmd.Parameters.AddWithValue("@CrmIncomingEndEvent", IIf(chkCrmIncomingEndEvent.Checked = True, "True", "False"))
                    cmd.Parameters.AddWithValue("@CrmIncomingErrorEvent", IIf(chkCrmIncomingErrorEvent.Checked = True, "True", "False"))
                    cmd.Parameters.AddWithValue("@CrmIncomingRingingEvent", IIf(chkCrmIncomingRingingEvent.Checked = True, "True", "False"))
                    cmd.Parameters.AddWithValue("@CrmIncomingStartEvent", IIf(chkCrmIncomingStartEvent.Checked = True, "True", "False"))

                    cmd.Parameters.AddWithValue("@CrmOutgoingBusyEvent", IIf(chkCrmOutgoingBusyEvent.Checked = True, "True", "False"))
                    cmd.Parameters.AddWithValue("@CrmOutgoingCanceledEvent", IIf(chkCrmOutgoingCanceledEvent.Checked = True, "True", "False"))
                    cmd.Parameters.AddWithValue("@CrmOutgoingEndEvent", IIf(chkCrmOutgoingEndEvent.Checked = True, "True", "False"))
                    cmd.Parameters.AddWithValue("@CrmOutgoingErrorEvent", IIf(chkCrmOutgoingErrorEvent.Checked = True, "True", "False"))
                    cmd.Parameters.AddWithValue("@CrmOutgoingRingingEvent", IIf(chkCrmOutgoingRingingEvent.Checked = True, "True", "False"))
                    cmd.Parameters.AddWithValue("@CrmOutgoingStartEvent", IIf(chkCrmOutgoingStartEvent.Checked = True, "True", "False"))

                    cmd.Parameters.AddWithValue("@IsEditor", IIf(chkIsEditor.Checked = True, "True", "False"))

                    cmd.Parameters.AddWithValue("@CanSpy", IIf(chkCanSpy.Checked = True, "True", "False"))
                    cmd.Parameters.AddWithValue("@IsPhoneActive", IIf(chkIsPhoneActive.Checked = True, "True", "False"))
                    cmd.Parameters.AddWithValue("@AutoFilter", IIf(chkAutoFilter.Checked = True, "True", "False"))
                    cmd.Parameters.AddWithValue("@IsAdmin", IIf(chkIsAdmin.Checked = True, "True", "False"))
                    cmd.Parameters.AddWithValue("@ShowOnList", IIf(chkShowOnlist.Checked = True, "True", "False"))
                    ' ShowFiles stores the dropdown's position, so reordering the ddlFiles items
                    ' changes the meaning of stored values.
                    cmd.Parameters.AddWithValue("@ShowFiles", ddlFiles.SelectedIndex)
                    ' AdminTabs is a comma list of checked tab numbers in fixed order, with 77
                    ' last and carrying no comma. Tabs 0, 3 and 77 give "0,3,77"; tabs 0 and 3
                    ' alone give "0,3,".
                    Dim tabs As String = ""
                    If chkTab0.Checked = True Then tabs += "0,"
                    If chkTab1.Checked = True Then tabs += "1,"
                    If chkTab2.Checked = True Then tabs += "2,"
                    If chkTab3.Checked = True Then tabs += "3,"
                    If chkTab4.Checked = True Then tabs += "4,"
                    If chkTab5.Checked = True Then tabs += "5,"
                    If chkTab6.Checked = True Then tabs += "6,"
                    If chkTab7.Checked = True Then tabs += "7,"
                    If chkTab8.Checked = True Then tabs += "8,"
                    If chkTab9.Checked = True Then tabs += "9,"
                    If chkTab10.Checked = True Then tabs += "10,"
                    If chkTab11.Checked = True Then tabs += "11,"
                    If chkTab77.Checked = True Then tabs += "77"
                    cmd.Parameters.AddWithValue("@AdminTabs", tabs)
                    ' The connection is opened just before the single write and closed after it,
                    ' so none stays open while the form waits.
                    cs.Open()
                    Dim newid As Integer = cmd.ExecuteScalar
                    cs.Close()
                    Log.Information("Dahili düzenlendi : " & txtExtension.Text.Trim & newid)
                Else
                    ' The PBX reply is shown so the user sees why the dahili was not saved; the
                    ' form stays open.
                    MessageBox.Show("Dahili santrale kaydedilemedi : " & pbxReply, "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                ' This line is reached only after both the PBX and CRM writes, so the caller can
                ' treat OK as a finished save.
                DialogResult = DialogResult.OK
                Me.Close()
            Else
                ' The add path mirrors the edit path but takes the number from txtExtension for
                ' the URL and UserId.
                LogDb("Kayıt Ekleme", "Dahili Eklendi : " & txtExtension.Text.Trim)
                Dim rec As String = "Always"
                If ddlRecord.SelectedItem.ToString = "Pasif" Then rec = "Adhoc"
                ' Unlike the edit URL, followme is always sent here, empty when no forwarding was
                ' given.
                Dim urladdress As String = "https://" & cnf.ServerIp & "/addextention.php?tech=sip&extension=" & txtExtension.Text.Trim & "&name=" & Uri.EscapeDataString(Turkce(txtName.Text.Trim)) & "&devinfo_secret=" & Uri.EscapeDataString(txtSecret.Text.Trim) & "&record=" & rec & "&callgroup=" & Uri.EscapeDataString(txtGroup.Text.Trim) & "&followme=" & Uri.EscapeDataString(followmeDest)
                Dim reloadurl As String = "https://" & cnf.ServerIp & "/admin/config.php?handler=reload"
                Dim pbxReply As String = ReadWebPage(urladdress, "admin", "YOUR_ADMIN_PASSWORD")
                ReadWebPage(reloadurl, "admin", "YOUR_ADMIN_PASSWORD")

                ' The success test is the same as on the edit path: the reply must contain "ok".
                If pbxReply.Contains("ok") Then
                    Dim cs As New MySql.Data.MySqlClient.MySqlConnection("server=" & cnf.ServerIp & ";user=asistan;database=phonebook;port=" & cnf.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                    ' This differs from the edit upsert only in its update list, which leaves
                    ' AutoFilter out, so adding over an existing CrmUsers row keeps that row's
                    ' AutoFilter.
                    Dim sqlcm As String = "Insert Into CrmUsers(UserId,Password,AutoFilter,IsPhoneActive,GsmByTcknLimit,SmsLimit,TcknSmsLimit,QueryLimit,FormVersion,CrmApplicationPath,ForceNotes,PromiseAgent, CrmIncomingBusyEvent, CrmIncomingCanceledEvent, CrmIncomingEndEvent, CrmIncomingErrorEvent, CrmIncomingRingingEvent, CrmIncomingStartEvent, CrmOutgoingBusyEvent, CrmOutgoingCanceledEvent, CrmOutgoingEndEvent, CrmOutgoingErrorEvent, CrmOutgoingRingingEvent, CrmOutgoingStartEvent, IsEditor,IsAdmin,AdminTabs,CanSpy,ShowOnList,ShowFiles) Values(@UserId,@Password,@AutoFilter,@IsPhoneActive,@GsmByTcknLimit,@SmsLimit,@TcknSmsLimit,@QueryLimit,@FormVersion,@CrmApplicationPath,@ForceNotes,@PromiseAgent, @CrmIncomingBusyEvent, @CrmIncomingCanceledEvent, @CrmIncomingEndEvent, @CrmIncomingErrorEvent, @CrmIncomingRingingEvent, @CrmIncomingStartEvent, @CrmOutgoingBusyEvent, @CrmOutgoingCanceledEvent, @CrmOutgoingEndEvent, @CrmOutgoingErrorEvent, @CrmOutgoingRingingEvent, @CrmOutgoingStartEvent, @IsEditor,@IsAdmin,@AdminTabs,@CanSpy,@ShowOnList,@ShowFiles) ON DUPLICATE KEY UPDATE Password=@Password,IsPhoneActive=@IsPhoneActive,GsmByTcknLimit=@GsmByTcknLimit,SmsLimit=@SmsLimit,TcknSmsLimit=@TcknSmsLimit,QueryLimit=@QueryLimit,FormVersion=@FormVersion,CrmApplicationPath=@CrmApplicationPath,ForceNotes=@ForceNotes,PromiseAgent=@PromiseAgent,CrmIncomingBusyEvent=@CrmIncomingBusyEvent,CrmIncomingCanceledEvent=@CrmIncomingCanceledEvent,CrmIncomingEndEvent=@CrmIncomingEndEvent,CrmIncomingErrorEvent=@CrmIncomingErrorEvent,CrmIncomingRingingEvent=@CrmIncomingRingingEvent,CrmIncomingStartEvent=@CrmIncomingStartEvent,CrmOutgoingBusyEvent=@CrmOutgoingBusyEvent,CrmOutgoingCanceledEvent=@CrmOutgoingCanceledEvent,CrmOutgoingEndEvent=@CrmOutgoingEndEvent,CrmOutgoingErrorEvent=@CrmOutgoingErrorEvent,CrmOutgoingRingingEvent=@CrmOutgoingRingingEvent,CrmOutgoingStartEvent=@CrmOutgoingStartEvent,IsEditor=@IsEditor,IsAdmin=@IsAdmin,AdminTabs=@AdminTabs,CanSpy=@CanSpy,ShowOnList=@ShowOnList,ShowFiles=@ShowFiles;"
                    Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(sqlcm, cs)
                    ' UserId is the typed number as trimmed text.
                    cmd.Parameters.AddWithValue("@UserId", txtExtension.Text.Trim)
                    cmd.Parameters.AddWithValue("@Password", txtPassword.Text)
                    cmd.Parameters.AddWithValue("@GsmByTcknLimit", IIf(txtGsmByTcLimit.Text <> "", txtGsmByTcLimit.Text, 10))
                    cmd.Parameters.AddWithValue("@SmsLimit", IIf(txtSmsLimit.Text <> "", txtSmsLimit.Text, 1000))
                    cmd.Parameters.AddWithValue("@TcknSmsLimit", IIf(txtTcknSmsLimit.Text <> "", txtTcknSmsLimit.Text, 1000))
                    cmd.Parameters.AddWithValue("@QueryLimit", IIf(txtQueryLimit.Text <> "", txtQueryLimit.Text, 1000))
                    cmd.Parameters.AddWithValue("@FormVersion", txtFormVersion.Text)
                    cmd.Parameters.AddWithValue("@CrmApplicationPath", txtCrmApplicationPath.Text)
                    cmd.Parameters.AddWithValue("@ForceNotes", IIf(chkForceNotes.Checked = True, "True", "False"))
                    cmd.Parameters.AddWithValue("@PromiseAgent", IIf(chkPromiseAgent.Checked = True, "True", "False"))

                    cmd.Parameters.AddWithValue("@CrmIncomingBusyEvent", IIf(chkCrmIncomingBusyEvent.Checked = True, "True", "False"))
                    cmd.Parameters.AddWithValue("@CrmIncomingCanceledEvent", IIf(chkCrmIncomingCanceledEvent.Checked = True, "True", "False"))
                    cmd.Parameters.AddWithValue("@CrmIncomingEndEvent", IIf(chkCrmIncomingEndEvent.Checked = True, "True", "False"))
                    cmd.Parameters.AddWithValue("@CrmIncomingErrorEvent", IIf(chkCrmIncomingErrorEvent.Checked = True, "True", "False"))
                    cmd.Parameters.AddWithValue("@CrmIncomingRingingEvent", IIf(chkCrmIncomingRingingEvent.Checked = True, "True", "False"))
                    cmd.Parameters.AddWithValue("@CrmIncomingStartEvent", IIf(chkCrmIncomingStartEvent.Checked = True, "True", "False"))

                    cmd.Parameters.AddWithValue("@CrmOutgoingBusyEvent", IIf(chkCrmOutgoingBusyEvent.Checked = True, "True", "False"))
                    cmd.Parameters.AddWithValue("@CrmOutgoingCanceledEvent", IIf(chkCrmOutgoingCanceledEvent.Checked = True, "True", "False"))
                    cmd.Parameters.AddWithValue("@CrmOutgoingEndEvent", IIf(chkCrmOutgoingEndEvent.Checked = True, "True", "False"))
                    cmd.Parameters.AddWithValue("@CrmOutgoingErrorEvent", IIf(chkCrmOutgoingErrorEvent.Checked = True, "True", "False"))
                    cmd.Parameters.AddWithValue("@CrmOutgoingRingingEvent", IIf(chkCrmOutgoingRingingEvent.Checked = True, "True", "False"))
                    cmd.Parameters.AddWithValue("@CrmOutgoingStartEvent", IIf(chkCrmOutgoingStartEvent.Checked = True, "True", "False"))

                    cmd.Parameters.AddWithValue("@IsEditor", IIf(chkIsEditor.Checked = True, "True", "False"))

                    cmd.Parameters.AddWithValue("@CanSpy", IIf(chkCanSpy.Checked = True, "True", "False"))

                    cmd.Parameters.AddWithValue("@IsPhoneActive", IIf(chkIsPhoneActive.Checked = True, "True", "False"))
                    cmd.Parameters.AddWithValue("@AutoFilter", IIf(chkAutoFilter.Checked = True, "True", "False"))
                    cmd.Parameters.AddWithValue("@IsAdmin", IIf(chkIsAdmin.Checked = True, "True", "False"))
                    cmd.Parameters.AddWithValue("@ShowOnList", IIf(chkShowOnlist.Checked = True, "True", "False"))
                    cmd.Parameters.AddWithValue("@ShowFiles", ddlFiles.SelectedIndex)
                    ' AdminTabs uses the same encoding as on the edit path, e.g. tabs 1 and 2 give
                    ' "1,2,".
                    Dim tabs As String = ""
                    If chkTab0.Checked = True Then tabs += "0,"
                    If chkTab1.Checked = True Then tabs += "1,"
                    If chkTab2.Checked = True Then tabs += "2,"
                    If chkTab3.Checked = True Then tabs += "3,"
                    If chkTab4.Checked = True Then tabs += "4,"
                    If chkTab5.Checked = True Then tabs += "5,"
                    If chkTab6.Checked = True Then tabs += "6,"
                    If chkTab7.Checked = True Then tabs += "7,"
                    If chkTab8.Checked = True Then tabs += "8,"
                    If chkTab9.Checked = True Then tabs += "9,"
                    If chkTab10.Checked = True Then tabs += "10,"
                    If chkTab11.Checked = True Then tabs += "11,"
                    If chkTab77.Checked = True Then tabs += "77"
                    cmd.Parameters.AddWithValue("@AdminTabs", tabs)
                    cs.Open()
                    Dim newid As Integer = cmd.ExecuteScalar
                    cs.Close()
                    Log.Information("Dahili Eklendi : " & txtExtension.Text.Trim & newid)
                Else
                    MessageBox.Show("Dahili santrale kaydedilemedi : " & pbxReply, "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                DialogResult = DialogResult.OK
                Me.Close()
            End If
        Catch ex As Exception
            ' Any exception, such as an unreachable database, is only logged. The user gets no
            ' message, the form stays open, and steps already done are not undone.
            Log.Error(ex, "Dahili kaydederken hata oluştu")
        End Try

    End Sub

End Class
