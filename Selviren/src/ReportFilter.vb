Public Class ReportFilter

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        ' The report runs from 00:00:00 on the start day to 23:59:59 on the end day, so both
        ' dates are needed.
        If txtStartDate.Text = "" Or txtEndDate.Text = "" Then
            MessageBox.Show("Lütfen tüm alanları doldurunuz.")
            Exit Sub
        End If
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub
End Class
