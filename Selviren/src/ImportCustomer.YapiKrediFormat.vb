' Checks that two spreadsheets, already loaded into DataTables, have the column headers the import
' needs before any rows are read. One check covers the main customer sheet and the other covers
' the contact and address sheet. Each check looks up required headers by name in a fixed order and
' stops at the first missing one. It then shows a Turkish error dialog naming that column and
' returns False. Both sheets list 'Servis Dosya Id', the only header the two checks share. Only
' column presence is tested, so a sheet with no rows or with extra columns still passes.
Imports DevExpress.Utils.DPI
Imports Serilog
Imports DevExpress.XtraPrinting.Native
Imports DevExpress.XtraPrinting
Imports System.Drawing.Printing
Imports Model
Imports DevExpress.XtraEditors
Imports System.Windows

Partial Public Class ImportCustomer : Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Returns True only when all fifteen required headers of the main customer sheet exist.
    ''' Otherwise it returns False after exactly one dialog, so the caller should simply stop the
    ''' import on False without showing its own message.
    ''' </summary>
    Private Function IsExcelFormatOk4Yts1(dt As DataTable) As Boolean
        Dim result = True
        Try

            ' DataTable.Columns(name) returns Nothing for an unknown name instead of throwing.
            ' That is why each step can test for Nothing and report the exact missing header. For
            ' example, a sheet missing 'İl' and 'Bölümü' reports only 'İl', because it is checked
            ' first.
            If dt.Columns("Servis Dosya Id") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Servis Dosya Id' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("Müşteri Nosu") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Müşteri Nosu' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("Müşteri Unvanı") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Müşteri Unvanı' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("İl") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'İl' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("T.C.Kimlik Nosu") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'T.C.Kimlik Nosu' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("Bakiye Toplamı") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Bakiye Toplamı' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            ' The lookup needs the whole header text. A shortened header such as 'Devir Tarihi'
            ' fails this check.
            If dt.Columns("Birime Atama veya Devir Tarihi") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Birime Atama veya Devir Tarihi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("Baba Adı") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Baba Adı' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            ' This header is spelled 'Ana Adi' with a plain i, while 'Baba Adı' above uses ı. The
            ' sheet's header must use the same spelling as the string here to pass.
            If dt.Columns("Ana Adi") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Ana Adi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("Doğum Tarihi") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Doğum Tarihi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("İcra Dairesi") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'İcra Dairesi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("İcra Dosya No") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'İcra Dosya No' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("Kapanış Tipi") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Kapanış Tipi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("Kapanış Tarihi") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Kapanış Tarihi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            ' This is the last required header. Once it is found, the method falls through to
            ' return True.
            If dt.Columns("Bölümü") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Bölümü' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If


        Catch ex As Exception
            ' Any exception during the lookups leads here, including a Nothing table passed in as
            ' dt. The user then sees a generic column-check message instead of a specific missing
            ' column, and the method still returns False.
            MessageBox.Show("Excel kolonları kontrolü yapılırken bir hata oluştu. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try


        ' This is reached only when no check returned early, so the value is True here.
        Return result
    End Function


    ''' <summary>
    ''' Validates the contact and address sheet in the same way but needs only five headers. Each
    ''' message starts with 'İletişim' so that the user can tell which of the two files failed.
    ''' </summary>
    Private Function IsExcelFormatOk4Yts2(dt As DataTable) As Boolean
        Dim result = True
        Try

            ' This is the same header the main sheet requires, so the contact sheet must carry it
            ' as well.
            If dt.Columns("Servis Dosya Id") Is Nothing Then
                MessageBox.Show("İletişim Dosya formatı geçersiz. 'Servis Dosya Id' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("Adres Tipi") Is Nothing Then
                MessageBox.Show("İletişim Dosya formatı geçersiz. 'Adres Tipi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            ' 'Adresi' is a different header from 'Adres Tipi' above. Each of the two must exist
            ' on its own for this check to pass.
            If dt.Columns("Adresi") Is Nothing Then
                MessageBox.Show("İletişim Dosya formatı geçersiz. 'Adresi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("Ödeme Emri Tebliğ Şekli") Is Nothing Then
                MessageBox.Show("İletişim Dosya formatı geçersiz. 'Ödeme Emri Tebliğ Şekli' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("Ödeme Emri Tebliğ Tarihi") Is Nothing Then
                MessageBox.Show("İletişim Dosya formatı geçersiz. 'Ödeme Emri Tebliğ Tarihi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
        Catch ex As Exception
            ' This is the same generic message the main-sheet check uses. A failure here therefore
            ' does not say which of the two files caused it.
            MessageBox.Show("Excel kolonları kontrolü yapılırken bir hata oluştu. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try


        ' Returns True only after all five headers have been found.
        Return result
    End Function


End Class
