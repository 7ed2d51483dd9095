' Loads customer records from the first worksheet of an Excel workbook into a DataSet, then checks
' that the expected Turkish column headers are present. ReadBigExcel reads workbook content
' through EPPlus and finds the header row. It builds one DataTable column per header plus a
' trailing "sil" column, then copies each later row as text or decimal. When EPPlus fails with an
' old-format error, it retries through the Jet OLE DB provider. IsExcelFormatOk takes such a table
' and reports the first required header it cannot find, while the two handlers pick the file path
' and close the form. Option Compare Text makes the plain string = and <> comparisons in this file
' case-insensitive.
Option Compare Text

Imports System.Data.OleDb
Imports System.IO
Imports System.Text.RegularExpressions
Imports OfficeOpenXml

Partial Public Class ImportCustomer
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Returns Nothing only when the file does not exist. Otherwise it returns a DataSet, which
    ''' holds no table if both readers failed. StartRow is the header row used when
    ''' FirstRowCellColumn is empty or not found. DecimalColumns is matched against each header by
    ''' substring.
    ''' </summary>
    Private Function ReadBigExcel(ByVal fileName As String, Optional StartRow As Integer = 1, Optional ByVal DecimalColumns As String = "", Optional ByVal FirstRowCellColumn As String = "") As DataSet
        Dim ds As New DataSet()
        ' On a missing file the wait form is never created, so there is nothing to close before
        ' returning.
        If Not System.IO.File.Exists(fileName) Then
            MessageBox.Show("Dosya Bulunamadı.")
            Return Nothing
        End If

        Dim dt = New DataTable()
        Dim Wait As New WaitForm
        ' The form is shown before the Try, and every exception inside is caught, so execution
        ' always reaches Wait.Close at the end.
        Wait.Show()
        Try
            Wait.lblmsg.Text = "Dosya Okunuyor..."
            ' DoEvents lets the wait form paint its label before the blocking package load starts.
            Application.DoEvents()
            Using p As New OfficeOpenXml.ExcelPackage()
                ' FileShare.ReadWrite lets the workbook be read while another process still has it
                ' open for writing.
                Using stream As New System.IO.FileStream(fileName, System.IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
                    p.Load(stream)
                End Using

                ' Only the first worksheet is read, and any other sheets are ignored.
                Dim ws As ExcelWorksheet = p.Workbook.Worksheets.First()
                Wait.lblmsg.Text = "Kolonlar Okunuyor..."
                If FirstRowCellColumn <> "" Then
                    Dim HeaderFound As Boolean = False
                    ' Searches the first 99 sheet rows for a cell whose text equals
                    ' FirstRowCellColumn. For example, if "Kurum Adı" sits in row 4, StartRow
                    ' becomes 4 and data is read from row 5. If no cell matches, StartRow keeps
                    ' the caller's value.
                    For i = 1 To 99
                        For Each cell In ws.Cells(i, ws.Dimension.Start.Column, i, ws.Dimension.[End].Column)
                            Try
                                ' Under Option Compare Text this equality ignores case, so "kurum
                                ' adı" also matches. Errors reading a single cell are swallowed so
                                ' the scan continues.
                                If cell.Text = FirstRowCellColumn Then
                                    StartRow = i
                                    HeaderFound = True
                                    Exit For
                                End If
                            Catch ex As Exception
                            End Try
                        Next
                        ' The Exit For above leaves only the cell loop, so this flag is what stops
                        ' the row loop.
                        If HeaderFound Then Exit For
                    Next
                End If
                Dim ct As Integer = ws.Dimension.Start.Column
                ' Column positions here and in the row loop count from the first used sheet
                ' column: that column maps to table column 0, and ct addresses the sheet column
                ' for the date format.
                For Each firstRowCell In ws.Cells(StartRow, ws.Dimension.Start.Column, StartRow, ws.Dimension.[End].Column)
                    Try
                        ' The second, uppercase test separately catches headers written with the
                        ' dotted capital İ, such as "DOĞUM TARİH".
                        If firstRowCell.Text.ToLowerInvariant().Contains("tarih") Or firstRowCell.Text.ToUpperInvariant().Contains("TARİH") Then
                            ' Non-decimal cells are copied through cell.Text, so this format
                            ' decides how dates appear in the table, for example as 25/03/2021.
                            ws.Column(ct).Style.Numberformat.Format = "dd/mm/yyyy"
                        End If
                        ' String.Contains is a substring test, so DecimalColumns "Borç Tutarı"
                        ' also makes a header named "Borç" a Decimal column.
                        If DecimalColumns <> "" And DecimalColumns.Contains(firstRowCell.Text) Then
                            dt.Columns.Add(firstRowCell.Text, GetType(Decimal))
                        Else
                            ' An empty header text gets the DataTable's default name (Column1,
                            ' Column2, …).
                            dt.Columns.Add(firstRowCell.Text)
                        End If
                    Catch ex As System.Data.DuplicateNameException
                        ' Renames repeated headers: the second "Tutar" becomes "TutarA1". For a
                        ' third, "TutarA1" already exists, so dupNo goes to 2 and it becomes
                        ' "TutarA2".
                        Dim dupName As String = firstRowCell.Text + "A1"
                        Dim dupNo As Integer = 1
                        While dt.Columns.Contains(dupName)
                            dupNo = dupNo + 1
                            dupName = firstRowCell.Text + "A" & dupNo
                        End While
                        dt.Columns.Add(dupName)
                    Catch ex As Exception
                        ' Any other failure while adding retries the header as a plain string
                        ' column.
                        dt.Columns.Add(firstRowCell.Text)
                    End Try
                    ' ct advances for every header cell, including those that went through a
                    ' Catch, so it stays on the same sheet column as firstRowCell.
                    ct = ct + 1
                Next
                ' "sil" is appended after all sheet columns. Row offsets never reach its index, so
                ' it stays empty in every row read here.
                dt.Columns.Add("sil")

                ' Every sheet row after the header becomes a table row, including blank rows
                ' inside the used range.
                For rowNumber = StartRow + 1 To ws.Dimension.[End].Row
                    Wait.lblmsg.Text = "Kayıtlar Okunuyor..." & rowNumber
                    Application.DoEvents()
                    ' The row range spans the same columns as the header range, so each offset
                    ' lands on the matching table column.
                    Dim wsRow As ExcelRange = ws.Cells(rowNumber, ws.Dimension.Start.Column, rowNumber, ws.Dimension.[End].Column)
                    Dim newRow As DataRow = dt.Rows.Add()
                    For Each cell In wsRow
                        If cell.Text IsNot Nothing Then
                            ' For example, with the used range starting at column C (3), a cell in
                            ' column E (5) goes to table column 2. Decimal-typed columns take the
                            ' converted value, and all others take the displayed text.
                            If dt.Columns.Item(cell.Start.Column - ws.Dimension.Start.Column).datatype.fullname = GetType(Decimal).FullName Then
                                ' Uses the raw cell value rather than its formatted text, with 0
                                ' passed as the fallback to ChkNullToDecimal.
                                newRow.Item(cell.Start.Column - ws.Dimension.Start.Column) = ChkNullToDecimal(cell.value, 0)
                            Else
                                newRow.Item(cell.Start.Column - ws.Dimension.Start.Column) = cell.Text
                            End If
                        End If
                    Next
                Next
            End Using
            ' The table is added only after every row has been read, so a failure midway leaves ds
            ' without it.
            ds.Tables.Add(dt)
        Catch ex As Exception
            ' The exception text, not its type, decides whether the OLE DB fallback runs. Any
            ' other error is shown, and an empty DataSet is returned.
            If ex.ToString.Contains("OldExcelFormatException") Then
                Try
                    ' HDR=Yes treats the sheet's first row as headers. Tables read this way get no
                    ' header search, no Decimal typing, no date formatting and no "sil" column.
                    Using MyConnection = New OleDbConnection(String.Format("Provider=Microsoft.Jet.OLEDB.4.0;data source={0};Extended Properties='Excel 8.0;HDR=Yes;'", fileName))
                    MyConnection.Open()
                    ' "Sayfa1" is used only when the schema lists no tables; otherwise the first
                    ' listed table name replaces it.
                    Dim SheetName As String = "Sayfa1"
                    Dim dataOleDbSchemaTable As DataTable = MyConnection.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Tables, Nothing)
                    If dataOleDbSchemaTable.Rows.Count > 0 Then
                        SheetName = dataOleDbSchemaTable.Rows(0)("TABLE_NAME")
                    End If
                    Dim oleAdapter As OleDbDataAdapter = New OleDbDataAdapter(String.Concat("select * from [", SheetName, "]"), MyConnection)
                    ' Fill adds a new table (named "Table" by default) to the same DataSet the
                    ' caller receives.
                    oleAdapter.Fill(ds)
                    MyConnection.Close()
                    End Using
                Catch ex1 As Exception
                    ' A fallback failure is shown, and ds is still returned, holding no table.
                    MessageBox.Show(ex1.ToString)
                End Try
            Else
                MessageBox.Show(ex.ToString)
            End If
        End Try
        ' The wait form is closed here on every path past the existence check, since the Try
        ' catches all exceptions.
        Wait.Close()
        Application.DoEvents()
        Return ds
    End Function

    ''' <summary>
    ''' Keeps only the digits of the value's text, e.g. "0 (532) 123-45" becomes "053212345". DBNull
    ''' is passed through unchanged. A Nothing argument makes ToString throw, which the Catch turns
    ''' into an empty string. The return type is Object because none is declared.
    ''' </summary>
    Public Function CleanInputx(ByVal obj As Object)
        If obj IsNot DBNull.Value Then
            Try
                Return Regex.Replace(obj.ToString(), "[^\d]", "").Trim()
            Catch
                Return String.Empty
            End Try
        Else
            Return DBNull.Value
        End If
    End Function
    Private Sub txtFilePath_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFilePath.ButtonClick
        ' The path box changes only when the dialog is confirmed; cancelling keeps the previous
        ' text.
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtFilePath.Text = OpenFileDialog1.FileName
        End If
    End Sub
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Closing through this button still reports OK to the caller when Imported is set, so a
        ' completed import is not reported as a cancellation.
        If Imported Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
        Me.Close()
    End Sub
    ''' <summary>
    ''' Checks only that each required header exists by name, not its type or content; extra columns
    ''' are allowed. The checks run in a fixed order, and only the first missing header is reported
    ''' before returning False.
    ''' </summary>
    Private Function IsExcelFormatOk(dt As DataTable) As Boolean
        Dim Result As Boolean = True
        Try
            If dt.Columns("Kurum Adı") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Kurum Adı' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Föy No") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Föy No' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Hukuki Durumu") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Hukuki Durumu' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("İcra Dairesi") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'İcra Dairesi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Esas No") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Esas No' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Uyap Sorgulandı") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Uyap Sorgulandı' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            ' Headers containing "Tarih", such as this one, are the ones ReadBigExcel
            ' date-formats, so their values arrive as dd/mm/yyyy text.
            If dt.Columns("Dosya Tarihi") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Dosya Tarihi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Dosya Türü") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Dosya Türü' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Borçlu Türü") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Borçlu Türü' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Müşteri No") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Müşteri No' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Adı Soyadı") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Adı Soyadı' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("T.C. Kimlik No") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'T.C. Kimlik No' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Doğum Tarihi") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Doğum Tarihi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Baba Adı") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Baba Adı' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Ana Adı") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Ana Adı' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Şehir") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Şehir' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Cep Telefonu") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Cep Telefonu' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("İş Telefonu") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'İş Telefonu' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Ev Telefonu") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Ev Telefonu' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("1.Yakını") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. '1.Yakını' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("1.Yakını Telefon") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. '1.Yakını Telefon' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("2.Yakını") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. '2.Yakını' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("2.Yakını Telefon") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. '2.Yakını Telefon' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("3.Yakını") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. '3.Yakını' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("3.Yakını Telefon") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. '3.Yakını Telefon' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Barkod") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Barkod' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Tebligat Durumu") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Tebligat Durumu' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Tebligat Tarihi") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Tebligat Tarihi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Gelişme Sonucu") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Gelişme Sonucu' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Sonraki Arama Tarihi") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Sonraki Arama Tarihi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Agent") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Agent' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            ' Only presence is checked here. Whether this column is Decimal depends on the
            ' DecimalColumns argument given to ReadBigExcel.
            If dt.Columns("Borç Tutarı") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Borç Tutarı' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Kapanma Tarihi") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Kapanma Tarihi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Ek Alan 1") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Ek Alan 1' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Ek Alan 2") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Ek Alan 2' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Ek Alan 3") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Ek Alan 3' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Not") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Not' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

        Catch ex As Exception
            ' Any exception during the checks, such as dt being Nothing, ends here with a generic
            ' message and False.
            MessageBox.Show("Excel kolonları kontrolü yapılırken bir hata oluştu. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
        ' Result is never changed, so reaching this line means every required header was found.
        Return Result
    End Function
End Class
