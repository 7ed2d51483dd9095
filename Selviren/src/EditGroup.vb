Imports MySql.Data.MySqlClient

''' <summary>
''' Edits the name of one phonebook Groups row, or creates a new group, and closes with OK once the
''' row is written.
''' </summary>
Public Class EditGroup
    ''' <summary>
    ''' Zero means a new group that is inserted on save; a positive value loads and renames that
    ''' Groups row.
    ''' </summary>
    Public Id As Integer = 0

    Private Sub EditGroup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        bind()
    End Sub

    ''' <summary>
    ''' Only an existing group is read; with Id 0 the name box stays empty for a new entry.
    ''' </summary>
    Private Sub bind()
        If Id > 0 Then
            Dim uygulamaconfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku
            Dim baglan = New MySqlConnection("server=" & uygulamaconfig.ServerIp & ";user=asistan;database=phonebook;port=" & uygulamaconfig.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
            Dim cmd = New MySqlCommand("Select GroupName FROM Groups Where GroupId=@GroupId", baglan)
            cmd.Parameters.AddWithValue("@GroupId", Id)
            baglan.Open()
            ' A missing row or a NULL name gives an empty box.
            txtName.Text = ChkNullString(cmd.ExecuteScalar, "")
            baglan.Close()
        End If
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        If txtName.Text.Trim = "" Then
            MessageBox.Show("Lütfen tüm alanları doldurunuz.")
            Exit Sub
        End If
        Try
            Dim uygulamaconfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku
            Dim baglan = New MySqlConnection("server=" & uygulamaconfig.ServerIp & ";user=asistan;database=phonebook;port=" & uygulamaconfig.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
            Dim sorgu As String = "INSERT INTO Groups(GroupName) Values(@GroupName)"
            ' Id 0 keeps the insert, so the database assigns the new GroupId.
            If Id > 0 Then
                sorgu = "Update Groups set GroupName=@GroupName Where GroupId=@GroupId"
            End If
            Dim cmd = New MySqlCommand(sorgu, baglan)
            cmd.Parameters.AddWithValue("@GroupName", txtName.Text.Trim)
            ' This parameter is always added; the insert statement simply leaves it unused.
            cmd.Parameters.AddWithValue("@GroupId", Id)
            baglan.Open()
            cmd.ExecuteNonQuery()
            baglan.Close()
            DialogResult = DialogResult.OK
            Close()
        Catch ex As Exception
            ' Any failure shows the full exception and keeps the form open with the typed name.
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub
End Class
