' Adds the form's grid-to-Excel export handler and the setup and teardown of its Asterisk Manager
' connection. One context-menu click handler reads which grid view has focus and asks for a target
' file. It then adjusts that view's print options, picks an export mode from the row count and
' writes an .xlsx file. For views with edit, delete or report button columns, it hides those
' columns during the export and shows them again afterwards. InitAsteriskManager stores a
' logged-in connection in the shared manager field and routes call detail record events to
' cdr_Event, and CloseAsteriskManager logs off and clears that same field, so it belongs after
' InitAsteriskManager. Option Compare Text makes the handler's view-name comparisons
' case-insensitive.
Option Compare Text
Imports Asterisk.NET.Manager
Imports Asterisk.NET.Manager.Action
Imports Asterisk.NET.Manager.Event
Imports DevExpress.Export
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports Model.Dto.Config
Imports Model.Entity
Imports Model.Servis
Imports Modul
Imports Servis

Partial Public Class frmMain
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Grid views and the group grid's button columns, declared WithEvents; dgvLogs is private to
    ''' the form, while the others are visible to the whole assembly.
    ''' </summary>
    Private WithEvents dgvLogs As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents dgvGroups As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colEditGroup As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDeleteGroup As DevExpress.XtraGrid.Columns.GridColumn

#Region "Değişkenler"
    ''' <summary>
    ''' Connection shared by InitAsteriskManager and CloseAsteriskManager; it is Nothing until
    ''' InitAsteriskManager constructs it and is reset to Nothing by CloseAsteriskManager.
    ''' </summary>
    Dim manager As ManagerConnection

#End Region

