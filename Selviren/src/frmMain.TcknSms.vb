' Loads customers with a non-empty TcNo from the MySQL phonebook database into the Tckn SMS grid,
' shows its flag columns as Turkish labels, and sends a bulk Tckn SMS to the rows the grid
' currently shows. FillTcknSmsCustomers is the single loader. The refresh button, a confirmed
' customer edit and the empty-grid branch of sending all call it, and it also sets whether sending
' is enabled. Sending first checks the campaign and account settings. It then fills the shared
' dTckn table with one personalized row per valid TcNo and starts DoTckn on a new thread. Under
' Option Compare Text, the string comparisons below ignore case.
Option Compare Text

Imports System.Threading
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports Model.Dto.Config
Imports Model.Servis
Imports MySql.Data.MySqlClient
Imports Serilog
Imports Serilog.Filters
Imports Renci.SshNet
Imports Asterisk.NET.Manager
Imports DevExpress.XtraBars.Docking2010.Views

Partial Public Class frmMain
    Inherits DevExpress.XtraEditors.XtraForm

    Private WithEvents dgTcknSms As DevExpress.XtraGrid.GridControl

    ''' <summary>
    ''' Rebuilt from scratch on every confirmed send and filled before the DoTckn thread starts; a
    ''' later send replaces the reference instead of clearing the old table.
    ''' </summary>
    Dim dTckn As DataTable

