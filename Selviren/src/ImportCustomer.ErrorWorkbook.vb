' Keeps an error report of rejected import rows as an .xlsx workbook, checks that an input table
' has every required column, and lets the user pick an input file and open the report.
' WriteExcelHeader must run before WriteExcelRow: it deletes and recreates the workbook with a
' header row. Each WriteExcelRow call then reloads the file, appends one row and rewrites the
' whole file. All three file-based members use one fixed path in the data folder under the startup
' directory. IsExcelFormatOkHts returns False at the first missing column, after showing a message
' naming it.
Imports System.IO
Imports NPOI.SS.UserModel
Imports NPOI.XSSF.UserModel
Imports DevExpress.XtraEditors.Controls


Partial Public Class ImportCustomer
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Starts a new error report for one import run. It must be called before any WriteExcelRow,
    ''' because that method opens the file with FileMode.Open and reads sheet 0, and both fail if
    ''' the file is not there yet.
    ''' </summary>
    Private Sub WriteExcelHeader(dt As DataTable)
        ' The folder must already exist, since FileStream does not create directories; if it is
        ' missing, the exception is caught below and shown.
        Dim filePath As String = Application.StartupPath + "\data\Hatalı Kayıtlar.xlsx"

        Try
            ' Deleting first makes sure no rows from an earlier run carry over into this run's
            ' report.
            If File.Exists(filePath) Then File.Delete(filePath)
            Using fs As New FileStream(filePath, FileMode.Create)
                Dim workbook As IWorkbook
                Dim row2 As IRow
                workbook = New XSSFWorkbook()
                Dim sheet1 As ISheet = workbook.CreateSheet()
                row2 = sheet1.CreateRow(0)

                ' Each header cell goes at the column's Ordinal, the same index WriteExcelRow uses
                ' for values, so headers and data line up. Caption falls back to ColumnName when
                ' no caption was set.
                For Each col As DataColumn In dt.Columns
                    row2.CreateCell(col.Ordinal).SetCellValue(col.Caption)
                Next
                ' Adds one extra column after the last data column for the error text. For
                ' example, a table with 31 columns (ordinals 0 to 30) gets this header at index
                ' 31.
                row2.CreateCell(dt.Columns.Count).SetCellValue("Hata")

                workbook.Write(fs, False)
            End Using

        Catch ex As Exception
            ' Any failure here is only shown as the full exception text, and the caller is not
            ' told. Later WriteExcelRow calls then hit their own errors when the file is missing.
            MsgBox(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Appends one rejected row and its error text. The whole workbook is loaded and written back
    ''' on every call, so each call costs more as the report grows. Every value is written as text
    ''' through ToString, so DBNull becomes an empty cell and numbers and dates lose their cell
    ''' type.
    ''' </summary>
    Private Sub WriteExcelRow(ByRef row As DataRow, Err As String)

        Dim filePath As String = Application.StartupPath + "\data\Hatalı Kayıtlar.xlsx"


        Try
            Using fs As FileStream = New FileStream(filePath, FileMode.Open, FileAccess.Read)

                Dim workbook As IWorkbook = New XSSFWorkbook(fs)
                Dim sheet As ISheet = workbook.GetSheetAt(0)
                ' LastRowNum is the zero-based index of the last row. With only the header it is
                ' 0, so the new row goes at index 1; after three appended rows it is 3, so the
                ' next goes at 4.
                Dim lastRow As Integer = sheet.LastRowNum + 1
                Dim row2 As IRow
                row2 = sheet.CreateRow(lastRow)
                ' The read stream is closed before a write stream is opened on the same path.
                ' Otherwise the open handle, which allows others only to read, would block the
                ' FileMode.Create open with a sharing error. The workbook is already fully in
                ' memory at this point.
                fs.Close()

                ' FileMode.Create truncates the file, so the rewritten workbook replaces the old
                ' content rather than being added after it.
                Using fs2 As FileStream = New FileStream(filePath, FileMode.Create, FileAccess.Write)

                    For Each col As DataColumn In row.Table.Columns
                        ' Assumes the row's table has the same column layout as the table given to
                        ' WriteExcelHeader, or values will sit under the wrong headers.
                        row2.CreateCell(col.Ordinal).SetCellValue(row(col.Ordinal).ToString())
                    Next
                    ' The error text goes in the trailing column that WriteExcelHeader labelled.
                    row2.CreateCell(row.Table.Columns.Count).SetCellValue(Err)

                    workbook.Write(fs2, False)
                    fs2.Close()
                End Using
                ' Closing a stream that is already closed has no further effect, and the Using
                ' blocks dispose both streams anyway.
                fs.Close()
            End Using

        Catch ex As Exception
            ' On failure this row is missing from the report. Only a message box is shown, and the
            ' caller carries on.
            MsgBox(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Passes the report path to Process.Start. Windows file names are case-insensitive, so this
    ''' lower-case name reaches the file the writer methods create. Nothing here checks that the
    ''' file exists, and the file only exists once WriteExcelHeader has run.
    ''' </summary>
    Private Sub lnkErrors_OpenLink(sender As Object, e As OpenLinkEventArgs) Handles lnkErrors.OpenLink

        Dim process As New Process()
        process.StartInfo.FileName = Application.StartupPath + "\data\hatalı kayıtlar.xlsx"
        process.Start()

    End Sub

    Private Sub txtFilePathHts_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFilePathHts.ButtonClick

        ' Only an OK result changes the text box. Cancelling leaves the previous path in place,
        ' and nothing is loaded from the file here.
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            txtFilePathHts.Text = OpenFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' Checks the required column names one at a time in a fixed order and stops at the first one
    ''' that is missing, so the user learns of only one missing name per attempt. Extra columns and
    ''' column order are not checked.
    ''' </summary>
    Private Function IsExcelFormatOkHts(dt As DataTable) As Boolean

        ' This value never changes, so reaching the final Return means every check passed.
        Dim isValid = True

        Try
            ' The string indexer of DataColumnCollection returns Nothing for an unknown name
            ' instead of throwing. The match ignores case unless the table has two columns whose
            ' names differ only in case.
            If dt.Columns("BuroFoyNo") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'BuroFoyNo' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("BankaFoyNo") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'BankaFoyNo' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("AnaFoyNo") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'AnaFoyNo' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("Statu") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Statu' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("MusteriTipi") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'MusteriTipi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("MusteriNo") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'MusteriNo' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("VergiNo") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'VergiNo' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("Tckn") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Tckn' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("AdiSoyadi") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'AdiSoyadi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("DogumYeri") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'DogumYeri' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("DogumTarihi") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'DogumTarihi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("BabaAdi") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'BabaAdi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("AnneAdi") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'AnneAdi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("Telefon1") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Telefon1' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("Telefon2") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Telefon2' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("Telefon3") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Telefon3' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("Telefon4") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Telefon4' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("Telefon5") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Telefon5' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("Telefon6") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Telefon6' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("Telefonlar") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Telefonlar' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("AdresIl") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'AdresIl' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("AdresIlce") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'AdresIlce' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("Adres") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Adres' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("BuroTarihi") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'BuroTarihi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("IcraDairesi") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'IcraDairesi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("IcraNo") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'IcraNo' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("TebligatDurumu") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'TebligatDurumu' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("UrunTipi") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'UrunTipi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("ToplamBorc") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'ToplamBorc' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("GuncelCekTaahhutTutari") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'GuncelCekTaahhutTutari' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            ' This is the last of 31 required names. A new required column needs its own block
            ' like this one to be enforced.
            If dt.Columns("InfazTarihi") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'InfazTarihi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

        Catch ex As Exception
            ' Reached, for example, when dt is Nothing and the first lookup throws. The user then
            ' gets a general format message instead of a column name.
            MessageBox.Show("Excel kolonları kontrolü yapılırken bir hata oluştu. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

        ' True only when all 31 names were found.
        Return isValid
    End Function

End Class