#Region "Metotlar"
    ''' <summary>
    ''' sender is typed Object, so sender.sourcecontrol.focusedview.Name is resolved late-bound at
    ''' run time and needs sender to expose that chain. The name is re-read for each ElseIf in
    ''' order. A focused view whose name matches no branch causes nothing to happen.
    ''' </summary>
    Private Sub cntMenu_Click(sender As Object, e As EventArgs) Handles cntMenu.Click
        If sender.sourcecontrol.focusedview.Name = "dgvExtensions" Then
            ' The suggested name joins a label with today's date as dd.MM.yyyy, so day 5 of month
            ' 3 appears as 05.03 followed by the four-digit year, then .xlsx.
            Dim dosya As New SaveFileDialog With {.Title = "Kaydet", .DefaultExt = "xlsx", .FileName = "Dahili Listesi " & Date.Now.ToString("dd.MM.yyyy") & ".xlsx", .Filter = "XLSX Dosyaları (*.xlsx)|*.xlsx"}

            ' Cancelling the dialog skips the export entirely, so no file is written and no grid
            ' setting is touched.
            If dosya.ShowDialog() = DialogResult.OK Then
                ' Lets pending window messages, such as repainting the area behind the closed
                ' dialog, run before the export occupies the UI thread.
                Application.DoEvents()

                ' Hidden so the edit and delete button columns do not become columns in the sheet;
                ' the Finally below makes them visible again.
                colEditExtension.Visible = False
                colDeleteExtension.Visible = False

                ' These print options are not restored afterwards, so later prints or exports of
                ' this view keep them.
                dgvExtensions.OptionsPrint.ExpandAllDetails = True
                dgvExtensions.OptionsPrint.PrintFooter = False
                dgvExtensions.OptionsPrint.UsePrintStyles = False
                dgvExtensions.OptionsPrint.AutoWidth = False

                ' Rows above 65000 select DataAware export and anything else selects WYSIWYG, so
                ' 65000 rows gives WYSIWYG and 65001 gives DataAware.
                If dgvExtensions.RowCount > 65000 Then
                    ' ExportSettings.DefaultExportType is a process-wide DevExpress setting, so
                    ' the mode chosen here stays in effect for any other export until it is set
                    ' again.
                    ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware
                Else
                    ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG
                End If

                ' The Finally restores the button columns even when ExportToXlsx throws, for
                ' example on a locked file; the exception still propagates out of the handler.
                Try
                    dgvExtensions.ExportToXlsx(dosya.FileName)
                Finally
                    colEditExtension.Visible = True
                    colDeleteExtension.Visible = True
                End Try
            End If


        ElseIf sender.sourcecontrol.focusedview.Name = "dgvGroups" Then
            ' Same steps as the extension branch, for the group view and its edit and delete
            ' columns.
            Dim dosya As New SaveFileDialog With {.Title = "Kaydet", .DefaultExt = "xlsx", .FileName = "Kurumlar " & Date.Now.ToString("dd.MM.yyyy") & ".xlsx", .Filter = "XLSX Dosyaları (*.xlsx)|*.xlsx"}

            If dosya.ShowDialog() = DialogResult.OK Then
                Application.DoEvents()

                colEditGroup.Visible = False
                colDeleteGroup.Visible = False

                dgvGroups.OptionsPrint.ExpandAllDetails = True
                dgvGroups.OptionsPrint.PrintFooter = False
                dgvGroups.OptionsPrint.UsePrintStyles = False
                dgvGroups.OptionsPrint.AutoWidth = False

                If dgvGroups.RowCount > 65000 Then
                    ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware
                Else
                    ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG
                End If

                Try
                    dgvGroups.ExportToXlsx(dosya.FileName)
                Finally
                    colEditGroup.Visible = True
                    colDeleteGroup.Visible = True
                End Try
            End If

        ElseIf sender.sourcecontrol.focusedview.Name = "dgvCustomers" Then
            ' Unlike the other branches, the suggested name carries no .xlsx suffix; the dialog's
            ' DefaultExt supplies the extension when the file is saved.
            Dim dosya As New SaveFileDialog With {.Title = "Kaydet", .DefaultExt = "xlsx", .FileName = "Müşteriler " & Date.Now.ToString("dd.MM.yyyy"), .Filter = "XLSX Dosyaları (*.xlsx)|*.xlsx"}

            If dosya.ShowDialog() = DialogResult.OK Then
                Application.DoEvents()

                colCustomerEdit.Visible = False
                colCustomerDelete.Visible = False

                dgvCustomers.OptionsPrint.ExpandAllDetails = True
                dgvCustomers.OptionsPrint.PrintFooter = False
                dgvCustomers.OptionsPrint.UsePrintStyles = False
                dgvCustomers.OptionsPrint.AutoWidth = False

                If dgvCustomers.RowCount > 65000 Then
                    ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware
                Else
                    ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG
                End If

                Try
                    dgvCustomers.ExportToXlsx(dosya.FileName)
                Finally
                    colCustomerEdit.Visible = True
                    colCustomerDelete.Visible = True
                End Try
            End If

        ElseIf sender.sourcecontrol.focusedview.Name = "dgvSms" Then
            Dim dosya As New SaveFileDialog With {.Title = "Kaydet", .DefaultExt = "xlsx", .FileName = "Sms " & Date.Now.ToString("dd.MM.yyyy") & ".xlsx", .Filter = "XLSX Dosyaları (*.xlsx)|*.xlsx"}

            If dosya.ShowDialog() = DialogResult.OK Then
                Application.DoEvents()

                ' No button columns are hidden here, so there is no Try/Finally and any export
                ' error propagates directly.
                dgvSms.OptionsPrint.ExpandAllDetails = True
                dgvSms.OptionsPrint.PrintFooter = False
                dgvSms.OptionsPrint.UsePrintStyles = False
                dgvSms.OptionsPrint.AutoWidth = False

                If dgvSms.RowCount > 65000 Then
                    ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware
                Else
                    ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG
                End If

                dgvSms.ExportToXlsx(dosya.FileName)
            End If

        ElseIf sender.sourcecontrol.focusedview.Name = "dgvTcknSms" Then
            ' This branch suggests the same "Sms" name as the dgvSms branch, so exporting both on
            ' one day suggests the same file name.
            Dim dosya As New SaveFileDialog With {.Title = "Kaydet", .DefaultExt = "xlsx", .FileName = "Sms " & Date.Now.ToString("dd.MM.yyyy") & ".xlsx", .Filter = "XLSX Dosyaları (*.xlsx)|*.xlsx"}

            If dosya.ShowDialog() = DialogResult.OK Then
                Application.DoEvents()

                dgvTcknSms.OptionsPrint.ExpandAllDetails = True
                dgvTcknSms.OptionsPrint.PrintFooter = False
                dgvTcknSms.OptionsPrint.UsePrintStyles = False
                dgvTcknSms.OptionsPrint.AutoWidth = False

                If dgvTcknSms.RowCount > 65000 Then
                    ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware
                Else
                    ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG
                End If

                dgvTcknSms.ExportToXlsx(dosya.FileName)
            End If

        ElseIf sender.sourcecontrol.focusedview.Name = "dgv118" Then
            ' Same steps as the dgvSms branch, applied to dgv118 with its own name prefix.
            Dim dosya As New SaveFileDialog With {.Title = "Kaydet", .DefaultExt = "xlsx", .FileName = "118 " & Date.Now.ToString("dd.MM.yyyy") & ".xlsx", .Filter = "XLSX Dosyaları (*.xlsx)|*.xlsx"}

            If dosya.ShowDialog() = DialogResult.OK Then
                Application.DoEvents()

                dgv118.OptionsPrint.ExpandAllDetails = True
                dgv118.OptionsPrint.PrintFooter = False
                dgv118.OptionsPrint.UsePrintStyles = False
                dgv118.OptionsPrint.AutoWidth = False

                If dgv118.RowCount > 65000 Then
                    ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware
                Else
                    ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG
                End If

                dgv118.ExportToXlsx(dosya.FileName)
            End If

        ElseIf sender.sourcecontrol.focusedview.Name = "dgvGsmByTc" Then
            ' Same steps as the dgvSms branch, applied to dgvGsmByTc.
            Dim dosya As New SaveFileDialog With {.Title = "Kaydet", .DefaultExt = "xlsx", .FileName = "GsmByTc " & Date.Now.ToString("dd.MM.yyyy") & ".xlsx", .Filter = "XLSX Dosyaları (*.xlsx)|*.xlsx"}

            If dosya.ShowDialog() = DialogResult.OK Then
                Application.DoEvents()

                dgvGsmByTc.OptionsPrint.ExpandAllDetails = True
                dgvGsmByTc.OptionsPrint.PrintFooter = False
                dgvGsmByTc.OptionsPrint.UsePrintStyles = False
                dgvGsmByTc.OptionsPrint.AutoWidth = False

                If dgvGsmByTc.RowCount > 65000 Then
                    ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware
                Else
                    ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG
                End If

                dgvGsmByTc.ExportToXlsx(dosya.FileName)
            End If


        ElseIf sender.sourcecontrol.focusedview.Name = "dgvIvr" Then
            ' This view has three action columns (edit, report and delete), and all three are
            ' hidden for the export and restored together in the Finally.
            Dim dosya As New SaveFileDialog With {.Title = "Kaydet", .DefaultExt = "xlsx", .FileName = "Ivr Kampanya " & Date.Now.ToString("dd.MM.yyyy") & ".xlsx", .Filter = "XLSX Dosyaları (*.xlsx)|*.xlsx"}

            If dosya.ShowDialog() = DialogResult.OK Then
                Application.DoEvents()

                colIvrEdit.Visible = False
                colIvrReport.Visible = False
                colDeleteIvr.Visible = False

                dgvIvr.OptionsPrint.ExpandAllDetails = True
                dgvIvr.OptionsPrint.PrintFooter = False
                dgvIvr.OptionsPrint.UsePrintStyles = False
                dgvIvr.OptionsPrint.AutoWidth = False

                If dgvIvr.RowCount > 65000 Then
                    ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware
                Else
                    ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG
                End If

                Try
                    dgvIvr.ExportToXlsx(dosya.FileName)
                Finally
                    colIvrEdit.Visible = True
                    colIvrReport.Visible = True
                    colDeleteIvr.Visible = True
                End Try
            End If

        ElseIf sender.sourcecontrol.focusedview.Name = "dgvOto" Then
            ' Same three-column hide-and-restore pattern as the Ivr branch, applied to dgvOto.
            Dim dosya As New SaveFileDialog With {.Title = "Kaydet", .DefaultExt = "xlsx", .FileName = "Arama Kampanya " & Date.Now.ToString("dd.MM.yyyy") & ".xlsx", .Filter = "XLSX Dosyaları (*.xlsx)|*.xlsx"}

            If dosya.ShowDialog() = DialogResult.OK Then
                Application.DoEvents()

                colOtoEdit.Visible = False
                colOtoReport.Visible = False
                colDeleteOto.Visible = False

                dgvOto.OptionsPrint.ExpandAllDetails = True
                dgvOto.OptionsPrint.PrintFooter = False
                dgvOto.OptionsPrint.UsePrintStyles = False
                dgvOto.OptionsPrint.AutoWidth = False

                If dgvOto.RowCount > 65000 Then
                    ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware
                Else
                    ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG
                End If

                Try
                    dgvOto.ExportToXlsx(dosya.FileName)
                Finally
                    colOtoEdit.Visible = True
                    colOtoReport.Visible = True
                    colDeleteOto.Visible = True
                End Try
            End If

        ElseIf sender.sourcecontrol.focusedview.Name = "dgvReport" Then
            Dim dosya As New SaveFileDialog With {.Title = "Kaydet", .DefaultExt = "xlsx", .FileName = "Rapor " & Date.Now.ToString("dd.MM.yyyy") & ".xlsx", .Filter = "XLSX Dosyaları (*.xlsx)|*.xlsx"}

            If dosya.ShowDialog() = DialogResult.OK Then
                Application.DoEvents()

                ' PrintFooter is not changed in this branch, so the footer follows whatever value
                ' the report view already has.
                dgvReport.OptionsPrint.ExpandAllDetails = True
                dgvReport.OptionsPrint.UsePrintStyles = False
                dgvReport.OptionsPrint.AutoWidth = False

                If dgvReport.RowCount > 65000 Then
                    ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware
                Else
                    ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG
                End If

                dgvReport.ExportToXlsx(dosya.FileName)
            End If

        ElseIf sender.sourcecontrol.focusedview.Name = "dgvCdr" Then
            ' Same steps as the dgvSms branch, applied to dgvCdr.
            Dim dosya As New SaveFileDialog With {.Title = "Kaydet", .DefaultExt = "xlsx", .FileName = "Cdr " & Date.Now.ToString("dd.MM.yyyy") & ".xlsx", .Filter = "XLSX Dosyaları (*.xlsx)|*.xlsx"}

            If dosya.ShowDialog() = DialogResult.OK Then
                Application.DoEvents()

                dgvCdr.OptionsPrint.ExpandAllDetails = True
                dgvCdr.OptionsPrint.PrintFooter = False
                dgvCdr.OptionsPrint.UsePrintStyles = False
                dgvCdr.OptionsPrint.AutoWidth = False

                If dgvCdr.RowCount > 65000 Then
                    ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware
                Else
                    ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG
                End If

                dgvCdr.ExportToXlsx(dosya.FileName)
            End If

        ElseIf sender.sourcecontrol.focusedview.Name = "dgvVoice" Then
            ' Same steps as the dgvSms branch, applied to dgvVoice.
            Dim dosya As New SaveFileDialog With {.Title = "Kaydet", .DefaultExt = "xlsx", .FileName = "Ses " & Date.Now.ToString("dd.MM.yyyy") & ".xlsx", .Filter = "XLSX Dosyaları (*.xlsx)|*.xlsx"}

            If dosya.ShowDialog() = DialogResult.OK Then
                Application.DoEvents()

                dgvVoice.OptionsPrint.ExpandAllDetails = True
                dgvVoice.OptionsPrint.PrintFooter = False
                dgvVoice.OptionsPrint.UsePrintStyles = False
                dgvVoice.OptionsPrint.AutoWidth = False

                If dgvVoice.RowCount > 65000 Then
                    ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware
                Else
                    ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG
                End If

                dgvVoice.ExportToXlsx(dosya.FileName)
            End If

        ElseIf sender.sourcecontrol.focusedview.Name = "dgvLogs" Then
            ' Last branch of the chain; if the focused view is not dgvLogs either, the handler
            ' ends without exporting.
            Dim dosya As New SaveFileDialog With {.Title = "Kaydet", .DefaultExt = "xlsx", .FileName = "Log " & Date.Now.ToString("dd.MM.yyyy") & ".xlsx", .Filter = "XLSX Dosyaları (*.xlsx)|*.xlsx"}

            If dosya.ShowDialog() = DialogResult.OK Then
                Application.DoEvents()

                dgvLogs.OptionsPrint.ExpandAllDetails = True
                dgvLogs.OptionsPrint.PrintFooter = False
                dgvLogs.OptionsPrint.UsePrintStyles = False
                dgvLogs.OptionsPrint.AutoWidth = False

                If dgvLogs.RowCount > 65000 Then
                    ExportSettings.DefaultExportType = DevExpress.Export.ExportType.DataAware
                Else
                    ExportSettings.DefaultExportType = DevExpress.Export.ExportType.WYSIWYG
                End If

                dgvLogs.ExportToXlsx(dosya.FileName)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds the connection, subscribes to Cdr events and logs in, in that order. Subscribing
    ''' before Login means events sent right after login already reach cdr_Event.
    ''' </summary>
    Private Sub InitAsteriskManager()
        ' Any exception from reading the settings, constructing the connection or logging in is
        ' caught and nothing else happens, so callers get no signal. If construction succeeded
        ' before a later failure, manager stays assigned.
        Try
            ' Only the server address comes from the settings; the port and login name are fixed
            ' in the next line.
            Dim ayar As UygulamaConfig = AyarServis.SelvirenAyarlarınıOku()
            ' A PingInterval of 0 turns off the library's periodic ping, and KeepAlive asks it to
            ' reconnect after a lost connection.
            manager = New ManagerConnection(ayar.ServerIp, 5038, "admin", "<AMI_PASSWORD>") With {.PingInterval = 0, .KeepAlive = True}
            AddHandler manager.Cdr, AddressOf cdr_Event
            ' Login blocks until the manager interface answers and throws on failure, which the
            ' Catch above absorbs.
            manager.Login()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Pairs with InitAsteriskManager; it is a no-op when no connection was created or it was
    ''' already closed.
    ''' </summary>
    Private Sub CloseAsteriskManager()
        If manager IsNot Nothing Then
            ' Logs off while the reference is still held; clearing the field afterwards makes a
            ' second call do nothing.
            manager.Logoff()
            manager = Nothing
        End If
    End Sub
#End Region
End Class
