Option Compare Text
Imports System.Deployment.Application
Imports System.Threading
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports DevExpress.Utils.DirectXPaint.Svg
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraPrinting.Native
Imports Model.Servis
Imports MySql.Data.MySqlClient
Imports Serilog
Partial Public Class frmMain
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Id 0 opens the editor for a new customer. LoadCustomer runs before ShowDialog, so the form
    ''' is filled before it appears. The cancel button's Tag carries the same id as Id. On OK both
    ''' grids reload, because a new customer whose Phone0 starts with "05" also qualifies for the
    ''' SMS list.
    ''' </summary>
    Private Sub btnAddnewCustomer_Click(sender As Object, e As EventArgs) Handles btnAddnewCustomer.Click
        Dim frm = New EditCustomer1 With {.Id = 0}
        frm.btnCancel.Text = "Kapat"
        frm.btnCancel.Tag = 0
        frm.Icon = Icon
        frm.LoadCustomer()
        If frm.ShowDialog() = DialogResult.OK Then
            Dim frmWait = New WaitForm
            ' The wait form is shown and then labelled. Both fills run synchronously on this
            ' thread, so it stays open until they return and is then closed.
            frmWait.Show()
            frmWait.lblmsg.Text = "Müşteriler Yükleniyor."
            FillCustomers()
            FillSmsCustomers()
            frmWait.Close()
        End If

    End Sub

    ''' <summary>
    ''' On OK the import refreshes both grids in the same way as adding a customer. Any other dialog
    ''' result leaves both grids as they were.
    ''' </summary>
    Private Sub btnImportCstomer_Click(sender As Object, e As EventArgs) Handles btnImportCstomer.Click

        Dim frm = New ImportCustomer
        If frm.ShowDialog() = DialogResult.OK Then
            Dim frmWait = New WaitForm
            frmWait.Show()
            frmWait.lblmsg.Text = "Müşteriler Yükleniyor."
            FillCustomers()
            FillSmsCustomers()
            frmWait.Close()
        End If
    End Sub

    ''' <summary>
    ''' Because sender is typed Object, EditValue is read late-bound. It holds the id of the row
    ''' whose edit button was pressed, and it is assigned to both Id and the cancel button's Tag.
    ''' </summary>
    Private Sub btnEditCustomer_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles btnEditCustomer.ButtonClick
        Dim frm = New EditCustomer1 With {.Id = sender.EditValue}
        frm.btnCancel.Text = "Kapat"
        frm.btnCancel.Tag = sender.EditValue
        frm.Icon = Icon
        frm.LoadCustomer()
        If frm.ShowDialog() = DialogResult.OK Then
            Dim frmWait = New WaitForm
            frmWait.Show()
            frmWait.lblmsg.Text = "Müşteriler Yükleniyor."
            FillCustomers()
            FillSmsCustomers()
            frmWait.Close()
        End If
    End Sub

    ''' <summary>
    ''' Nothing is reloaded after the payment import, whatever the dialog returns.
    ''' </summary>
    Private Sub btnImportPayments_Click(sender As Object, e As EventArgs) Handles btnImportPayments.Click
        Dim frm = New ImportPayment
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Each FieldName test is independent and only rewrites the text shown in the cell. The
    ''' underlying value stays boolean-like, so sorting and filtering still use it.
    ''' Convert.ToBoolean treats any nonzero number as True, so a stored 1 shows "Evet" and 0 shows
    ''' "Hayır".
    ''' </summary>
    Private Sub dgvCustomers_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles dgvCustomers.CustomColumnDisplayText
        If e.Column.FieldName = "UyapChecked" Then
            If Convert.ToBoolean(e.Value) Then
                e.DisplayText = "Evet"
            Else
                e.DisplayText = "Hayır"
            End If
        End If
        ' The asset flags show a word only when true and leave the cell blank otherwise, so only
        ' positive rows stand out. AracAktif uses "Var", while the other Aktif columns below use
        ' "Aktif".
        If e.Column.FieldName = "AracAktif" Then
            If Convert.ToBoolean(e.Value) Then
                e.DisplayText = "Var"
            Else
                e.DisplayText = ""
            End If
        End If
        If e.Column.FieldName = "SgkAktif" Then
            If Convert.ToBoolean(e.Value) Then
                e.DisplayText = "Aktif"
            Else
                e.DisplayText = ""
            End If
        End If
        If e.Column.FieldName = "BagKurAktif" Then
            If Convert.ToBoolean(e.Value) Then
                e.DisplayText = "Aktif"
            Else
                e.DisplayText = ""
            End If
        End If
        If e.Column.FieldName = "EmekliAktif" Then
            If Convert.ToBoolean(e.Value) Then
                e.DisplayText = "Aktif"
            Else
                e.DisplayText = ""
            End If
        End If
        If e.Column.FieldName = "KamuSgkAktif" Then
            If Convert.ToBoolean(e.Value) Then
                e.DisplayText = "Aktif"
            Else
                e.DisplayText = ""
            End If
        End If
        ' BtnSendSms_Click sets SentSms to 1 after a successful send, so after the next reload
        ' those rows show "Evet" here.
        If e.Column.FieldName = "SentSms" Then
            If Convert.ToBoolean(e.Value) Then
                e.DisplayText = "Evet"
            Else
                e.DisplayText = "Hayır"
            End If
        End If

    End Sub

    ''' <summary>
    ''' The focused row's RecId is read before the hit test. The editor opens only when the
    ''' double-click landed on a row or cell, so headers and empty space do nothing.
    ''' </summary>
    Private Sub dgvCustomers_DoubleClick(sender As Object, e As EventArgs) Handles dgvCustomers.DoubleClick
        Dim grid As GridView = CType(sender, GridView)
        Dim rowhandle As Integer = grid.FocusedRowHandle
        ' GetRowCellValue returns Object, and the assignment converts it to Integer implicitly.
        Dim id As Integer = grid.GetRowCellValue(rowhandle, "RecId")
        Dim hi As GridHitInfo = grid.CalcHitInfo(grid.GridControl.PointToClient(MousePosition))
        If hi.InRow OrElse hi.InRowCell Then
            Dim frm = New EditCustomer1 With {.Id = id}
            frm.btnCancel.Text = "Kapat"
            frm.btnCancel.Tag = id
            frm.LoadCustomer()
            frm.Icon = Icon
            If frm.ShowDialog() = DialogResult.OK Then
                Dim frmWait = New WaitForm
                frmWait.Show()
                frmWait.lblmsg.Text = "Müşteriler Yükleniyor."
                ' Only the customer grid is refreshed here. The SMS grid keeps its old data until
                ' it is next filled.
                FillCustomers()
                frmWait.Close()
            End If
        End If




    End Sub

    ''' <summary>
    ''' Only the main customer grid is reloaded, not the SMS grid.
    ''' </summary>
    Private Sub btnRefreshCustomers_Click(sender As Object, e As EventArgs) Handles btnRefreshCustomers.Click
        Dim frmWait = New WaitForm
        frmWait.Show()
        frmWait.lblmsg.Text = "Müşteriler Yükleniyor."
        FillCustomers()
        frmWait.Close()
    End Sub

    Private Sub btnDeleteCustomer_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles btnDeleteCustomer.ButtonClick
        Dim id As Integer = sender.EditValue
        Try
            ' Nothing is deleted unless the user answers Yes. After a No the grid is left
            ' untouched.
            If MessageBox.Show("Bu kaydı silmek istediğinizden eminmisiniz.?", "Silme Onayı", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Dim uygulamaConfig = AyarServis.SelvirenAyarlarınıOku()
                Dim conn As New MySqlConnection("server=" & uygulamaConfig.ServerIp & ";user=asistan;database=phonebook;port=" & uygulamaConfig.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                ' Both statements share the single @RecId parameter and go to the server as one
                ' command text. Notes are matched through CustomerId, the same column
                ' BtnSendSms_Click fills with RecId when it inserts a note.
                Dim sql As String = "Delete from Customers Where RecId=@RecId; Delete from CustomerNotes Where CustomerId=@RecId;"
                Dim command As MySqlCommand = New MySqlCommand(sql, conn)
                command.Parameters.AddWithValue("@RecId", id)
                ' The entries before and after ExecuteNonQuery bracket the delete. If only the
                ' first appears in the log, the command never finished.
                Serilog.Log.Information("DeleteCustomer notlar siliniyor {Sql} {RecId} ", sql, id)
                conn.Open()
                command.ExecuteNonQuery()
                conn.Close()
                Serilog.Log.Information("DeleteCustomer silindi {Sql} {RecId} ", sql, id)
                FillCustomers()
            End If
        Catch ex As Exception
            ' A connection or SQL failure shows the full exception text. FillCustomers is then
            ' skipped, so the grid still shows the row.
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnFileRotation_Click(sender As Object, e As EventArgs) Handles btnFileRotation.Click
        If dgvCustomers.RowCount > 0 Then
            ' The sort is offered only as an option. The rotation form opens below whether the
            ' user answers Yes or No.
            If MessageBox.Show("Toplam : " & dgvCustomers.RowCount & " atanacak ! " & vbCrLf & "Ekrandaki Föyler Eşit Dağılım için guruplansın mı?" & vbCrLf & "Guruplama : Hukuki Durumu,Dosya Tarihi,Dosya Türü,Görüşme Sonucu,Şehir,Borç Tutarı(Sıralı)", "Onay", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' Clearing grouping and sorting first leaves the six SortIndex values as the only
                ' sort keys, applied in order 0 to 5. Total is the only descending key, so among
                ' rows equal on status, date, type, second status and city, the largest debt comes
                ' first.
                dgvCustomers.ClearGrouping()
                dgvCustomers.ClearSorting()
                dgvCustomers.Columns("FileStatus").SortIndex = 0
                dgvCustomers.Columns("FileDate").SortIndex = 1
                dgvCustomers.Columns("FileType").SortIndex = 2
                dgvCustomers.Columns("FileStatus2").SortIndex = 3
                dgvCustomers.Columns("City").SortIndex = 4
                dgvCustomers.Columns("Total").SortIndex = 5
                dgvCustomers.Columns("Total").SortOrder = DevExpress.Data.ColumnSortOrder.Descending
                dgvCustomers.ExpandAllGroups()
            End If
            Dim frm = New RotateCustomers
            ' When a filter is active, Clone copies only the column schema, with no rows. The loop
            ' then adds rows in the order the grid shows them, so the form receives the filtered
            ' rows in their displayed sort.
            If dgvCustomers.ActiveFilter.Expression <> "" Then
                frm.dgt = CType(dgvCustomers.DataSource, DataView).ToTable().Clone()
                For i As Integer = 0 To dgvCustomers.DataSource.Count - 1
                    Dim drv As DataRowView = CType(dgvCustomers.GetRow(dgvCustomers.GetRowHandle(i)), DataRowView)
                    If drv IsNot Nothing Then
                        ' ItemArray copies the field values into a new row, so the form's table
                        ' does not share rows with the grid's table.
                        frm.dgt.Rows.Add(drv.Row.ItemArray)
                    End If
                Next
            Else
                ' With no filter, a full copy of the bound table is passed in the table's stored
                ' order, not the grid's current sort.
                frm.dgt = New DataView(CType(dgvCustomers.DataSource, DataView).Table).ToTable
            End If
            ' The filter expression goes along with the rows, so the form has both the data and
            ' the criteria that selected it.
            frm.ActiveFilter = dgvCustomers.ActiveFilter.Expression
            ' The customer grid reloads only when rotation ends with OK, and then shows the new
            ' assignments.
            If frm.ShowDialog() = DialogResult.OK Then
                FillCustomers()
            End If
        Else
            MessageBox.Show("Atanacak Müşteri bulunamadı.", "Föy Atama", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If


    End Sub

    ''' <summary>
    ''' The select list matches FillCustomers except that Barkod is omitted. The grid is not cleared
    ''' first, so it keeps its old data if the load fails.
    ''' </summary>
    Private Sub FillSmsCustomers()
        Try
            Dim uygulamaConfig = AyarServis.SelvirenAyarlarınıOku()
            Dim conn As New MySqlConnection("server=" & uygulamaConfig.ServerIp & ";user=asistan;database=phonebook;port=" & uygulamaConfig.SqlServerPort & ";Connection Timeout=60000;password=YOUR_DB_PASSWORD;Character Set=latin5")
            ' LIKE '05%' keeps only rows whose Phone0 begins with 05. For example, "05321234567"
            ' passes, while "2121234567" and "+905321234567" do not.
            Dim sql As String = "SELECT Customers.RecId,Customers.GroupId,Customers.FileNo,Customers.FileAccount,Customers.FileDate,Customers.FileType,Customers.FileStatus,Customers.FileStatus2,Customers.FileCloseDate,Customers.Phone0,Customers.Phone1,Customers.Phone2,Customers.Name0,Customers.SentSms,Customers.Phone3,Customers.Name3,Customers.Phone4,Customers.Name4,Customers.Phone5,Customers.Name5,Customers.CreatedDate,Customers.NextCallDate,Customers.LastCallDate,Customers.LastCallExt,Customers.Note,Customers.Note2,Customers.MessageCount,Customers.CallCount,Customers.PromiseDate,Customers.PromiseValue,Customers.PromiseAgent,Customers.Agent,Customers.Ssk,Customers.Total,Customers.City,Customers.Phone0Checked,Customers.UyapChecked,Customers.EsasNo,Customers.IcraDairesi,Customers.UyapCheckResult,Customers.UyapCheckedDate,Groups.GroupName,Customers.TcNo,Customers.BirthDate,Customers.FatherName,Customers.MotherName,Customers.AracAktif ,Customers.SgkAktif ,Customers.BagKurAktif ,Customers.EmekliAktif ,Customers.KamuSgkAktif,Customers.RotatedDate,TebligatDurumu,TebligatTarihi,EkAlan1,EkAlan2,EkAlan3,FileCompany    FROM Customers Left Join Groups on Customers.GroupId=Groups.GroupId  where Phone0 like '05%' "
            Dim dataAdapter As New MySqlDataAdapter(sql, conn)
            ' CommandTimeout is in seconds, so the query may run up to 6000 seconds. The
            ' connection string's 60000 is a separate limit on opening the connection.
            dataAdapter.SelectCommand.CommandTimeout = 6000
            Dim ds As New DataSet
            dataAdapter.Fill(ds)
            dgSms.DataSource = ds.Tables(0)
            ' The row count is read from the first view right after binding. With zero rows the
            ' send button is disabled, which keeps BtnSendSms_Click from being started by that
            ' button. On an exception the button keeps its previous state.
            If dgSms.Views(0).RowCount > 0 Then
                btnSendSms.Enabled = True
            Else
                btnSendSms.Enabled = False
            End If


        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Mesaj")
        End Try
    End Sub

    Private Sub btnSmsSettings_Click(sender As Object, e As EventArgs) Handles btnSmsSettings.Click
        Dim frm = New EditSmsSettings
        frm.ShowDialog()
        ' LoadSettings runs after the settings dialog closes, whatever result it returned.
        LoadSettings()
    End Sub


    ''' <summary>
    ''' The send happens in two passes over the grid rows. The first builds parallel lists of
    ''' numbers and personalised messages and sends them in one web call. Only if the reply contains
    ''' "OK" does the second pass mark each row SentSms=1 and add a note. The SMS grid is reloaded
    ''' at the end.
    ''' </summary>
    Private Sub BtnSendSms_Click(sender As Object, e As EventArgs) Handles btnSendSms.Click
        Try
            If dgvSms.RowCount > 0 Then
                Dim frm = New SendTopluSms
                frm.lblMsg.Text = "Toplam : " & dgvSms.RowCount & " SMS gönderilecek."
                If frm.ShowDialog() = DialogResult.OK Then
                    ' The log records the row count and the active filter expression, which
                    ' together identify the records that were targeted.
                    LogDb("Toplu Sms Gönderme", "Toplu Sms Gönderildi - Gönderilen Toplam Sms: " & dgvSms.RowCount & " Sms Gönderilen Kayıtlar :" & dgvSms.ActiveFilter.Expression)
                    Dim numbers As New SmsService.ArrayOfString
                    Dim messages As New SmsService.ArrayOfString

                    For i As Integer = 0 To dgvSms.RowCount - 1
                        Try
                            ' Each cell is read through ChkNullString with "" as the fallback.
                            ' This value feeds the placeholder replacement below.
                            Dim fileNo As String = ChkNullString(dgvSms.GetRowCellValue(i, "FileNo"), "")
                            Dim phone As String = ChkNullString(dgvSms.GetRowCellValue(i, "Phone0"), "")
                            Dim name As String = ChkNullString(dgvSms.GetRowCellValue(i, "Name0"), "")
                            ' [FileNo] is replaced first, then [Name]. For example, the template
                            ' "[Name] - [FileNo]" with Name0 "AB" and FileNo "123" becomes "AB -
                            ' 123".
                            Dim message As String = Replace(Replace(frm.txtMessage.Text, "[FileNo]", fileNo), "[Name]", name)
                            ' Both adds come after every read for the row. A row that throws while
                            ' being read therefore adds to neither list, so index k of numbers
                            ' always pairs with index k of messages.
                            numbers.Add(phone)
                            messages.Add(message)
                        Catch ex As Exception
                            Serilog.Log.Error(ex, "Gönderilecek sms hazırlanırken hata oluştu")
                        End Try
                    Next
                    ' The client is built from the named endpoint configuration with an explicit
                    ' address. The send timeout is raised to ten minutes so that one call carrying
                    ' a large batch has time to complete.
                    Dim smsClient As New SmsService.SmsService2SoapClient("SmsService2Soap", "https://api.dranetra.com.tr/SmsService2.asmx")
                    smsClient.ChannelFactory.Endpoint.Binding.SendTimeout = TimeSpan.FromMinutes(10)
                    ' One call carries every number with its own message text. The header comes
                    ' from the dialog, and the credentials come from the form's SmsUserName and
                    ' SmsPassword.
                    Dim result As String = smsClient.SendSmsOneToOne(SmsUserName, SmsPassword, frm.txtHeader.Text, numbers, messages, "Yönetim")
                    Serilog.Log.Information("Smsler apiye aktarıldı")
                    ' Success is judged only by the reply text containing "OK". Any other reply is
                    ' shown as an error, and no row is marked or noted.
                    If result.Contains("OK") Then
                        ' This pass walks the same row indexes as the first. The grid is not
                        ' reloaded until FillSmsCustomers runs later, so each index still refers
                        ' to the row that was sent.
                        For i As Integer = 0 To dgvSms.RowCount - 1
                            Try
                                ' Each row reads the settings and opens its own connections. A
                                ' failing row is logged and the loop continues with the next one.
                                Dim RecId As String = CType(dgvSms.GetRowCellValue(i, "RecId"), String)
                                Dim uygulamaConfig = AyarServis.SelvirenAyarlarınıOku()
                                Dim conn As New MySqlConnection("server=" & uygulamaConfig.ServerIp & ";user=asistan;database=phonebook;port=" & uygulamaConfig.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                                ' SentSms=1 makes the row show "Evet" after the next reload.
                                Dim sql As String = "Update Customers set SentSms=1 Where RecId=@RecId"
                                Dim command As MySqlCommand = New MySqlCommand(sql, conn)
                                command.Parameters.AddWithValue("@RecId", RecId)
                                conn.Open()
                                command.ExecuteNonQuery()
                                conn.Close()

                                'not ekleniyor
                                Dim fileAccount As String = ChkNullString(dgvSms.GetRowCellValue(i, "FileAccount"), "")
                                Dim fileNo As String = ChkNullString(dgvSms.GetRowCellValue(i, "FileNo"), "")
                                Dim name As String = ChkNullString(dgvSms.GetRowCellValue(i, "Name0"), "")
                                Dim phone As String = ChkNullString(dgvSms.GetRowCellValue(i, "Phone0"), "")
                                ' The message is rebuilt exactly as in the first pass, so the note
                                ' stores the same text that was sent to this number.
                                Dim message As String = Replace(Replace(frm.txtMessage.Text, "[FileNo]", fileNo), "[Name]", name)
                                Dim conn2 As New MySqlConnection("server=" & uygulamaConfig.ServerIp & ";user=asistan;database=phonebook;port=" & uygulamaConfig.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                                ' IsPhoneCall and NoteType are fixed at 1 and 3, and the agent
                                ' fields come from the form's AgentName and AgentNumber.
                                Dim sql2 As String = "INSERT INTO CustomerNotes(CustomerId,FileAccount,Agent,AgentNumber,Note,Phone,IsPhoneCall,NoteType) Values(@CustomerId,@FileAccount,@Agent,@AgentNumber,@Note,@Phone,1,3)"
                                Dim command2 As MySqlCommand = New MySqlCommand(sql2, conn2)
                                command2.Parameters.AddWithValue("@CustomerId", RecId)
                                command2.Parameters.AddWithValue("@FileAccount", fileAccount)
                                command2.Parameters.AddWithValue("@Agent", AgentName)
                                command2.Parameters.AddWithValue("@AgentNumber", AgentNumber)
                                command2.Parameters.AddWithValue("@Note", "SMS Gönderildi - " & phone & " " & vbCrLf & message)
                                command2.Parameters.AddWithValue("@Phone", phone)
                                Serilog.Log.Information("Sms gönderildi not ekleniyor  2484 {Sql} {CustomerId} {FileAccount} {Agent} {AgentNumber} {Note} {Phone} ", sql2, RecId, fileAccount, AgentName, AgentNumber, "SMS Gönderildi - " & phone & " " & vbCrLf & message, phone)
                                conn2.Open()
                                command2.ExecuteNonQuery()
                                conn2.Close()
                                Serilog.Log.Information("Sms gönderildi not eklendi  2484 {Sql} {CustomerId} {FileAccount} {Agent} {AgentNumber} {Note} {Phone} ", sql2, RecId, fileAccount, AgentName, AgentNumber, "SMS Gönderildi - " & phone & " " & vbCrLf & message, phone)
                            Catch ex As Exception
                                Serilog.Log.Error(ex, "Gönderilen sms veritabanına kaydedilirken hata oluştu")
                            End Try


                        Next
                        ' "Gönderildi" is shown even when some rows failed to be marked or noted,
                        ' because those failures were only logged.
                        MessageBox.Show("Gönderildi", "Sms", MessageBoxButtons.OK, MessageBoxIcon.None)
                    Else
                        MessageBox.Show(result, "Sms", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If

                    ' The SMS grid reloads after either outcome, so rows marked in the database
                    ' now show "Evet".
                    FillSmsCustomers()
                End If

                ' Focus moves to tabMenu whether or not the send dialog was confirmed.
                tabMenu.Focus()
            Else
                MessageBox.Show("Mesaj gönderilecek kayıt bulunamadı.", "Sms Gönder", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The reload here can enable or disable the send button again to match the current
                ' data.
                FillSmsCustomers()
            End If
        Catch ex As Exception
            ' An unexpected failure is written both to the database log and to Serilog, while the
            ' user sees only a short message.
            LogDb("Sms gönderilirken hata oluştu", ex.ToString)
            Serilog.Log.Error(ex, "Sms gönderilirken hata oluştu")
            MessageBox.Show("Mesaj gönderilirken hata oluştu", "Sms Gönder", MessageBoxButtons.OK)
        End Try


    End Sub

    Private Sub btnGetSmsBalance_Click(sender As Object, e As EventArgs) Handles btnGetSmsBalance.Click
        Try
            Dim smsClient As New SmsService.SmsService2SoapClient("SmsService2Soap", "https://api.dranetra.com.tr/SmsService2.asmx")
            ' Visual Basic identifiers are not case-sensitive, so smsUserName and smsPassword are
            ' the same members as SmsUserName and SmsPassword used in the send.
            Dim kalanKredi As String = smsClient.GetBalance(smsUserName, smsPassword)
            MessageBox.Show("Kalan Kredi : " & kalanKredi, "Bilgi", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show("Hata : " & ex.ToString, "Hata", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' The display mapping is identical to the customer grid's handler but kept as a separate
    ''' method, so a label changed in one place must also be changed in the other.
    ''' </summary>
    Private Sub dgvSms_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles dgvSms.CustomColumnDisplayText
        If e.Column.FieldName = "UyapChecked" Then
            If Convert.ToBoolean(e.Value) Then
                e.DisplayText = "Evet"
            Else
                e.DisplayText = "Hayır"
            End If
        End If
        If e.Column.FieldName = "AracAktif" Then
            If Convert.ToBoolean(e.Value) Then
                e.DisplayText = "Var"
            Else
                e.DisplayText = ""
            End If
        End If
        If e.Column.FieldName = "SgkAktif" Then
            If Convert.ToBoolean(e.Value) Then
                e.DisplayText = "Aktif"
            Else
                e.DisplayText = ""
            End If
        End If
        If e.Column.FieldName = "BagKurAktif" Then
            If Convert.ToBoolean(e.Value) Then
                e.DisplayText = "Aktif"
            Else
                e.DisplayText = ""
            End If
        End If
        If e.Column.FieldName = "EmekliAktif" Then
            If Convert.ToBoolean(e.Value) Then
                e.DisplayText = "Aktif"
            Else
                e.DisplayText = ""
            End If
        End If
        If e.Column.FieldName = "KamuSgkAktif" Then
            If Convert.ToBoolean(e.Value) Then
                e.DisplayText = "Aktif"
            Else
                e.DisplayText = ""
            End If
        End If
        If e.Column.FieldName = "SentSms" Then
            If Convert.ToBoolean(e.Value) Then
                e.DisplayText = "Evet"
            Else
                e.DisplayText = "Hayır"
            End If
        End If
    End Sub

    ''' <summary>
    ''' The steps match the customer grid's double-click handler, but on OK only the SMS grid
    ''' reloads and the customer grid keeps its old data.
    ''' </summary>
    Private Sub dgvSms_DoubleClick(sender As Object, e As EventArgs) Handles dgvSms.DoubleClick
        Dim grid As GridView = CType(sender, GridView)
        Dim rowhandle As Integer = grid.FocusedRowHandle
        Dim id As Integer = grid.GetRowCellValue(rowhandle, "RecId")
        Dim hi As GridHitInfo = grid.CalcHitInfo(grid.GridControl.PointToClient(MousePosition))
        If hi.InRow OrElse hi.InRowCell Then
            Dim frm = New EditCustomer1 With {.Id = id}
            frm.btnCancel.Text = "Kapat"
            frm.btnCancel.Tag = id
            frm.Icon = Icon
            frm.LoadCustomer()
            If frm.ShowDialog() = DialogResult.OK Then
                Dim frmWait = New WaitForm
                frmWait.Show()
                frmWait.lblmsg.Text = "Müşteriler Yükleniyor."
                FillSmsCustomers()
                frmWait.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Nothing is reloaded after the template editor closes.
    ''' </summary>
    Private Sub btnEditSms_Click(sender As Object, e As EventArgs) Handles btnEditSms.Click
        Dim frm = New EditSmsTemplate
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' This reload shows no wait form, unlike the customer refresh.
    ''' </summary>
    Private Sub btnRefreshSms_Click(sender As Object, e As EventArgs) Handles btnRefreshSms.Click
        FillSmsCustomers()
    End Sub
End Class
