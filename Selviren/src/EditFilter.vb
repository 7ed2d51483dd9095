Public Class EditFilter

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        ' The caller saves the grid layout under this name, so an empty name is not accepted.
        If txtName.Text.Trim = "" Then
            MessageBox.Show("Lütfen tüm alanları doldurunuz.")
            Exit Sub
        End If
        txtName.Text = txtName.Text.Trim
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub
End Class
