' Saves, deletes and restores named layouts of the dgvCustomers grid, each kept as an XML file
' under layout\<_Version>\Musteri\ and named after its cmbCustomerLayout item. Choosing an item
' loads its file, the update button overwrites that file with the current grid layout, and delete
' removes both the file and the item.
Option Compare Text
Imports DevExpress.XtraEditors.ViewInfo
Imports DevExpress.XtraEditors.Drawing
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraTab.Drawing
Imports DevExpress.XtraTab.ViewInfo
Imports DevExpress.XtraEditors
Imports Selviren.Iletisim
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports System.IO
Imports DevExpress.XtraGrid


Partial Public Class frmMain
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub btnUpdateCustomerLayout_Click(sender As Object, e As EventArgs) Handles btnUpdateCustomerLayout.Click
        ' This overwrites the file of whichever item is selected, and creates it if it does not
        ' exist yet.
        dgvCustomers.SaveLayoutToXml(Application.StartupPath + "\layout\" & _Version & "\Musteri\" & cmbCustomerLayout.SelectedItem & ".xml")
    End Sub

    Private Sub btnDeleteCustomerLayout_Click(sender As Object, e As EventArgs) Handles btnDeleteCustomerLayout.Click
        ' Option Compare Text makes this check case-insensitive, so "Son Görünüm" is protected
        ' whatever its casing.
        If cmbCustomerLayout.SelectedItem = "Son Görünüm" Then
            MessageBox.Show("Bu görünümü silemezsiniz.", "Bilgi")
            Exit Sub
        End If
        If MessageBox.Show("'" & cmbCustomerLayout.SelectedItem & "' görünüm dosyasını silmek istediğinizden eminmisiniz?", "Onay", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            File.Delete(Application.StartupPath + "\layout\" & _Version & "\Musteri\" & cmbCustomerLayout.SelectedItem & ".xml")
            cmbCustomerLayout.Properties.Items.Remove(cmbCustomerLayout.SelectedItem)
            ' Resetting to index 0 raises SelectedIndexChanged, which loads the first item's
            ' layout into the grid.
            cmbCustomerLayout.SelectedIndex = 0
        End If
    End Sub

    Private Sub cmbCustomerLayout_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCustomerLayout.SelectedIndexChanged
        Try
            ' A missing or unreadable file is ignored, and the grid keeps the layout it already
            ' has.
            dgvCustomers.RestoreLayoutFromXml(Application.StartupPath + "\layout\" & _Version & "\Musteri\" & cmbCustomerLayout.SelectedItem & ".xml")
        Catch ex As Exception
        End Try
    End Sub

    Private Delegate Sub UpdateLabelDelegate(message As String)

End Class
