' Lists customers joined to their groups in a grid and closes with OK or Cancel, keeping a
' separate column layout in the registry for each campaign type. On load, the saved layout is
' restored first. Customers are then read from the MySQL phonebook database and bound to the grid,
' and chosen columns get checked-list filter popups. On close, the layout is written back under
' the same key. Option Compare Text makes the = string comparisons in this file case-insensitive,
' including the FieldName checks in the display-text handler.
Option Compare Text

Public Class SelectCustomers
    ''' <summary>
    ''' Becomes the last segment of the registry layout key, so each campaign type keeps its own
    ''' column layout; the default is "M". Set it before the form loads, since LoadLayout reads it
    ''' then and SaveLayout reads it again on close.
    ''' </summary>
    Public CampainType As String = "M"

    Sub New()

        InitializeComponent()
    End Sub

    Private Sub SaveLayout()
        ' With _Version "5" and CampainType "M" the key is
        ' HKEY_CURRENT_USER\Software\selvirenv5\Layout\MusteriSecM. LoadLayout must build the
        ' identical string, or a saved layout will not be found.
        dgvCustomers.SaveLayoutToRegistry("HKEY_CURRENT_USER\Software\selvirenv" & publicitems._Version & "\Layout\MusteriSec" & CampainType)
    End Sub
    Private Sub LoadLayout()
        dgvCustomers.RestoreLayoutFromRegistry("HKEY_CURRENT_USER\Software\selvirenv" & publicitems._Version & "\Layout\MusteriSec" & CampainType)
    End Sub
    Private Sub SelectCustomers_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Both buttons call Close, so this runs on either path and the layout is saved whether the
        ' dialog ends in OK or Cancel.
        SaveLayout()
    End Sub

    Private Sub EditIvr_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The layout is restored before the data is bound.
        LoadLayout()
        FillCustomers()
    End Sub
    Private Sub FillCustomers()

        Try

            ' The stored settings supply the server address and port used in the connection string
            ' below.
            Dim config = Model.Servis.AyarServis.SelvirenAyarlarınıOku()

            Dim MySqlConnection = New MySql.Data.MySqlClient.MySqlConnection("server=" & config.ServerIp & ";user=asistan;database=phonebook;port=" & config.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")

            Dim Sqldep As String

            ' There is no WHERE clause, so all rows are fetched. The inner join drops customers
            ' whose GroupId has no row in Groups. RecId is selected twice, the second time aliased
            ' CustomerId, so each row carries the id under both names.
            Sqldep = "SELECT Customers.RecId, Customers.RotatedDate,RecId  CustomerId,Customers.GroupId,Customers.FileNo,Customers.FileAccount,Customers.FileDate,Customers.FileType,Customers.FileStatus,Customers.FileStatus2,Customers.FileCloseDate,Customers.Phone0,Customers.Phone1,Customers.Phone2,Customers.Name0,Customers.SentSms,Customers.Phone3,Customers.Name3,Customers.Phone4,Customers.Name4,Customers.Phone5,Customers.Name5,Customers.CreatedDate,Customers.NextCallDate,Customers.LastCallDate,Customers.LastCallExt,Customers.Note,Customers.Note2,Customers.MessageCount,Customers.CallCount,Customers.PromiseDate,Customers.PromiseValue,Customers.PromiseAgent,Customers.Agent,Customers.Ssk,Customers.Total,Customers.City,Customers.Phone0Checked,Customers.UyapChecked,Customers.EsasNo,Customers.IcraDairesi,Customers.UyapCheckResult,Customers.UyapCheckedDate,Groups.GroupName,Customers.TcNo,Customers.BirthDate,Customers.FatherName,Customers.MotherName,Customers.AracAktif ,Customers.SgkAktif ,Customers.BagKurAktif ,Customers.EmekliAktif ,Customers.KamuSgkAktif,TebligatDurumu,TebligatTarihi,EkAlan1,EkAlan2,EkAlan3,FileCompany   " & _
                   " FROM Customers Inner Join Groups on Customers.GroupId=Groups.GroupId "

            Dim MySqlDataAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter(Sqldep, MySqlConnection)
            ' CommandTimeout is counted in seconds. It is separate from the 60-second Connection
            ' Timeout in the connection string, which only bounds opening the connection.
            MySqlDataAdapter.SelectCommand.CommandTimeout = 60000


            Dim objDaSet As New DataSet
            ' Fill opens the connection itself when it is closed and closes it again afterwards,
            ' so no explicit Open is needed.
            MySqlDataAdapter.Fill(objDaSet)

            dgCustomers.DataSource = objDaSet.Tables(0)
            ' Called only after binding, because columns are looked up by field name. Any
            ' exception it raises ends up in the Catch below, just as a failed query does.
            loadFilter()


        Catch ex As Exception
            ex.ToString()

        End Try

    End Sub
    Private Sub loadFilter()

        ' Each name here must match a field returned by the SELECT in FillCustomers. CheckedList
        ' lets the filter popup pick several distinct values at once.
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
        dgvCustomers.Columns("RotatedDate").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
        dgvCustomers.Columns("TebligatDurumu").OptionsFilter.FilterPopupMode = DevExpress.XtraGrid.Columns.FilterPopupMode.CheckedList
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        ' Setting DialogResult tells a ShowDialog caller which button ended the dialog. Close then
        ' fires FormClosed, which saves the layout.
        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub


    Private Sub dgvCustomers_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles dgvCustomers.CustomColumnDisplayText
        ' Only the shown text changes, not the cell value. UyapChecked and SentSms show "Evet" for
        ' true and "Hayır" otherwise. The other flags show a word only when true and a blank cell
        ' otherwise.
        If e.Column.FieldName = "UyapChecked" Then
            If Convert.ToBoolean(e.Value) = True Then
                e.DisplayText = "Evet"
            Else
                e.DisplayText = "Hayır"
            End If

        End If

        ' When false the cell is left empty, so only set flags stand out.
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


        If e.Column.FieldName = "SentSms" Then
            If Convert.ToBoolean(e.Value) = True Then
                e.DisplayText = "Evet"
            Else
                e.DisplayText = "Hayır"
            End If

        End If

    End Sub
End Class
