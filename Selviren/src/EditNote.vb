' Shows one customer note from the MySQL phonebook database, decides whether the current agent may
' edit it, and writes the edited text back. Load reads the row for RecId, sets the editing
' controls, and copies the note's linked ids and creation date into public fields. The OK handler
' updates only the note text for the same RecId. OK and Cancel each set DialogResult before
' closing, so the caller must set RecId before showing the form and then read the result.
Option Compare Text
Imports Model.Sabit.Sabit
Imports EPPlus
Imports Servis
Imports Model.Dto.Config
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Columns
Imports MySql.Data.MySqlClient

Imports Serilog

Public Class EditNote
    ''' <summary>
    ''' The caller must set this before the form loads. Load reads a row only when it is positive,
    ''' and the OK handler updates the row with this id.
    ''' </summary>
    Friend RecId As Integer = 0
    ''' <summary>
    ''' These underscore fields are filled from the loaded row so the caller can read the note's
    ''' job, phone, creation date and message ids afterwards. Saving never writes them back.
    ''' </summary>
    Public _JobId As String = ""
    Public _Phone As String = ""
    Public _StartDate As DateTime = Nothing
    Public _TProviderId As String = ""
    Public _TmsgId As String = ""
    Public _VmsgId As String = ""
    Public _AmsgId As String = ""

    Private Sub EditNote_Load(sender As Object, e As EventArgs) Handles Me.Load
        If RecId > 0 Then
            Try
                Dim config = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                Dim constr As String = "server=" & config.ServerIp & ";user=asistan;database=phonebook;port=" & config.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5"
                Using con As New MySqlConnection(constr)
                Dim sqlQuery As String = "Select * from CustomerNotes Where RecId=@RecId"
                Dim cmd As New MySqlCommand(sqlQuery, con)
                cmd.Parameters.AddWithValue("@RecId", RecId)

                con.Open()
                Dim reader As MySqlDataReader = cmd.ExecuteReader
                If reader.Read Then
                    ' Any nonzero NoteType makes the note read-only, whoever opens it. Only type 0
                    ' notes can become editable.
                    If reader.Item("NoteType") <> 0 Then
                        btnOk.Enabled = False
                        txtNotes.Enabled = False
                    Else
                        ' Under Option Compare Text this equality ignores case. The note is
                        ' editable when its AgentNumber matches the current agent or the editor
                        ' flag is the string "True". A null AgentNumber becomes "", so in that
                        ' case only editors can change it.
                        If publicitems.ChkNullString(reader.Item("AgentNumber"), "") = publicitems.AgentNumber Or publicitems.IsEditor = "True" Then
                            btnOk.Enabled = True
                            txtNotes.Enabled = True
                        Else
                            btnOk.Enabled = False
                            txtNotes.Enabled = False
                        End If
                    End If
                    txtNotes.Text = publicitems.ChkEmptyString(reader.Item("Note"), "")
                    _JobId = publicitems.ChkNullEmptyString(reader.Item("JobId"), "")
                    _Phone = publicitems.ChkNullEmptyString(reader.Item("Phone"), "")
                    _TProviderId = publicitems.ChkNullEmptyString(reader.Item("TProviderId"), "")
                    _TmsgId = publicitems.ChkNullEmptyString(reader.Item("TmsgId"), "")
                    _VmsgId = publicitems.ChkNullEmptyString(reader.Item("VmsgId"), "")
                    _AmsgId = publicitems.ChkNullEmptyString(reader.Item("AmsgId"), "")
                    _StartDate = publicitems.ChkNullDate(reader.Item("CreatedDate"))
                    ' The SMS info button appears only when the stored note text begins with the
                    ' SMS-sent prefix.
                    If publicitems.ChkEmptyString(reader.Item("Note"), "").StartsWith("SMS Gönderildi -") = True Then
                        btnSmsInfo.Visible = True
                    Else
                        btnSmsInfo.Visible = False
                    End If
                End If
                con.Close()
                End Using
            Catch ex As Exception
                ' A connection failure is recognised from the exception message and reported with
                ' the configured server IP. Any other error shows the full exception text.
                If ex.Message.Contains("Unable to connect") Then
                    Dim config = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                    MessageBox.Show("Sunucuya ile bağlantı kurulamadı. Sunucu Ip Adresi : " & config.ServerIp, "Bağlantı Başarısız")
                Else
                    MessageBox.Show(ex.ToString(), "Hata")
                End If
            End Try

        End If
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        Try
            Application.DoEvents()
            Dim config = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
            Dim constr As String = "server=" & config.ServerIp & ";user=asistan;database=phonebook;port=" & config.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5"
            Using con As New MySqlConnection(constr)
            ' Only the Note column changes. Every other value read at load stays as stored.
            Dim SqlQuery As String = "Update CustomerNotes Set Note=@Note Where RecId=@RecId; "
            Dim cmd As New MySqlCommand(SqlQuery, con)
            cmd.Parameters.AddWithValue("@Note", txtNotes.Text)
            cmd.Parameters.AddWithValue("@RecId", RecId)
            ' The note text is logged before and after the update. If the update throws, only this
            ' first entry is written and the handler shows the exception instead of closing.
            Log.Information("Not güncelleniyor. RecId : {RecId} Not : {Not}", RecId, txtNotes.Text)
            con.Open()
            cmd.ExecuteNonQuery()
            con.Close()
            End Using
            Log.Information("Not güncellendi. RecId : {RecId} Not : {Not}", RecId, txtNotes.Text)
            ' DialogResult is set before closing so that a caller using ShowDialog can tell a save
            ' (OK) from a cancel.
            Me.DialogResult = DialogResult.OK
            Me.Close()
            Me.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

    End Sub

 
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btnSmsInfo_Click(sender As Object, e As EventArgs) Handles btnSmsInfo.Click
        If txtNotes.Text.StartsWith("SMS Gönderildi - TCKN") = True Then
        Else
            If txtNotes.Text.StartsWith("SMS Gönderildi -") = True Then
            End If

        End If
    End Sub
End Class
