' String comparisons with = and <> in this file ignore case, so the "True" and city comparisons
' below match regardless of letter case.
Option Compare Text
Imports DevExpress.XtraEditors
Imports MySql.Data.MySqlClient
Partial Public Class EditCustomer1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the notes grid for the current customer, limited to the note types whose checkboxes
    ''' are ticked, newest first. When Id is zero or less nothing runs and the grid keeps whatever
    ''' it showed before.
    ''' </summary>
    Private Sub bindNotes()
        Try
            If Id > 0 Then
                Dim config As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                Dim cnn As MySqlConnection
                cnn = New MySqlConnection("server=" + config.ServerIp + ";user=asistan;database=phonebook;port=" & config.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                ' Despite its name this holds only the comma-separated list for the IN clause.
                ' Only the constants 0, 2 and 3 are ever appended, never user text.
                Dim sqlQuery As String = ""
                If chkShowNotes0.Checked Then
                    sqlQuery += "0,"
                End If

                If chkShowNotes2.Checked Then
                    sqlQuery += "2,"
                End If

                If chkShowNotes3.Checked Then
                    sqlQuery += "3,"
                End If

                If sqlQuery <> "" Then
                    ' Drops the trailing comma. For example, with boxes 0 and 3 ticked the list is
                    ' "0,3," and becomes "0,3".
                    sqlQuery = sqlQuery.Remove(sqlQuery.Length - 1)
                    Dim adapter As New MySqlDataAdapter("Select * from CustomerNotes Where CustomerId=@RecId and NoteType in(" + sqlQuery + ") Order by CreatedDate Desc", cnn)
                    adapter.SelectCommand.Parameters.AddWithValue("@RecId", Id)
                    Dim ds As New DataSet
                    ' Fill opens the closed connection itself and closes it again afterwards, so
                    ' no explicit Open or Close is needed here.
                    adapter.Fill(ds)
                    dgNotes.DataSource = ds.Tables(0)
                Else
                    ' With no note type selected the grid is emptied and no query is sent.
                    dgNotes.DataSource = Nothing
                End If


            End If
        Catch ex As Exception
            ' Connection failures are recognised only by this message text. The settings are read
            ' again so the server address can be shown, and any other error is shown in full.
            If ex.Message.Contains("Unable to connect") Then
                Dim config As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                MessageBox.Show("Sunucuya ile bağlantı kurulamadı. Sunucu Ip Adresi : " + config.ServerIp, "Bağlantı Başarısız")
            Else
                MessageBox.Show(ex.ToString, "Hata")
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Loads every promise row for the current customer into the promise grid, newest first, with
    ''' no type filter. It follows the same connection and error handling as bindNotes.
    ''' </summary>
    Private Sub bindPromises()
        Try
            If Id > 0 Then

                Dim config As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                Dim cnn = New MySqlConnection("server=" + config.ServerIp + ";user=asistan;database=phonebook;port=" & config.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")

                Dim sqlQuery As String = "Select * from CustomerPromises Where CustomerId=@RecId Order by CreatedDate Desc"
                Dim adapter As New MySqlDataAdapter(sqlQuery, cnn)
                adapter.SelectCommand.Parameters.AddWithValue("@RecId", Id)
                Dim ds As New DataSet
                adapter.Fill(ds)
                dgPromise.DataSource = ds.Tables(0)
            End If
        Catch ex As Exception
            If ex.Message.Contains("Unable to connect") Then
                Dim config As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                MessageBox.Show("Sunucuya ile bağlantı kurulamadı. Sunucu Ip Adresi : " + config.ServerIp, "Bağlantı Başarısız")
            Else
                MessageBox.Show(ex.ToString, "Hata")
            End If
        End Try
    End Sub
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' When notes are enforced and a call number or note text has been entered, the form must
        ' not close. Setting DialogResult to None keeps it open until the fields are cleared or
        ' the note is saved.
        If (txtLastNumber.Text <> "" Or txtNotes.Text <> "") And ForceNotes Then
            btnCancel.DialogResult = DialogResult.Retry
            Me.DialogResult = DialogResult.None
        Else
            ' The button's DialogResult is reset to Cancel here because the branch above may have
            ' left it at Retry.
            btnCancel.DialogResult = DialogResult.Cancel
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        End If
    End Sub

    Private Sub btnCall0_Click(sender As Object, e As EventArgs) Handles btnCall0.Click
        ' The dialled number is stored on the button's Tag, and also copied into txtLastNumber so
        ' the note section knows which number was called.
        btnCall0.Tag = txtPhone0CepTelefonu.Text
        txtLastNumber.Text = txtPhone0CepTelefonu.Text
        ' The "Out" tag marks the last number as an outgoing call, unlike the tag copied from
        ' LastNumber further down.
        txtLastNumber.Tag = "Out"
        ' When notes are enforced the number is locked so it cannot be edited before a note is
        ' written. Setting the text also fires txtNoteChanged through EditValueChanged.
        If ForceNotes = "True" Then
            txtLastNumber.Enabled = False
        End If
    End Sub

    Private Sub btnCall1_Click(sender As Object, e As EventArgs) Handles btnCall1.Click
        btnCall1.Tag = txtPhone1IsTelefonu.Text
        txtLastNumber.Text = txtPhone1IsTelefonu.Text
        txtLastNumber.Tag = "Out"
        If ForceNotes = "True" Then
            txtLastNumber.Enabled = False
        End If
    End Sub

    Private Sub btnCall2_Click(sender As Object, e As EventArgs) Handles btnCall2.Click
        btnCall2.Tag = txtPhone2EvTelefonu.Text
        txtLastNumber.Text = txtPhone2EvTelefonu.Text
        txtLastNumber.Tag = "Out"
        If ForceNotes = "True" Then
            txtLastNumber.Enabled = False
        End If
    End Sub

    Private Sub btnCall3_Click(sender As Object, e As EventArgs) Handles btnCall3.Click
        btnCall3.Tag = txtPhone3YakiniTel1.Text
        txtLastNumber.Text = txtPhone3YakiniTel1.Text
        txtLastNumber.Tag = "Out"
        If ForceNotes = "True" Then
            txtLastNumber.Enabled = False
        End If
    End Sub

    Private Sub btnCall4_Click(sender As Object, e As EventArgs) Handles btnCall4.Click
        btnCall4.Tag = txtPhone4YakiniTel2.Text
        txtLastNumber.Text = txtPhone4YakiniTel2.Text
        txtLastNumber.Tag = "Out"
        If ForceNotes = "True" Then
            txtLastNumber.Enabled = False
        End If
    End Sub

    Private Sub btnCall5_Click(sender As Object, e As EventArgs) Handles btnCall5.Click
        btnCall5.Tag = txtPhone5YakiniTel3.Text
        txtLastNumber.Text = txtPhone5YakiniTel3.Text
        txtLastNumber.Tag = "Out"
        If ForceNotes = "True" Then
            txtLastNumber.Enabled = False
        End If
    End Sub

    Private Sub btnSms0_Click(sender As Object, e As EventArgs) Handles btnSms0.Click
        ' The SMS buttons 0 to 5 each pass the matching phone field, just as the call buttons do.
        ShowSms(txtPhone0CepTelefonu.Text)
    End Sub

    Private Sub btnSms1_Click(sender As Object, e As EventArgs) Handles btnSms1.Click
        ShowSms(txtPhone1IsTelefonu.Text)
    End Sub

    Private Sub btnSms2_Click(sender As Object, e As EventArgs) Handles btnSms2.Click
        ShowSms(txtPhone2EvTelefonu.Text)
    End Sub

    Private Sub btnSms3_Click(sender As Object, e As EventArgs) Handles btnSms3.Click
        ShowSms(txtPhone3YakiniTel1.Text)
    End Sub

    Private Sub btnSms4_Click(sender As Object, e As EventArgs) Handles btnSms4.Click
        ShowSms(txtPhone4YakiniTel2.Text)
    End Sub

    Private Sub btnSms5_Click(sender As Object, e As EventArgs) Handles btnSms5.Click
        ShowSms(txtPhone5YakiniTel3.Text)
    End Sub

    ''' <summary>
    ''' Opens a non-modal SendSms form filled in from this customer. It sets the number, the
    ''' identity number, the name split and the city, and turns on SMS logging.
    ''' </summary>
    Private Sub ShowSms(Number As String)
        Try
            ' Replace removes one level of double spaces only, so a run of four spaces becomes
            ' two.
            Dim f As New SendSms With {.xId = Id, .xName = txtName0.Text.Trim.Replace("  ", " "), .xFileNo = txtFileNo.Text.Trim, .xFileAccount = txtFileAccount.Text}
            f.txtNumber.Text = Number.Trim
            f.txtNumber3.Text = Number.Trim
            f.LogSms = True
            f.txtTcknNumber.Text = txtTcNo.Text.Trim
            Dim nArray = txtName0.Text.Trim.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            Dim counter As Integer = 0
            ' With more than two words, the first two go into the first name and the rest into the
            ' surname. For example, "Ali Veli Can Demir" gives name "Ali Veli" and surname "Can
            ' Demir". The trailing spaces added in the loop are trimmed afterwards.
            If nArray.Length > 2 Then
                For Each s In nArray
                    If counter < 2 Then
                        f.txtName.Text += s + " "
                    Else
                        f.txtSurname.Text += s + " "
                    End If
                    counter = counter + 1
                Next
            ElseIf nArray.Length = 2 Then
                f.txtName.Text = nArray(0).Trim
                f.txtSurname.Text = nArray(1).Trim
            Else
                ' A single word, or an empty name, goes into the name field unchanged, and the
                ' surname stays empty.
                f.txtName.Text = txtName0.Text.Trim
            End If
            f.txtName.Text = f.txtName.Text.Trim()
            f.txtSurname.Text = f.txtSurname.Text.Trim()
            ' An empty surname selects the second entry of ddlType, for example for a one-word
            ' name.
            If f.txtSurname.Text = "" Then
                f.ddlType.SelectedIndex = 1
            End If
            If txtCity.Text.Trim <> "" Then
                Try
                    ' The city is matched by its displayed text, ignoring case. If an item is not
                    ' a CmbItem2 the cast throws, the inner Catch swallows it, and the city is
                    ' simply left unselected.
                    For Each c As CmbItem2 In f.ddlSehir.Items
                        If c.ToString.Trim.ToLower = txtCity.Text.Trim.ToLower Then
                            f.ddlSehir.SelectedItem = c
                            Exit For
                        End If
                    Next
                Catch ex As Exception
                End Try
            End If


            ' The form is not modal, so this method returns at once and several SMS forms can be
            ' open together.
            f.Show()
        Catch ex As Exception
            MessageBox.Show(ex.ToString())
        End Try
    End Sub
    ''' <summary>
    ''' Mirrors an external number and its tag into txtLastNumber, locking it the same way the call
    ''' buttons do.
    ''' </summary>
    Private Sub LastNumber_TextChanged(sender As Object, e As EventArgs) Handles LastNumber.TextChanged
        txtLastNumber.Text = LastNumber.Text
        txtLastNumber.Tag = LastNumber.Tag
        If ForceNotes = "True" Then
            txtLastNumber.Enabled = False
        End If
    End Sub
    Private Sub txtSaveChanged(sender As Object, e As EventArgs) Handles ddlGroup.SelectedIndexChanged, txtFileNo.TextChanged, txtPhone0CepTelefonu.TextChanged, txtName0.TextChanged, txtPhone3YakiniTel1.TextChanged, txtName3.TextChanged, txtPhone5YakiniTel3.TextChanged, txtName5.TextChanged, txtPhone4YakiniTel2.TextChanged, txtName4.TextChanged, txtFileType.TextChanged, txtFileAccount.TextChanged, txtNote.TextChanged, txtPhone2EvTelefonu.TextChanged, txtPhone1IsTelefonu.TextChanged, txtAgent.TextChanged, txtTotal.TextChanged, txtIcraDairesi.TextChanged, txtEsasNo.TextChanged, chkMernis.CheckedChanged, chkSgk.CheckedChanged, chkEgm.CheckedChanged, txtCity.TextChanged, chkSafahat.CheckedChanged, txtFileStatus.TextChanged, txtFileDate.EditValueChanged, chkEgmMah.CheckedChanged, txtBirthDate.TextChanged, txtMotherName.TextChanged, txtFatherName.TextChanged, txtTcNo.TextChanged, txtTebligatDurumu.TextChanged, txtBarkod.TextChanged, txtTebligatTarihi.TextChanged, txtEkAlan3.TextChanged, txtEkAlan2.TextChanged, txtEkAlan1.TextChanged
        ' Any edit to the customer fields enables saving. Nothing in this file disables the button
        ' again.
        btnSave.Enabled = True
    End Sub

    Private Sub txtNoteChanged(sender As Object, e As EventArgs) Handles txtNotes.TextChanged, ddlFileStatus2.SelectedIndexChanged, txtNextCallDate.TextChanged, txtLastNumber.EditValueChanged
        ' A note can be added only when the status, the note text and the next call date are all
        ' filled in. The check runs again whenever any of them, or the last number, changes.
        If ddlFileStatus2.Text <> "" And txtNotes.Text <> "" And txtNextCallDate.Text <> "" Then
            btnAddNote.Enabled = True
        Else
            btnAddNote.Enabled = False
        End If
    End Sub
    Private Sub txtPromiseValue_EditValueChanged(sender As Object, e As EventArgs) Handles txtPromiseValue.EditValueChanged, txtPromiseDate.TextChanged
        ' A promise needs both an amount and a date before it can be added. Clearing either one
        ' disables the button again.
        If txtPromiseValue.Text <> "" And txtPromiseDate.Text <> "" Then
            btnAddPromise.Enabled = True
        Else
            btnAddPromise.Enabled = False
        End If
    End Sub
End Class
