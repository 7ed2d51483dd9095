' Loads contact groups from a MySQL phonebook database into several group drop-downs when the
' payment import form opens, and reads the first worksheet of an Excel file into a DataSet. The
' form's Load event calls LoadGroups, so the group lists are filled before the user picks a file
' through the Yts file-path button. ReadBigExcel reads .xlsx files with EPPlus and falls back to
' the Jet OLE DB provider for the older format. CleanInputx reduces a cell value to its digits.
' Option Compare Text makes the = and <> string comparisons in this file case-insensitive.
Option Compare Text

Imports System.Data.OleDb
Imports System.IO
Imports System.Text.RegularExpressions
Imports DevExpress.XtraEditors.Controls
Imports MySql.Data.MySqlClient
Imports OfficeOpenXml

Partial Public Class ImportPayment
    Inherits DevExpress.XtraEditors.XtraForm

    Public Sub New()
        ' The Imported flag starts as False for every new instance of the form.
        Imported = False
        InitializeComponent()
    End Sub

    Private Sub ImportCustomer_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The group combos are populated on every load, before any import can use them.
        LoadGroups()

    End Sub

#Region "Group Tanımla"

    Private Sub LoadGroups()

        Try
            ddlGroupYts.Properties.Items.Clear()


            Dim config As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()

            ' The connection targets the server IP and port read from the application settings,
            ' with the latin5 character set.
            Dim con As MySqlConnection = New MySqlConnection("server=" & config.ServerIp & ";user=asistan;database=phonebook;port=" & config.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")

            Dim sorgu As String = "Select GroupId, GroupName FROM Groups"
            Dim cmd As MySqlCommand = New MySqlCommand(sorgu, con)
            con.Open()
            Dim reader As MySqlDataReader = cmd.ExecuteReader

            ' Each group row is added to all eleven combos, so they all list the same groups in
            ' the same order. Setting SelectedIndex to 0 on every pass keeps the first group
            ' selected.
            While reader.Read
                ddlGroupHts.Properties.Items.Add(New CmbItem2(reader("GroupName"), reader("GroupId")))
                ddlGroupHts.SelectedIndex = 0
                ddlGroupAys.Properties.Items.Add(New CmbItem2(reader("GroupName"), reader("GroupId")))
                ddlGroupAys.SelectedIndex = 0

                ddlGroupYts.Properties.Items.Add(New CmbItem2(reader("GroupName"), reader("GroupId")))
                ddlGroupYts.SelectedIndex = 0

                ddlGroupYts2.Properties.Items.Add(New CmbItem2(reader("GroupName"), reader("GroupId")))
                ddlGroupYts2.SelectedIndex = 0

                ddlGroupYts3.Properties.Items.Add(New CmbItem2(reader("GroupName"), reader("GroupId")))
                ddlGroupYts3.SelectedIndex = 0

                ddlGroupYts4.Properties.Items.Add(New CmbItem2(reader("GroupName"), reader("GroupId")))
                ddlGroupYts4.SelectedIndex = 0

                ddlGroupYts5.Properties.Items.Add(New CmbItem2(reader("GroupName"), reader("GroupId")))
                ddlGroupYts5.SelectedIndex = 0

                ddlGroupYts6.Properties.Items.Add(New CmbItem2(reader("GroupName"), reader("GroupId")))
                ddlGroupYts6.SelectedIndex = 0

                ddlGroupYts7.Properties.Items.Add(New CmbItem2(reader("GroupName"), reader("GroupId")))
                ddlGroupYts7.SelectedIndex = 0

                ddlGroupYts8.Properties.Items.Add(New CmbItem2(reader("GroupName"), reader("GroupId")))
                ddlGroupYts8.SelectedIndex = 0

                ddlGroupTurkaset.Properties.Items.Add(New CmbItem2(reader("GroupName"), reader("GroupId")))
                ddlGroupTurkaset.SelectedIndex = 0

            End While
            con.Close()

        Catch fault As Exception
            ' An "Unable to connect" failure re-reads the settings so the message can show the
            ' configured server IP. Any other error shows its full text.
            If fault.Message.Contains("Unable to connect") = True Then
                Dim config As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                MessageBox.Show("Sunucuya ile bağlantı kurulamadı. Sunucu Ip Adresi : " & config.ServerIp, "Bağlantı Başarısız")
            Else
                MessageBox.Show(fault.ToString, "Hata")
            End If
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Returns Nothing only when the file is missing. If both readers fail, it returns an empty
    ''' DataSet after showing the error.
    ''' </summary>
    Private Function ReadBigExcel(ByVal fileName As String, Optional ByVal StartRow As Integer = 1, Optional ByVal DecimalColumns As String = "") As DataSet

        Dim ds As New DataSet()

        If System.IO.File.Exists(fileName) = False Then
            MessageBox.Show("Dosya Bulunamadı.")
            Return Nothing
        End If

        Dim dt As New DataTable()

        Dim wf As New WaitForm
        wf.Show()

        Try
            wf.lblmsg.Text = "Dosya Okunuyor..."
            Application.DoEvents()

            Using p As New ExcelPackage()
                Using fs As FileStream = File.OpenRead(fileName)
                    p.Load(fs)
                End Using

                Dim sheet As ExcelWorksheet = p.Workbook.Worksheets.First
                wf.lblmsg.Text = "Kolonlar Okunuyor..."

                ' Header names come from row StartRow, from column 1 to the last used column. A
                ' blank header cell gets a generated column name.
                For Each headerCell As ExcelRangeBase In sheet.Cells(StartRow, 1, StartRow, sheet.Dimension.End.Column)
                    Try
                        ' The match is by substring. For example, with DecimalColumns
                        ' "Tutar,Adet", a header "Tutar" or "Ad" becomes a Decimal column, while a
                        ' header "Fiyat" stays a String column.
                        If DecimalColumns <> "" And DecimalColumns.Contains(headerCell.Text) Then
                            dt.Columns.Add(headerCell.Text, GetType(Decimal))
                        Else
                            dt.Columns.Add(headerCell.Text)
                        End If
                    Catch ex As Exception
                        dt.Columns.Add(headerCell.Text)
                    End Try

                Next

                ' The extra "sil" column is placed after all sheet columns, so the per-cell index
                ' mapping below never writes to it.
                dt.Columns.Add("sil")

                ' Data starts on the row after the header. For example, StartRow 3 reads rows 4
                ' through the last used row.
                For i = StartRow + 1 To sheet.Dimension.End.Row
                    wf.lblmsg.Text = "Kayıtlar Okunuyor..." & i
                    Application.DoEvents()
                    Dim rowCells As ExcelRange = sheet.Cells(i, 1, i, sheet.Dimension.End.Column)

                    ' The row is added before its cells are read, so a blank sheet row still
                    ' produces an empty DataRow.
                    Dim newDataRow As DataRow = dt.Rows.Add()

                    For Each x As Object In rowCells

                        If Not x.Text Is Nothing Then
                            ' Sheet column n maps to DataTable column n-1, which matches how the
                            ' header range above started at column 1.
                            If dt.Columns.Item(x.Start.Column - 1).datatype.fullname = GetType(Decimal).FullName Then
                                ' Decimal columns take the cell's raw value, passed to
                                ' ChkNullToDecimal with 0 as its second argument. Other columns
                                ' take the cell's formatted text.
                                newDataRow.Item(x.Start.Column - 1) = ChkNullToDecimal(x.value, 0)
                            Else
                                newDataRow.Item(x.Start.Column - 1) = x.Text
                            End If

                        End If

                    Next
                Next
            End Using
            ds.Tables.Add(dt)

        Catch ex As Exception

            ' This path handles files EPPlus rejects as the old Excel format. It ignores StartRow
            ' and DecimalColumns, and it treats the first row as headers (HDR=Yes).
            If ex.ToString.Contains("OldExcelFormatException") = True Then
                Try
                    Dim excelConnection As New OleDbConnection(String.Format("Provider=Microsoft.Jet.OLEDB.4.0;data source={0};Extended Properties='Excel 8.0;HDR=Yes;'", fileName))
                    excelConnection.Open()
                    Dim firstSheetName As String = "Sayfa1"
                    Dim tables As DataTable = excelConnection.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, Nothing)
                    If tables.Rows.Count > 0 Then
                        ' The first schema table name replaces the "Sayfa1" default when the
                        ' workbook reports any tables.
                        firstSheetName = tables.Rows(0)("TABLE_NAME")
                    End If

                    ' Doubling "]" escapes the sheet name inside the bracketed identifier.
                    Dim command As String = "select * from [" & firstSheetName.Replace("]", "]]") & "]"

                    Dim oleDataAdapter = New OleDbDataAdapter(command, excelConnection)
                    oleDataAdapter.Fill(ds)

                    excelConnection.Close()


                Catch ex1 As Exception
                    MessageBox.Show(ex1.ToString)
                End Try
            Else
                MessageBox.Show(ex.ToString)
            End If

        End Try

        ' The wait form is closed on both the success path and the error path.
        wf.Close()
        Application.DoEvents()
        Return ds
    End Function


    Public Function CleanInputx(obj As Object) As Object

        If obj IsNot DBNull.Value Then
            Try
                ' Every non-digit character is removed. For example, "0 (532) 123-45" becomes
                ' "053212345". A Nothing input throws inside ToString, and the catch turns that
                ' into an empty string.
                Return Regex.Replace(obj.ToString(), "[^\d]", "").Trim()
            Catch ex As Exception
                Return String.Empty
            End Try
        Else
            ' DBNull passes through unchanged, so empty cells stay distinguishable from cleaned
            ' text.
            Return DBNull.Value
        End If

    End Function


    Private Sub txtFilePathYts_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtFilePathYts.ButtonClick

        ' The text box changes only when the dialog is confirmed with OK.
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            txtFilePathYts.Text = OpenFileDialog1.FileName

        End If
    End Sub


End Class