#Region "Tckn Sms"


    ''' <summary>
    ''' Server address and port are read from the application settings on each call, so a changed
    ''' configuration is used on the next reload. A failure before binding shows the full exception
    ''' text and leaves the grid and send button as they were.
    ''' </summary>
    Private Sub FillTcknSmsCustomers()
        Try
            Dim ucfg As UygulamaConfig = AyarServis.SelvirenAyarlarınıOku()
            Dim sq As New MySqlConnection("server=" & ucfg.ServerIp & ";user=asistan;database=phonebook;port=" & ucfg.SqlServerPort & ";Connection Timeout=60000;password=YOUR_DB_PASSWORD;Character Set=latin5")
            ' IFNULL turns NULL into an empty string, so one comparison drops both NULL and empty
            ' TcNo values. The left join keeps customers without a matching group, whose GroupName
            ' is then null.
            Dim sql As String = "SELECT Customers.RecId,Customers.GroupId,Customers.FileNo,Customers.FileAccount,Customers.FileDate,Customers.FileType,Customers.FileStatus,Customers.FileStatus2,Customers.FileCloseDate,Customers.Phone0,Customers.Phone1,Customers.Phone2,Customers.Name0,Customers.SentSms,Customers.Phone3,Customers.Name3,Customers.Phone4,Customers.Name4,Customers.Phone5,Customers.Name5,Customers.CreatedDate,Customers.NextCallDate,Customers.LastCallDate,Customers.LastCallExt,Customers.Note,Customers.Note2,Customers.MessageCount,Customers.CallCount,Customers.PromiseDate,Customers.PromiseValue,Customers.PromiseAgent,Customers.Agent,Customers.Ssk,Customers.Total,Customers.City,Customers.Phone0Checked,Customers.UyapChecked,Customers.EsasNo,Customers.IcraDairesi,Customers.UyapCheckResult,Customers.UyapCheckedDate,Groups.GroupName,Customers.TcNo,Customers.BirthDate,Customers.FatherName,Customers.MotherName,Customers.AracAktif ,Customers.SgkAktif ,Customers.BagKurAktif ,Customers.EmekliAktif ,Customers.KamuSgkAktif,Customers.RotatedDate,TebligatDurumu,TebligatTarihi,EkAlan1,EkAlan2,EkAlan3,FileCompany,LastTcknSmsDate    FROM Customers Left Join Groups on Customers.GroupId=Groups.GroupId  where IFNULL(TcNo,'')<>'' "


            Dim SqlDa As New MySqlDataAdapter(sql, sq)
            ' The command timeout is in seconds and is set to the same figure as the connection
            ' timeout.
            SqlDa.SelectCommand.CommandTimeout = 60000
            Dim ds As New DataSet
            SqlDa.Fill(ds)


            ' Fill puts the single SELECT result in the first table of the DataSet, which becomes
            ' the grid source.
            dgTcknSms.DataSource = ds.Tables(0)
            ' The send button is enabled only while at least one row is shown; with zero rows it
            ' is disabled.
            If dgTcknSms.Views(0).RowCount > 0 Then
                btnSendTcknSms.Enabled = True
            Else
                btnSendTcknSms.Enabled = False
            End If

        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Mesaj")
        End Try
    End Sub

    Private Sub btnTcknSmsSettings_Click(sender As Object, e As EventArgs) Handles btnTcknSmsSettings.Click
        Dim frm As New EditTcknSmsSettings
        frm.ShowDialog()
        ' Settings are reloaded once the dialog closes, whichever button closed it.
        LoadSettings()

    End Sub


    ''' <summary>
    ''' Only the displayed text changes; the cell values are unchanged. UyapChecked and SentSms show
    ''' a yes/no pair. The activity flags show a label only when true and stay blank when false, so
    ''' only positive entries stand out.
    ''' </summary>
    Private Sub dgvTcknSms_CustomColumnDisplayText(sender As Object, e As CustomColumnDisplayTextEventArgs) Handles dgvTcknSms.CustomColumnDisplayText

        If e.Column.FieldName = "UyapChecked" Then
            If Convert.ToBoolean(e.Value) Then
                e.DisplayText = "Evet"
            Else
                e.DisplayText = "Hayır"
            End If
        End If

        If e.Column.FieldName = "AracAktif" Then
            If Convert.ToBoolean(e.Value) Then
                e.DisplayText = "Var"
            Else
                e.DisplayText = ""
            End If
        End If
        If e.Column.FieldName = "SgkAktif" Then
            If Convert.ToBoolean(e.Value) Then
                e.DisplayText = "Aktif"
            Else
                e.DisplayText = ""
            End If
        End If

        If e.Column.FieldName = "BagKurAktif" Then
            If Convert.ToBoolean(e.Value) Then
                e.DisplayText = "Aktif"
            Else
                e.DisplayText = ""
            End If
        End If
        If e.Column.FieldName = "EmekliAktif" Then
            If Convert.ToBoolean(e.Value) Then
                e.DisplayText = "Aktif"
            Else
                e.DisplayText = ""
            End If
        End If
        If e.Column.FieldName = "KamuSgkAktif" Then
            If Convert.ToBoolean(e.Value) Then
                e.DisplayText = "Aktif"
            Else
                e.DisplayText = ""
            End If
        End If


        If e.Column.FieldName = "SentSms" Then
            If Convert.ToBoolean(e.Value) Then
                e.DisplayText = "Evet"
            Else
                e.DisplayText = "Hayır"
            End If
        End If

    End Sub

    ''' <summary>
    ''' The editor opens only when the double-click hits a row or a row cell, so double-clicks on
    ''' headers or empty space do nothing.
    ''' </summary>
    Private Sub dgvTcknSms_DoubleClick(sender As Object, e As EventArgs) Handles dgvTcknSms.DoubleClick
        Dim currentGridView As GridView = CType(sender, GridView)
        Dim rowhandle As Integer = currentGridView.FocusedRowHandle
        Dim Id As Integer = CType(currentGridView.GetRowCellValue(rowhandle, "RecId"), Integer)
        Dim info As ViewInfo.GridHitInfo = currentGridView.CalcHitInfo(currentGridView.GridControl.PointToClient(MousePosition))
        If info.InRow OrElse info.InRowCell Then
            Dim CurrentCustomer As EditCustomer1 =
                    New EditCustomer1() With {
                        .Id = Id
                    }
            CurrentCustomer.btnCancel.Text = "Kapat"
            CurrentCustomer.btnCancel.Tag = Id
            CurrentCustomer.Icon = Icon

            CurrentCustomer.LoadCustomer()
            ' Only an OK result reloads the whole grid behind a wait form; closing the editor any
            ' other way keeps the current rows.
            If CurrentCustomer.ShowDialog() = DialogResult.OK Then
                Dim CustomerWait As New WaitForm
                CustomerWait.Show()
                CustomerWait.lblmsg.Text = "Müşteriler Yükleniyor."
                FillTcknSmsCustomers()
                CustomerWait.Close()
            End If
        End If
    End Sub

    Private Sub btnEditTcknSms_Click(sender As Object, e As EventArgs) Handles btnEditTcknSms.Click
        Dim frmTcknSmsEdit As New EditTcknSmsTemplate
        frmTcknSmsEdit.ShowDialog()
    End Sub

    Private Sub btnRefreshTcknSms_Click(sender As Object, e As EventArgs) Handles btnRefreshTcknSms.Click
        FillTcknSmsCustomers()
    End Sub

    Private Sub btnSendTcknSms_Click(sender As Object, e As EventArgs) Handles btnSendTcknSms.Click
        ' Sending is refused only when no provider is chosen and all three operator campaign ids
        ' are empty; a non-zero provider or any one campaign id lets it through.
        If TcknProviderId = 0 And TcknTurkcellCid = "" And TcknVodafoneCid = "" And TcknAveaCid = "" Then
            MessageBox.Show("Tckn Sms gönderimi yapmak için önce kampanya oluşturmanız gerekir.", "Tckn Sms Gönder", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' For provider 1, sending is blocked when either the user name or the password is
        ' empty.
        If TcknProviderId = 1 And (TcknSmsUserName = "" Or TcknSmsPassword = "") Then
            MessageBox.Show("Tckn Sms gönderimi yapmak için önce hasap tanımlamanız gerekiyor.", "Tckn Sms Gönder", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' RowCount counts the rows left visible by the active filter, so filtering the grid
        ' narrows the recipients.
        If dgvTcknSms.RowCount > 0 Then
            Dim frmTcknSms As New SendTcknSms
            frmTcknSms.lblMsg.Text = "Toplam : " & dgvTcknSms.RowCount & " Tckn SMS gönderilecek."
            If frmTcknSms.ShowDialog = DialogResult.OK Then
                ' The log records the visible row count and the filter expression, not the number
                ' of rows that pass the TcNo check below. The logged total can therefore be larger
                ' than the number queued.
                LogDb("Toplu TcknSms Gönderme", "Toplu TcknSms Gönderildi - Gönderilen Toplam Sms: " & dgvTcknSms.RowCount & " TcknSms Gönderilen Kayıtlar :" & dgvTcknSms.ActiveFilter.Expression)
                dTckn = New DataTable
                dTckn.Columns.Add("RecId", GetType(Integer))
                dTckn.Columns.Add("FileAccount", GetType(String))


                dTckn.Columns.Add("TcNo", GetType(String))

                dTckn.Columns.Add("Message", GetType(String))

                ' Row handles 0 to RowCount-1 walk the visible rows in display order. The [FileNo]
                ' and [Name] placeholders are filled per row, and under Option Compare Text
                ' Replace also matches them regardless of case.
                For e1 As Integer = 0 To dgvTcknSms.RowCount - 1
                    Dim RecId As String = dgvTcknSms.GetRowCellValue(e1, "RecId")
                    Dim FileAccount As String = ChkNothingAndDbnull(dgvTcknSms.GetRowCellValue(e1, "FileAccount"), "")
                    Dim TcNo As String = ChkNothingAndDbnull(dgvTcknSms.GetRowCellValue(e1, "TcNo"), "")
                    Dim FileNo = ChkNothingAndDbnull(dgvTcknSms.GetRowCellValue(e1, "FileNo"), "")
                    Dim name = ChkNothingAndDbnull(dgvTcknSms.GetRowCellValue(e1, "Name0"), "")
                    Dim message As String = Replace(Replace(frmTcknSms.txtMessage.Text, "[FileNo]", FileNo), "[Name]", name)
                    ' A row is queued only if its trimmed TcNo is exactly 11 characters long;
                    ' other rows are skipped without a message. Example: " 12345678901 " trims to
                    ' 11 characters and is kept, though the untrimmed value is what gets stored.
                    If TcNo.Trim <> "" AndAlso TcNo.Trim.Length = 11 Then
                        dTckn.Rows.Add(RecId, FileAccount, TcNo, message)
                    End If
                Next
                If dTckn.Rows.Count > 0 Then
                    ' The handler returns right after starting DoTckn on its own thread.
                    Dim tr As New Thread(AddressOf DoTckn)
                    tr.Start()
                Else
                    MessageBox.Show("Tckn Sms gönderilecek kayıt bulunamadı.", "Tckn Sms Gönder", MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If


            End If

            ' Focus returns to the tab menu whether the dialog was confirmed or not.
            tabMenu.Focus()
        Else
            ' With no visible rows the grid is reloaded, which also re-evaluates the send button.
            MessageBox.Show("Tckn Sms gönderilecek kayıt bulunamadı.", "Tckn Sms Gönder", MessageBoxButtons.OK, MessageBoxIcon.Information)
            FillTcknSmsCustomers()
        End If
    End Sub
#End Region
End Class
