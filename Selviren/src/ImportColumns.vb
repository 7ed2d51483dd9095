' Lists the columns of a caller-supplied table as checked items and keeps the rotate button
' enabled only while at least one item is checked. tblColumns must be assigned before the form
' loads, because the Load handler reads it.
Option Compare Text
Imports DevExpress.XtraEditors.Controls
Public Class ImportColumns
    Public tblColumns As DataTable
    Sub New()
        InitializeComponent()

    End Sub
    Private Sub EditCustomer_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        For Each col As DataColumn In tblColumns.Columns
            ' Leaves out the three named columns. Option Compare Text makes this match ignore
            ' case, so "SIL" is excluded too.
            If Not (col.ColumnName = "Kurum Adı" Or col.ColumnName = "Föy No" Or col.ColumnName = "sil") Then
                lstColumns.Items.Add(col.ColumnName, CheckState.Checked, True)
            End If
        Next

    End Sub
    Private Sub chkAll_CheckedChanged(sender As Object, e As EventArgs) Handles chkAll.CheckedChanged
        For Each item As CheckedListBoxItem In lstColumns.Items
            If chkAll.Checked Then
                item.CheckState = System.Windows.Forms.CheckState.Checked
            Else
                item.CheckState = System.Windows.Forms.CheckState.Unchecked
            End If
        Next
        ' Checking all enables the button, and clearing all disables it, since no items remain
        ' checked.
        If chkAll.Checked Then
            btnRotate.Enabled = True
        Else
            btnRotate.Enabled = False
        End If
    End Sub
    Private Sub lstColumns_ItemCheck(sender As Object, e As DevExpress.XtraEditors.Controls.ItemCheckEventArgs) Handles lstColumns.ItemCheck
        If lstColumns.CheckedItems.Count > 0 Then
            btnRotate.Enabled = True
        Else
            btnRotate.Enabled = False
        End If
    End Sub
    Private Sub btnRotate_Click(sender As Object, e As EventArgs) Handles btnRotate.Click
    End Sub
End Class
