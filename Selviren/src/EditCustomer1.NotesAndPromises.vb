' Handles the note and payment-promise actions of the customer form. Each add or delete handler
' checks its input, opens a new MySQL connection built from the stored settings, and runs
' parameterized SQL. It then calls bindNotes or bindPromises so the grids show the result. Adding
' a note or promise also updates the parent Customers row, and the note handler keeps NextCallDate
' in step with what it wrote so later clicks can detect a changed date. Under Option Compare Text
' the = and <> string tests here ignore case, but String.Contains in the catch blocks still
' matches case-sensitively.
Option Compare Text

Imports System.ServiceModel.Channels
Imports MySql.Data.MySqlClient

Partial Public Class EditCustomer1
    Inherits System.Windows.Forms.Form

    Private Sub btnAddNote_Click(sender As Object, e As EventArgs) Handles btnAddNote.Click
        Try
            ' Processes pending UI messages before the blocking database work starts.
            Application.DoEvents()
            ' An Id of zero or less means the customer card has not been saved yet, so there is no
            ' RecId to attach the note to.
            If Id > 0 Then
                ' The date is validated only when it differs from the value last saved: a changed
                ' date may be blank or must parse, and an unchanged date must not be blank. An
                ' unchanged, already saved date is accepted without re-checking.
                If NextCallDate <> txtNextCallDate.Text Then
                    If txtNextCallDate.Text <> "" AndAlso Not IsDate(ConvertDate(txtNextCallDate.Text)) Then
                        MessageBox.Show("Geçersiz Sonraki Arama Tarihi", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                ElseIf txtNextCallDate.Text = "" Then
                    MessageBox.Show("Geçersiz Sonraki Arama Tarihi", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                Dim appConfig As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                ' The connection comes from the configured server IP and port with the latin5
                ' character set, and it is opened and closed around each command.
                Dim con As New MySqlConnection("server=" & appConfig.ServerIp & ";user=asistan;database=phonebook;port=" & appConfig.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                ' Notes added here are always stored with IsPhoneCall 1 and NoteType 0, and
                ' NoteType 0 is the only type that btnDeleteNote_ButtonClick will delete.
                Dim sql As String = "INSERT INTO CustomerNotes(CustomerId,FileAccount,Agent,AgentNumber,Phone,Note,Status,IsPhoneCall,NoteType) Values(@CustomerId,@FileAccount,@Agent,@AgentNumber,@Phone,@Note,@Status,1,0)"
                Dim cmd As New MySqlCommand(sql, con)

                cmd.Parameters.AddWithValue("@CustomerId", Id)
                cmd.Parameters.AddWithValue("@FileAccount", txtFileAccount.Text)
                cmd.Parameters.AddWithValue("@Agent", AgentName)
                cmd.Parameters.AddWithValue("@AgentNumber", AgentNumber)
                cmd.Parameters.AddWithValue("@Phone", txtLastNumber.Text.Trim())
                cmd.Parameters.AddWithValue("@Note", txtNotes.Text)
                cmd.Parameters.AddWithValue("@Status", ddlFileStatus2.Text)

                ' Logging before and after the insert means a failed insert leaves only the first
                ' entry in the log.
                Serilog.Log.Information("Not ekleniyor. CustomerId : {CustomerId} FileAccount : {FileAccount} Agent : {Agent} AgentNumber : {AgentNumber} Phone : {Phone} Note : {Note} Status : {Status}", Id, txtFileAccount.Text, AgentName, AgentNumber, txtLastNumber.Text.Trim(), txtNotes.Text, ddlFileStatus2.Text)
                con.Open()
                cmd.ExecuteNonQuery()
                con.Close()
                Serilog.Log.Information("Not eklendi. CustomerId : {CustomerId} FileAccount : {FileAccount} Agent : {Agent} AgentNumber : {AgentNumber} Phone : {Phone} Note : {Note} Status : {Status}", Id, txtFileAccount.Text, AgentName, AgentNumber, txtLastNumber.Text.Trim(), txtNotes.Text, ddlFileStatus2.Text)

                ' The note grid is refreshed before the Customers update runs, so a new note shows
                ' even if the update that follows throws.
                bindNotes()
                ' Every note stamps the customer's last call time with the server clock and
                ' records the calling agent and the chosen file status.
                Dim sql2 = "Update Customers Set LastCallDate=Now(),LastCallExt=@AgentNumber"
                sql2 = sql2 + ",FileStatus2=@FileStatus2"

                ' NextCallDate is written only when the text box differs from the cached value, so
                ' an unchanged date leaves the column as it is.
                If NextCallDate <> txtNextCallDate.Text Then
                    sql2 = sql2 + ",NextCallDate=@NextCallDate"
                End If


                sql2 = sql2 + " Where RecId=@RecId "

                Dim cmd2 As New MySqlCommand(sql2, con)
                cmd2.Parameters.AddWithValue("@AgentNumber", AgentNumber)
                cmd2.Parameters.AddWithValue("@FileStatus2", ddlFileStatus2.Text)
                ' The @NextCallDate parameter is bound even when the SET clause above was left
                ' out.
                cmd2.Parameters.AddWithValue("@NextCallDate", ConvertDate(txtNextCallDate.Text))
                cmd2.Parameters.AddWithValue("@RecId", Id)
                con.Open()
                cmd2.ExecuteNonQuery()
                con.Close()

                ' These fields are cached so the next click compares against what is now in the
                ' database. Without this, the same date would count as changed on every later
                ' note.
                FileStatus2 = ddlFileStatus2.Text
                NextCallDate = txtNextCallDate.Text

                ' Clears the inputs and disables the button so the same note cannot be submitted
                ' twice.
                txtLastNumber.Enabled = True
                txtLastNumber.Text = ""
                txtNotes.Text = ""
                btnAddNote.Enabled = False
                ' Setting DialogResult reports OK to a caller using ShowDialog, and on a modal
                ' form it also closes the form.
                DialogResult = Windows.Forms.DialogResult.OK
            Else
                MessageBox.Show("Önce müşteriyi kartını kaydetmelisiniz. ")
            End If
        Catch ex As Exception
            ' A connection failure is recognised by its message text. The settings are read again
            ' so the message can show the server address that was tried.
            If ex.Message.Contains("Unable to connect") Then
                Dim config As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                MessageBox.Show("Sunucuya ile bağlantı kurulamadı. Sunucu Ip Adresi : " & config.ServerIp, "Bağlantı Başarısız")
            Else
                MessageBox.Show(ex.ToString(), "Hata")
            End If
        End Try
    End Sub

    Private Sub btnAddPromise_Click(sender As Object, e As EventArgs) Handles btnAddPromise.Click
        Try
            Application.DoEvents()

            ' A promise date is required and must parse after ConvertDate. An empty date is
            ' rejected by the ElseIf branch.
            If txtPromiseDate.Text <> "" Then
                If txtPromiseDate.Text <> "" AndAlso Not IsDate(ConvertDate(txtPromiseDate.Text)) Then
                    MessageBox.Show("Geçersiz Ödeme Sözü Tarihi", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            ElseIf txtPromiseDate.Text = "" Then
                MessageBox.Show("Geçersiz Ödeme Sözü Tarihi", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If


            If Id > 0 Then
                Dim appConfig As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                Dim con As New MySqlConnection("server=" & appConfig.ServerIp & ";user=asistan;database=phonebook;port=" & appConfig.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                Dim sql As String = "INSERT INTO CustomerPromises(CustomerId,Agent,AgentNumber,PromiseDate,PromiseValue) Values(@CustomerId,@Agent,@AgentNumber,@PromiseDate,@PromiseValue)"
                Dim cmd As New MySqlCommand(sql, con)
                cmd.Parameters.AddWithValue("@CustomerId", Id)
                cmd.Parameters.AddWithValue("@Agent", AgentName)
                cmd.Parameters.AddWithValue("@AgentNumber", AgentNumber)
                cmd.Parameters.AddWithValue("@PromiseDate", ConvertDate(txtPromiseDate.Text))
                ' An empty amount is stored as 0, and otherwise the raw text is passed for MySQL
                ' to convert.
                cmd.Parameters.AddWithValue("@PromiseValue", IIf(txtPromiseValue.Text <> "", txtPromiseValue.Text, 0))

                con.Open()
                cmd.ExecuteNonQuery()
                con.Close()

                ' Promises are rebound right after the insert so the new row is visible before the
                ' Customers row changes.
                bindPromises()
                Dim sql2 = "Update Customers set LastCallDate=Now(),PromiseAgent=@AgentNumber,LastCallExt=@AgentNumber"
                ' The customer's promise columns are copied from the promise with the latest
                ' PromiseDate, which is not always the row just inserted. For example, if an older
                ' promise has a later date, that promise stays on the customer. An empty amount
                ' skips this copy, although the promise row is still saved.
                If txtPromiseDate.Text <> "" And txtPromiseValue.Text <> "" Then
                    ' @RecId is bound once and used in both subqueries and in the WHERE clause.
                    sql2 += ",PromiseDate=(SELECT PromiseDate FROM  CustomerPromises where CustomerId=@RecId Order by PromiseDate desc Limit 1)"
                    sql2 += ",PromiseValue=(SELECT PromiseValue FROM  CustomerPromises where CustomerId=@RecId Order by PromiseDate desc Limit 1)"

                End If

                sql2 += " Where RecId=@RecId "
                Dim cmd2 As New MySqlCommand(sql2, con)
                cmd2.Parameters.AddWithValue("@AgentNumber", AgentNumber)
                cmd2.Parameters.AddWithValue("@RecId", Id)
                con.Open()
                cmd2.ExecuteNonQuery()
                con.Close()
                btnAddPromise.Enabled = False
                DialogResult = Windows.Forms.DialogResult.OK
            Else
                MessageBox.Show("Önce müşteriyi kartını kaydetmelisiniz. ")
            End If
        Catch ex As Exception
            If ex.Message.Contains("Unable to connect") Then
                Dim config As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                MessageBox.Show("Sunucuya ile bağlantı kurulamadı. Sunucu Ip Adresi : " & config.ServerIp, "Bağlantı Başarısız")
            Else
                MessageBox.Show(ex.ToString(), "Hata")
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Any of the three note checkboxes reloads the note grid.
    ''' </summary>
    Private Sub chkUpdates_CheckedChanged(sender As Object, e As EventArgs) Handles chkShowNotes3.CheckedChanged, chkShowNotes2.CheckedChanged, chkShowNotes0.CheckedChanged
        bindNotes()
    End Sub

    Private Sub btnEditPayment_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles btnEditPayment.ButtonClick
        ' The clicked button editor's EditValue is read late-bound and converted to Int32 as the
        ' payment id.
        Dim promiseId As Int32 = sender.EditValue
        Try
            ' Editing is allowed only when the logged-in agent number equals the agent shown on
            ' the card.
            Dim fm As New EditPayment() With {.PaymentId = promiseId, .AllowEdit = IIf(AgentNumber = txtAgent.Text, True, False)}
            ' The promise grid is reloaded only when the payment dialog reports OK.
            If fm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                bindPromises()
            End If
        Catch ex As Exception
            If ex.Message.Contains("Unable to connect") Then
                Dim config As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                MessageBox.Show("Sunucuya ile bağlantı kurulamadı. Sunucu Ip Adresi : " & config.ServerIp, "Bağlantı Başarısız")
            Else
                MessageBox.Show(ex.ToString(), "Hata")
            End If
        End Try
    End Sub

    Private Sub btnDeletePayment_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles btnDeletePayment.ButtonClick
        Dim promiseId As Int32 = sender.EditValue
        ' The focused row is captured before the confirmation box so its values can be logged
        ' after the delete.
        Dim rowIndex As Integer = dgvPromise.FocusedRowHandle

        Try
            If MessageBox.Show("Bu kaydı silmek istediğinizden eminmisiniz.?", "Silme Onayı", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Dim appConfig As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                Dim con As New MySqlConnection("server=" & appConfig.ServerIp & ";user=asistan;database=phonebook;port=" & appConfig.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                Dim sql As String = "Delete from CustomerPromises Where RecId=@RecId"
                Dim cmd As New MySqlCommand(sql, con)
                cmd.Parameters.AddWithValue("@RecId", promiseId)
                con.Open()
                cmd.ExecuteNonQuery()
                con.Close()
                ' The amount is read from the grid after the database delete but before
                ' bindPromises, while the grid still holds the deleted row.
                LogDb("Kayıt Silme", "Ödeme Sözü Kaydı Silindi Föy No : " & txtFileNo.Text & " Tutar :" & dgvPromise.GetRowCellValue(rowIndex, "PromiseValue"))
                bindPromises()
            End If
        Catch ex As Exception
            If ex.Message.Contains("Unable to connect") Then
                Dim config As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                MessageBox.Show("Sunucuya ile bağlantı kurulamadı. Sunucu Ip Adresi : " & config.ServerIp, "Bağlantı Başarısız")
            Else
                MessageBox.Show(ex.ToString(), "Hata")
            End If
        End Try

    End Sub


    Private Sub btnEditNote_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles btnEditNote.ButtonClick
        ' The clicked editor's EditValue is used as the RecId of the note to open.
        Dim RecId As Int32 = sender.EditValue
        Try
            Dim fm As New EditNote() With {.RecId = RecId}
            If fm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                bindNotes()
            End If
        Catch ex As Exception
            ' This handler shows any exception as is, without the connection-failure check used by
            ' the other handlers.
            MessageBox.Show(ex.ToString())
        End Try
    End Sub

    Private Sub btnDeleteNote_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles btnDeleteNote.ButtonClick
        Dim noteId As Int32 = sender.EditValue
        Dim rowIndex As Integer = dgvNotes.FocusedRowHandle
        ' Only notes with NoteType 0 can be deleted, and this check runs before the confirmation
        ' box and outside the Try block.
        If CInt(dgvNotes.GetRowCellValue(rowIndex, "NoteType")) <> 0 Then
            MessageBox.Show("Bu kaydı silemezsisniz.", "Bilgi", MessageBoxButtons.OK)
            Exit Sub
        End If

        Try
            If MessageBox.Show("Bu kaydı silmek istediğinizden eminmisiniz.?", "Silme Onayı", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Dim appConfig As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                Dim con As New MySqlConnection("server=" & appConfig.ServerIp & ";user=asistan;database=phonebook;port=" & appConfig.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                Dim sql As String = "Delete from CustomerNotes Where RecId=@RecId"
                Dim cmd As New MySqlCommand(sql, con)
                cmd.Parameters.AddWithValue("@RecId", noteId)
                ' Log entries around the delete record the RecId, and LogDb adds the file number
                ' and the note text taken from the grid.
                Serilog.Log.Information("Not siliniyor. RecId : {RecId}", noteId)
                con.Open()
                cmd.ExecuteNonQuery()
                con.Close()

                Serilog.Log.Information("Not silindi. RecId : {RecId}", noteId)
                ' The note text is read from the captured row before bindNotes replaces the grid
                ' data.
                LogDb("Kayıt Silme", "Not Silindi Föy No : " & txtFileNo.Text & " Not :" & dgvNotes.GetRowCellValue(rowIndex, "Note"))


                bindNotes()
            End If
        Catch ex As Exception
            If ex.Message.Contains("Unable to connect") Then
                Dim config As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                MessageBox.Show("Sunucuya ile bağlantı kurulamadı. Sunucu Ip Adresi : " & config.ServerIp, "Bağlantı Başarısız")
            Else
                MessageBox.Show(ex.ToString(), "Hata")
            End If
        End Try
    End Sub


    ''' <summary>
    ''' Raises a SOAP client's received-message limit to Int32.MaxValue for whatever binding it
    ''' uses. Basic and WS HTTP bindings are set directly, and a CustomBinding has its transport
    ''' element set. Any other binding is wrapped in a new CustomBinding, changed, and assigned back
    ''' to the endpoint, since those types have no such property to set here.
    ''' </summary>
    Public Shared Sub UpdateMaxReceivedMessageSize(ByVal client As SorguService.SorguService2SoapClient)
        If TypeOf client.Endpoint.Binding Is System.ServiceModel.BasicHttpBinding Then
            CType(client.Endpoint.Binding, System.ServiceModel.BasicHttpBinding).MaxReceivedMessageSize = Int32.MaxValue
        ElseIf TypeOf client.Endpoint.Binding Is System.ServiceModel.WSHttpBindingBase Then
            CType(client.Endpoint.Binding, System.ServiceModel.WSHttpBindingBase).MaxReceivedMessageSize = Int32.MaxValue
        ElseIf TypeOf client.Endpoint.Binding Is CustomBinding Then
            ' Find returns the binding's first TransportBindingElement, which is where a custom
            ' binding keeps its size limit.
            CType(client.Endpoint.Binding, CustomBinding).Elements.Find(Of TransportBindingElement)().MaxReceivedMessageSize = Int32.MaxValue
        Else
            ' Wrapping copies the binding's elements into a CustomBinding, and the endpoint only
            ' uses the new limit after the assignment below.
            Dim binding = New CustomBinding(client.Endpoint.Binding)
            binding.Elements.Find(Of TransportBindingElement)().MaxReceivedMessageSize = Int32.MaxValue
            client.Endpoint.Binding = binding
        End If
    End Sub

End Class
