Public Class SendGsmByTc

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        ' Each checked operator is queried for every row, so at least one is needed.
        If Not chkTurkcell.Checked And Not chkVodafone.Checked And Not chkAvea.Checked Then
            MessageBox.Show("Lütfen Operatör Seçiniz", "Uyarı")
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
