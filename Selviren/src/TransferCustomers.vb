' Shows every customer with its group name in a grid, lets the user narrow the grid with its
' filters, and moves the rows left visible into the group chosen in a dropdown. On load, the
' groups fill the dropdown first, then the customers are bound to the grid and checked-list filter
' popups are set on chosen columns. The confirm button can first make an Excel backup, then logs
' the active filter and the target group. It then updates GroupId row by row, each update on its
' own connection, and counts the failures. Connection settings are read again from AyarServis on
' each call. Option Compare Text makes the field-name checks in the display-text handler
' case-insensitive.
Option Compare Text

Imports Model.Servis

Public Class TransferCustomers
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' FillGroups runs first so the dropdown has its first group selected before the grid appears.
    ''' If there are no groups, ddlGroup.SelectedItem stays Nothing, and the confirm handler's
    ''' logging line then throws into its outer Catch.
    ''' </summary>
    Private Sub SelectCustomers_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FillGroups()
        FillCustomers()
    End Sub

    Private Sub FillGroups()
        Dim config = AyarServis.SelvirenAyarlarınıOku()
        Dim connAs = New MySql.Data.MySqlClient.MySqlConnection("server=" & config.ServerIp & ";user=asistan;database=phonebook;port=" & config.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
        connAs.Open()
        Dim squery_get As String = "Select * From Groups Order By GroupName"
        Dim reader As MySql.Data.MySqlClient.MySqlDataReader = New MySql.Data.MySqlClient.MySqlCommand(squery_get, connAs).ExecuteReader()
        While reader.Read()
            ' Each row becomes a CmbItem that keeps both the shown name and the GroupId. The
            ' transfer later writes that GroupId through SelectedItem.Value. A NULL in either
            ' column makes CStr or CInt throw, and this method has no Try.
            ddlGroup.Properties.Items.Add(New CmbItem(CStr(reader("GroupName")), CInt(reader("GroupId"))))
        End While
        connAs.Close()
        ' Because of the ORDER BY, index 0 is the alphabetically first group name.
        If ddlGroup.Properties.Items.Count > 0 Then
            ddlGroup.SelectedIndex = 0
        End If
    End Sub

    Private Sub FillCustomers()
        Try
            Dim config = AyarServis.SelvirenAyarlarınıOku()

            Dim connAs = New MySql.Data.MySqlClient.MySqlConnection("server=" & config.ServerIp & ";user=asistan;database=phonebook;port=" & config.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
            ' The LEFT JOIN keeps customers whose GroupId matches no group, with GroupName NULL.
            ' RecId must stay in the list, because the transfer reads it from each grid row.
            Dim squery As String = "SELECT Customers.RecId,Customers.GroupId,Customers.FileNo,Customers.FileAccount,Customers.FileDate,Customers.FileType,Customers.FileStatus,Customers.FileStatus2,Customers.FileCloseDate,Customers.Phone0,Customers.Phone1,Customers.Phone2,Customers.Name0,Customers.SentSms,Customers.Phone3,Customers.Name3,Customers.Phone4,Customers.Name4,Customers.Phone5,Customers.Name5,Customers.CreatedDate,Customers.NextCallDate,Customers.LastCallDate,Customers.LastCallExt,Customers.Note,Customers.Note2,Customers.MessageCount,Customers.CallCount,Customers.PromiseDate,Customers.PromiseValue,Customers.PromiseAgent,Customers.Agent,Customers.Ssk,Customers.Total,Customers.City,Customers.Phone0Checked,Customers.UyapChecked,Customers.EsasNo,Customers.IcraDairesi,Customers.UyapCheckResult,Customers.UyapCheckedDate,Groups.GroupName,Customers.TcNo,Customers.BirthDate,Customers.FatherName,Customers.MotherName,Customers.AracAktif ,Customers.SgkAktif ,Customers.BagKurAktif ,Customers.EmekliAktif ,Customers.KamuSgkAktif,TebligatDurumu,TebligatTarihi,EkAlan1,EkAlan2,EkAlan3,FileCompany    FROM Customers Left Join Groups on Customers.GroupId=Groups.GroupId "
            Dim da As MySql.Data.MySqlClient.MySqlDataAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter(squery, connAs)
            Dim ds As New DataSet
            ' The adapter opens and closes the closed connection itself around the fill.
            da.Fill(ds)
            dgCustomers.DataSource = ds.Tables(0)
            ' loadFilter runs after binding, so the columns it looks up by field name match the
            ' bound table. A missing name returns Nothing and the resulting exception lands in the
            ' Catch below.
            loadFilter()
        Catch ex As Exception
            ex.ToString()
        End Try
    End Sub

    Private Sub loadFilter()
        dgvCustomers.Columns("GroupName").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvCustomers.Columns("FileDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvCustomers.Columns("FileStatus").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvCustomers.Columns("IcraDairesi").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvCustomers.Columns("FileType").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvCustomers.Columns("NextCallDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvCustomers.Columns("Agent").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvCustomers.Columns("CreatedDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvCustomers.Columns("LastCallDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvCustomers.Columns("FileStatus2").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvCustomers.Columns("PromiseDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvCustomers.Columns("City").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvCustomers.Columns("UyapCheckedDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        ' RotatedDate is not in the SELECT list, so it is the only column checked for Nothing
        ' before use.
        If dgvCustomers.Columns("RotatedDate") IsNot Nothing Then
            dgvCustomers.Columns("RotatedDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        End If
        dgvCustomers.Columns("TebligatDurumu").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        Try
            ' RowCount counts the rows the active filter leaves in the view, so the transfer works
            ' on what is on screen, not the whole table.
            If dgvCustomers.RowCount > 0 Then
                If MessageBox.Show("Ekrandaki Föyler ve Tüm kayıtlarını transfer etmek istediğinizden eminmisiniz.? Toplam Kayıt:" & dgvCustomers.RowCount, "Transfer Onayı", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Dim config = AyarServis.SelvirenAyarlarınıOku()
                    If config.AutoExcelBackup = True Then
                        ' The backup is taken before any row is changed.
                        frmMain.BackupToExcel("Transfer")
                    End If

                    Dim l = New Logger()
                    ' The filter expression is logged as the scope of the transfer. With no filter
                    ' it is empty and the count alone describes it.
                    l.WriteLog("Toplu Föy Transferi", "", "Transfer Edilen Kayıtlar :" & dgvCustomers.ActiveFilter.Expression & " Toplam Kayıt :" & dgvCustomers.RowCount)
                    LogDb("Toplu Föy Transferi", "Transfer Edilen Kayıtlar :" & dgvCustomers.ActiveFilter.Expression & " Transfer Edilen Kurum :" + ddlGroup.SelectedItem.ToString + " Toplam Kayıt :" & dgvCustomers.RowCount)
                    ' btnOk is never re-enabled, so the form runs the transfer once. btnCancel
                    ' comes back after the loop so the user can close the form.
                    btnOk.Enabled = False
                    btnCancel.Enabled = False
                    Dim hataliKayit As Integer = 0
                    For index = 0 To dgvCustomers.RowCount - 1
                        ' A failing update for one row is counted and the loop goes on. The
                        ' progress counter still advances for that row.
                        Try

                            Dim updateSql As String = "Update Customers Set GroupId=@GroupId Where RecId=@RecId;"
                            ' Each row gets a fresh connection that is opened and closed around
                            ' its single update.
                            Dim cmd = New MySql.Data.MySqlClient.MySqlCommand(updateSql, New MySql.Data.MySqlClient.MySqlConnection("server=" & config.ServerIp & ";user=asistan;database=phonebook;port=" & config.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5"))
                            ' The loop index is used as the row handle, so the RecId comes from
                            ' the index-th visible row in the current sort and filter.
                            cmd.Parameters.AddWithValue("@RecId", dgvCustomers.GetRowCellValue(index, "RecId"))
                            cmd.Parameters.AddWithValue("@GroupId", ddlGroup.SelectedItem.Value)
                            cmd.Connection.Open()
                            cmd.ExecuteNonQuery()
                            cmd.Connection.Close()
                        Catch ex As Exception
                            hataliKayit += 1
                        End Try
                        ' For example, after the third of ten rows the label reads "Transfer
                        ' Ediliyor : 3/10", whether that row succeeded or not.
                        lblInfo.Text = "Transfer Ediliyor : " & index + 1 & "/" & dgvCustomers.RowCount
                    Next
                    ' Only the count of failures is shown, not which rows failed.
                    If hataliKayit > 0 Then MessageBox.Show("Transfer edilemeyen kayıt : " & hataliKayit, "Hata", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    btnCancel.Enabled = True
                End If

            End If
        Catch ex As Exception
            ' This Catch covers failures outside the per-row Try, such as the backup, the logging,
            ' or a Nothing SelectedItem.
            MessageBox.Show(ex.ToString())
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' btnOk never sets DialogResult, so closing through this button is the only place the form
        ' reports a result.
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub


    ''' <summary>
    ''' Only the shown text changes and the bound values stay as stored. Convert.ToBoolean turns any
    ''' nonzero number into True, so a stored 1 shows "Evet" and 0 shows "Hayır".
    ''' </summary>
    Private Sub dgvCustomers_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles dgvCustomers.CustomColumnDisplayText
        If e.Column.FieldName = "UyapChecked" Then
            If Convert.ToBoolean(e.Value) = True Then
                e.DisplayText = "Evet"
            Else
                e.DisplayText = "Hayır"
            End If

        End If

        ' False shows an empty cell instead of a word, so only the positive flags stand out in
        ' these status columns.
        If e.Column.FieldName = "AracAktif" Then
            If Convert.ToBoolean(e.Value) = True Then
                e.DisplayText = "Var"
            Else
                e.DisplayText = ""
            End If
        End If

        If e.Column.FieldName = "SgkAktif" Then
            If Convert.ToBoolean(e.Value) = True Then
                e.DisplayText = "Aktif"
            Else
                e.DisplayText = ""
            End If
        End If

        If e.Column.FieldName = "BagKurAktif" Then
            If Convert.ToBoolean(e.Value) = True Then
                e.DisplayText = "Aktif"
            Else
                e.DisplayText = ""
            End If
        End If

        If e.Column.FieldName = "EmekliAktif" Then
            If Convert.ToBoolean(e.Value) = True Then
                e.DisplayText = "Aktif"
            Else
                e.DisplayText = ""
            End If
        End If

        If e.Column.FieldName = "KamuSgkAktif" Then
            If Convert.ToBoolean(e.Value) = True Then
                e.DisplayText = "Aktif"
            Else
                e.DisplayText = ""
            End If
        End If

        ' SentSms follows the same Evet/Hayır pair as UyapChecked, so both values stay visible.
        If e.Column.FieldName = "SentSms" Then
            If Convert.ToBoolean(e.Value) = True Then
                e.DisplayText = "Evet"
            Else
                e.DisplayText = "Hayır"
            End If

        End If
    End Sub
End Class
