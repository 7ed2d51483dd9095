' Fills the extension edit form's controls either from the database record of an existing
' extension or with starting values for a new one, choosing by whether the class field extension
' is above zero. For an existing extension, one MySQL query on the asterisk database joins users,
' sip, findmefollow and phonebook.CrmUsers, and the first returned row is copied into text boxes,
' labels, drop-downs and check boxes. For a new extension, fixed defaults are set, and then the
' single CrmSettings row in the phonebook database supplies the CRM options. Option Compare Text
' makes every string = test below case-insensitive, so "true" or "TRUE" ticks a box just like
' "True".
Option Compare Text

Imports DevExpress.XtraEditors.DXErrorProvider
Imports MySql.Data.MySqlClient
Imports System.ServiceModel
Imports System.Threading

Partial Public Class EditExtension
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Checkbox assignments here only ever tick boxes, except for IsPhoneActive and ShowOnList. Any
    ''' box that is not ticked keeps whatever state it had before the call, so a correct display
    ''' depends on the form starting with those boxes cleared.
    ''' </summary>
    Private Sub bind()
        Try
            ' A positive extension means an existing record is being edited. Zero or a negative
            ' value takes the new-extension branch further down.
            If extension > 0 Then

                ' The connection settings are read again on every call, so a changed server
                ' address or port takes effect the next time the form binds.
                Dim cfg = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                Using connection As New MySqlConnection("server=" & cfg.ServerIp & ";" & _
                                                    "user=asistan;" & _
                                                    "database=asterisk;" &
                                                    "port=" & cfg.SqlServerPort & ";" &
                                                    "Connection Timeout=60;" &
                                                    "password=YOUR_DB_PASSWORD;Character Set=latin5")
                ' sip is joined twice, once per keyword, so each alias supplies one value. The
                ' keywords are filtered in the joins, so a missing sip row only leaves that value
                ' NULL. CRM columns such as Password and the limits come from cu.*.
                Dim sql = "SELECT extension,name,recording,sp.data as secret,pg.data as pickupgroup,ff.postdest as postdest,cu.*" &
                    " FROM users left join phonebook.CrmUsers cu on users.extension=cu.UserId" &
                    " left join sip sp on users.extension=sp.id and sp.keyword='secret'" &
                    " left join sip pg on users.extension=pg.id and pg.keyword='pickupgroup'" &
                    " left join findmefollow ff on users.extension=ff.grpnum" &
                    " Where extension=@extension"

                ' The extension number is sent as a parameter, not pasted into the SQL text.
                Dim cmd = New MySqlCommand(sql, connection)
                cmd.Parameters.AddWithValue("@extension", extension)

                connection.Open()
                Dim reader = cmd.ExecuteReader()

                ' Only the first row is used. If no row matches, the controls keep their current
                ' values, but the extension box is still locked below.
                If reader.Read Then
                    ' The number goes through CleanPhoneString before it is shown, so the text box
                    ' may not hold the raw column value.
                    txtExtension.Text = CleanPhoneString(ChkNullString(reader("extension"), ""))
                    txtName.Text = ChkNullString(reader("name"), "")
                    txtSecret.Text = ChkNullString(reader("secret"), "")
                    txtPassword.Text = ChkNullString(reader("Password"), "")
                    txtGroup.Text = ChkNullString(reader("pickupgroup"), "")
                    ' The numeric result is converted to text implicitly. 1000 is passed as the
                    ' fallback, so a missing CRM row shows a limit of 1000. The GSM-by-TC limit at
                    ' 48 uses 10 instead.
                    txtSmsLimit.Text = ChkNullToNumber(reader("SmsLimit"), 1000)
                    txtTcknSmsLimit.Text = ChkNullToNumber(reader("TcknSmsLimit"), 1000)
                    txtQueryLimit.Text = ChkNullToNumber(reader("QueryLimit"), 1000)
                    txtGsmByTcLimit.Text = ChkNullToNumber(reader("GsmByTcknLimit"), 10)

                    ' Usage counts are shown only as label text with a prefix, with 0 passed as
                    ' the fallback.
                    lblSmsCount.Text = "Kullanılan : " & ChkNullToNumber(reader("SmsCount"), 0)
                    lblTcknSmsCount.Text = "Kullanılan : " & ChkNullToNumber(reader("TcknSmsCount"), 0)
                    lblQueryCount.Text = "Kullanılan : " & ChkNullToNumber(reader("QueryCount"), 0)
                    lblGsmByTcCount.Text = "Kullanılan : " & ChkNullToNumber(reader("GsmByTcknCount"), 0)

                    Dim postdest = ChkNullString(reader("postdest"), "")
                    ' The follow-me target is taken from the second comma-separated field of
                    ' postdest. For example, "ext-queues,400,1" gives "400". A matching prefix
                    ' with no comma makes the index lookup throw, and the outer Catch then shows
                    ' that error. Any other prefix leaves txtFollowme unchanged.
                    If postdest.StartsWith("ext-queues") Or postdest.StartsWith("from-did-direct") Then
                        txtFollowme.Text = ChkNullString(reader("postdest"), "").Split(",")(1)
                    End If

                    ' String.Contains is not covered by Option Compare Text, so this check is
                    ' case-sensitive. A value containing "Always" selects item 0, and anything
                    ' else, including an empty value, selects item 1.
                    If ChkNullEmptyString(reader("recording"), "").Contains("Always") Then
                        ddlRecord.SelectedIndex = 0
                    Else
                        ddlRecord.SelectedIndex = 1
                    End If

                    txtFormVersion.Text = ChkNullString(reader("FormVersion"), "")
                    txtCrmApplicationPath.Text = ChkNullString(reader("CrmApplicationPath"), "")

                    ' IsPhoneActive and ShowOnList are passed "True" as the fallback and are set
                    ' explicitly in both directions. A user with no CrmUsers row, whose CRM
                    ' columns come back NULL through the left join, is therefore shown as active
                    ' and listed.
                    If ChkNullString(reader("IsPhoneActive"), "True") = "True" Then
                        chkIsPhoneActive.Checked = True
                    Else
                        chkIsPhoneActive.Checked = False
                    End If

                    If ChkNullString(reader("ShowOnList"), "True") = "True" Then
                        chkShowOnlist.Checked = True
                    Else
                        chkShowOnlist.Checked = False
                    End If

                    ' The remaining flags are passed an empty fallback and can only tick their
                    ' box, so NULL or any text other than "True" leaves the box as it was.
                    If ChkNullString(reader("IsEditor"), "") = "True" Then
                        chkIsEditor.Checked = True
                    End If

                    If ChkNullString(reader("CanSpy"), "") = "True" Then
                        chkCanSpy.Checked = True
                    End If

                    ' The column value is converted implicitly to an integer index. Text that is
                    ' not a number, or a number outside the drop-down's item range, raises an
                    ' exception that is caught by the outer handler.
                    ddlFiles.SelectedIndex = ChkNullString(reader("ShowFiles"), 0)

                    If ChkNullString(reader("ForceNotes"), "") = "True" Then
                        chkForceNotes.Checked = True
                    End If
                    If ChkNullString(reader("PromiseAgent"), "") = "True" Then
                        chkPromiseAgent.Checked = True
                    End If
                    If ChkNothingString(reader("AutoFilter"), "") = "True" Then
                        chkAutoFilter.Checked = True
                    End If

                    If ChkNullString(reader("CrmIncomingBusyEvent"), "") = "True" Then
                        chkCrmIncomingBusyEvent.Checked = True
                    End If
                    If ChkNullString(reader("CrmIncomingCanceledEvent"), "") = "True" Then
                        chkCrmIncomingCanceledEvent.Checked = True
                    End If
                    If ChkNullString(reader("CrmIncomingEndEvent"), "") = "True" Then
                        chkCrmIncomingEndEvent.Checked = True
                    End If
                    If ChkNullString(reader("CrmIncomingErrorEvent"), "") = "True" Then
                        chkCrmIncomingErrorEvent.Checked = True
                    End If
                    If ChkNullString(reader("CrmIncomingRingingEvent"), "") = "True" Then
                        chkCrmIncomingRingingEvent.Checked = True
                    End If
                    If ChkNullString(reader("CrmIncomingStartEvent"), "") = "True" Then
                        chkCrmIncomingStartEvent.Checked = True
                    End If

                    If ChkNullString(reader("CrmOutgoingBusyEvent"), "") = "True" Then
                        chkCrmOutgoingBusyEvent.Checked = True
                    End If
                    If ChkNullString(reader("CrmOutgoingCanceledEvent"), "") = "True" Then
                        chkCrmOutgoingCanceledEvent.Checked = True
                    End If
                    If ChkNullString(reader("CrmOutgoingEndEvent"), "") = "True" Then
                        chkCrmOutgoingEndEvent.Checked = True
                    End If
                    If ChkNullString(reader("CrmOutgoingErrorEvent"), "") = "True" Then
                        chkCrmOutgoingErrorEvent.Checked = True
                    End If
                    If ChkNullString(reader("CrmOutgoingRingingEvent"), "") = "True" Then
                        chkCrmOutgoingRingingEvent.Checked = True
                    End If
                    If ChkNullString(reader("CrmOutgoingStartEvent"), "") = "True" Then
                        chkCrmOutgoingStartEvent.Checked = True
                    End If
                    If ChkNullString(reader("CrmOutgoingCanceledEvent"), "") = "True" Then
                        chkCrmOutgoingCanceledEvent.Checked = True
                    End If

                    If ChkNullString(reader("IsAdmin"), "") = "True" Then
                        chkIsAdmin.Checked = True
                    End If

                    ' AdminTabs holds a comma-separated list of tab numbers, and each recognised
                    ' number ticks its box. For example, "0,3,77" ticks chkTab0, chkTab3 and
                    ' chkTab77. Entries are not trimmed, so " 3" matches nothing, and unknown
                    ' numbers are ignored.
                    If Not ChkNullString(reader("AdminTabs"), "") = "" Then
                        Dim tabs = ChkNullString(reader("AdminTabs"), "").Split(",")
                        For Each tab As String In tabs
                            If tab = "0" Then chkTab0.Checked = True
                            If tab = "1" Then chkTab1.Checked = True
                            If tab = "2" Then chkTab2.Checked = True
                            If tab = "3" Then chkTab3.Checked = True
                            If tab = "4" Then chkTab4.Checked = True
                            If tab = "5" Then chkTab5.Checked = True
                            If tab = "6" Then chkTab6.Checked = True
                            If tab = "7" Then chkTab7.Checked = True
                            If tab = "8" Then chkTab8.Checked = True
                            If tab = "9" Then chkTab9.Checked = True
                            If tab = "10" Then chkTab10.Checked = True
                            If tab = "11" Then chkTab11.Checked = True
                            If tab = "77" Then chkTab77.Checked = True
                        Next
                    End If

                End If

                connection.Close()
                End Using

                ' The extension number is made read-only only after an existing record has been
                ' loaded, so the key of a stored extension cannot be edited on this form.
                txtExtension.Properties.ReadOnly = True
                txtExtension.Enabled = False

            Else
                ' A new extension starts with an empty number, the name "Bos Masa", a generated
                ' secret, pickup group 1, recording option 0, limits of 1000, 1000, 1000 and 10,
                ' and the phone marked active.
                txtExtension.Text = ""
                txtName.Text = "Bos Masa"
                txtSecret.Text = GeneratePassword()
                txtPassword.Text = ""
                txtGroup.Text = "1"
                ddlRecord.SelectedIndex = 0
                txtSmsLimit.Text = 1000
                txtQueryLimit.Text = 1000
                txtTcknSmsLimit.Text = 1000
                txtGsmByTcLimit.Text = 10
                chkIsPhoneActive.Checked = True

                ' This inner Try has an empty Catch, so if the settings database is unreachable,
                ' the form still opens with the defaults set above and shows no message.
                Try
                    Dim cfg = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                    Using connection As New MySqlConnection("server=" & cfg.ServerIp & ";" & _
                                                        "user=asistan;" & _
                                                        "database=phonebook;" &
                                                        "port=" & cfg.SqlServerPort & ";" &
                                                        "Connection Timeout=60;" &
                                                        "password=YOUR_DB_PASSWORD;Character Set=latin5")
                    ' The row with RecId 1 supplies the CRM defaults for a new extension. If the
                    ' row is missing, reader.Read is false and nothing further changes.
                    Dim sql = "Select * from CrmSettings Where RecId=1"

                    Dim cmd = New MySqlCommand(sql, connection)
                    connection.Open()
                    Dim reader = cmd.ExecuteReader()

                    If reader.Read Then
                        ' Only the form version, application path, note, promise, file and event
                        ' options and the admin tabs are copied here. IsEditor, CanSpy, IsAdmin
                        ' and AutoFilter are not read in this branch.
                        txtFormVersion.Text = ChkNullString(reader("FormVersion"), "")
                        txtCrmApplicationPath.Text = ChkNullString(reader("CrmApplicationPath"), "")

                        If ChkNullString(reader("ForceNotes"), "") = "True" Then
                            chkForceNotes.Checked = True
                        End If
                        If ChkNullString(reader("PromiseAgent"), "") = "True" Then
                            chkPromiseAgent.Checked = True
                        End If

                        ' This uses the same implicit string-to-index conversion as 89, but here a
                        ' bad value is swallowed by the inner Catch. Any controls that come after
                        ' it are then left unset.
                        ddlFiles.SelectedIndex = ChkNullString(reader("ShowFiles"), 0)

                        If ChkNullString(reader("CrmIncomingBusyEvent"), "") = "True" Then
                            chkCrmIncomingBusyEvent.Checked = True
                        End If
                        If ChkNullString(reader("CrmIncomingCanceledEvent"), "") = "True" Then
                            chkCrmIncomingCanceledEvent.Checked = True
                        End If
                        If ChkNullString(reader("CrmIncomingEndEvent"), "") = "True" Then
                            chkCrmIncomingEndEvent.Checked = True
                        End If
                        If ChkNullString(reader("CrmIncomingErrorEvent"), "") = "True" Then
                            chkCrmIncomingErrorEvent.Checked = True
                        End If
                        If ChkNullString(reader("CrmIncomingRingingEvent"), "") = "True" Then
                            chkCrmIncomingRingingEvent.Checked = True
                        End If
                        If ChkNullString(reader("CrmIncomingStartEvent"), "") = "True" Then
                            chkCrmIncomingStartEvent.Checked = True
                        End If

                        If ChkNullString(reader("CrmOutgoingBusyEvent"), "") = "True" Then
                            chkCrmOutgoingBusyEvent.Checked = True
                        End If
                        If ChkNullString(reader("CrmOutgoingCanceledEvent"), "") = "True" Then
                            chkCrmOutgoingCanceledEvent.Checked = True
                        End If
                        If ChkNullString(reader("CrmOutgoingEndEvent"), "") = "True" Then
                            chkCrmOutgoingEndEvent.Checked = True
                        End If
                        If ChkNullString(reader("CrmOutgoingErrorEvent"), "") = "True" Then
                            chkCrmOutgoingErrorEvent.Checked = True
                        End If
                        If ChkNullString(reader("CrmOutgoingRingingEvent"), "") = "True" Then
                            chkCrmOutgoingRingingEvent.Checked = True
                        End If
                        If ChkNullString(reader("CrmOutgoingStartEvent"), "") = "True" Then
                            chkCrmOutgoingStartEvent.Checked = True
                        End If
                        If ChkNullString(reader("CrmOutgoingCanceledEvent"), "") = "True" Then
                            chkCrmOutgoingCanceledEvent.Checked = True
                        End If

                        ' The tab list is parsed the same way as at 146, so the same untrimmed,
                        ' comma-separated format applies.
                        If Not ChkNullString(reader("AdminTabs"), "") = "" Then
                            Dim tabs = ChkNullString(reader("AdminTabs"), "").Split(",")
                            For Each tab As String In tabs
                                If tab = "0" Then chkTab0.Checked = True
                                If tab = "1" Then chkTab1.Checked = True
                                If tab = "2" Then chkTab2.Checked = True
                                If tab = "3" Then chkTab3.Checked = True
                                If tab = "4" Then chkTab4.Checked = True
                                If tab = "5" Then chkTab5.Checked = True
                                If tab = "6" Then chkTab6.Checked = True
                                If tab = "7" Then chkTab7.Checked = True
                                If tab = "8" Then chkTab8.Checked = True
                                If tab = "9" Then chkTab9.Checked = True
                                If tab = "10" Then chkTab10.Checked = True
                                If tab = "11" Then chkTab11.Checked = True
                                If tab = "77" Then chkTab77.Checked = True
                            Next
                        End If

                    End If

                    connection.Close()
                    End Using
                Catch ex As Exception

                End Try

            End If

        Catch ex As Exception
            ' Errors from the existing-extension path, including the connection, query, Split and
            ' index conversions, reach this point and are shown to the user with the full
            ' exception text.
            MessageBox.Show(ex.ToString)
        End Try

    End Sub

End Class
