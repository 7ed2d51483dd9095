' Checks that DataTables read from imported spreadsheets carry the column headers expected for two
' sheets: a main record sheet and an address sheet. Each function tests the required headers one
' at a time, in a fixed order, and stops at the first missing one. On a miss it shows a Turkish
' error dialog naming the column and returns False. Any exception during the check is turned into
' a generic error dialog and a False result. Neither function reads row data or touches form
' state, and they share nothing, so they can be called in either order.
Imports System.Data.OleDb
Imports DevExpress.LookAndFeel
Imports DevExpress.Spreadsheet
Imports DevExpress.XtraEditors
Imports DevExpress.XtraSplashScreen
Imports Model

Partial Public Class ImportCustomer
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Main-sheet validator. Each If looks up one required header by name through the
    ''' DataColumnCollection string indexer, which gives Nothing when no column matches. The lookup
    ''' falls back to a case-insensitive match, so a header differing only in letter case still
    ''' passes, but one with extra or missing spaces or punctuation does not. A file missing several
    ''' columns reports only the first one in this order, so a user may need several attempts to
    ''' find them all.
    ''' </summary>
    Private Function IsExcelFormatOk2Yts1(dt As DataTable) As Boolean

        ' durum is never reassigned, so reaching the final Return means every required header was
        ' found.
        Dim durum As Boolean = True

        Try

            ' Example: a table that has every header except "İl" passes each check down to the
            ' last one, then shows the "İl" message and returns False.
            If dt.Columns("Servis Dosya ID") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Servis Dosya ID' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Birim Raf No") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Birim Raf Nosu' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Birim Raf No") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Birim Raf Nosu' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("Güncel Bakiye Toplamı") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Bakiye Toplamı' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Kapanış Tipi") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Kapanış Tipi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Son Tahsilat Tarihi") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Son Tahsilat Tarihi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("İcra Dairesi") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'İcra Dairesi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("İcra Dosya No") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'İcra Dosya Nosu' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Birime Atama veya Devir Tarihi") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Birime Atama veya Devir Tarihi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Bölümü") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Bölümü' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Kapanış Tipi") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Kapanış Tipi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Son Tahsilat Tarihi") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Son Tahsilat Tarihi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            ' The header must match this exact string, including the periods and the absence of
            ' spaces between them.
            If dt.Columns("T.C.Kimlik Nosu") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'T.C.Kimlik Nosu' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("MBB No") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'MBB Nosu' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            ' The slash and the spaces around it are part of the required header name.
            If dt.Columns("Adı / Ünvanı") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Ad Soyad' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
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
                MessageBox.Show("Dosya formatı geçersiz. 'Ana Adi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("Ödeme Emri Tebliğ Şekli") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Ödeme Emri Tebliğ Şekli' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Ödeme Emri Tebliğ Tarihi") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Ödeme Emri Tebliğ Tarihi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Tebligat Durumu") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Tebligat Durumu' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            ' Last required header; if this passes, control falls through to Return durum with
            ' True.
            If dt.Columns("İl") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'İl' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

        Catch ex As Exception
            ' Reached when a column lookup throws. For example, when dt is Nothing, dt.Columns
            ' raises NullReferenceException. The exception detail is discarded and the user sees
            ' only this generic text.
            MessageBox.Show("Excel kolonları kontrolü yapılırken bir hata oluştu. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)


            Return False
        End Try
        ' Only reached after every check above has found its column.
        Return durum
    End Function

    ''' <summary>
    ''' Address-sheet validator, following the same first-miss, single-dialog pattern with three
    ''' required headers. It is independent of the main-sheet check, so passing one says nothing
    ''' about the other table.
    ''' </summary>
    Private Function IsExcelFormatOk2Yts2(dt As DataTable) As Boolean
        Dim durum As Boolean = True

        Try


            ' Same header name as in the main-sheet check, so both tables must carry this column.
            If dt.Columns("Birim Raf No") Is Nothing Then
                MessageBox.Show("Adres Dosya formatı geçersiz. 'Birim Raf Nosu' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            ' The trailing period is part of the header name. A column titled "Adres Tipi" without
            ' it is not found, and the file is rejected.
            If dt.Columns("Adres Tipi.") Is Nothing Then
                MessageBox.Show("Adres Dosya formatı geçersiz. 'Adres Tipi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            ' As above, the header must end with the period to be found.
            If dt.Columns("Adres.") Is Nothing Then
                MessageBox.Show("Adres Dosya formatı geçersiz. 'Adresi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

        Catch ex As Exception
            ' As in the main-sheet check, any exception, including a Nothing table, becomes this
            ' generic message and a False result.
            MessageBox.Show("Excel kolonları kontrolü yapılırken bir hata oluştu. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)


            Return False
        End Try
        ' Returns True only when all three address headers exist.
        Return durum
    End Function


End Class
