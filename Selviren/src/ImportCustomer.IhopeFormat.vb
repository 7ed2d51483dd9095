' Checks that DataTables read from the customer import spreadsheets have the column headers each
' import expects, before any row data is used. Each of the four functions checks one kind of
' sheet, and their messages label them as the main file, the phone ("Telefon") file, the address
' ("Adres") file and the identity ("Kimlik") file. Every function tests its required headers in a
' fixed order and stops at the first one missing. It then shows a Turkish error dialog naming that
' column and returns False, and it returns True only when all are present. Because of this, a
' False result has already been reported to the user.
Imports DevExpress.XtraEditors

Imports System.Data
Imports System.Data.OleDb


Partial Public Class ImportCustomer
    Inherits DevExpress.XtraEditors.XtraForm


#Region "Kontroller / Validation"



    ''' <summary>
    ''' Validates the main sheet, which needs twelve named columns. Only the presence of headers is
    ''' checked. Extra columns are ignored, column types and cell values are not inspected, and a
    ''' table with the right headers but no rows passes.
    ''' </summary>
    Private Function IsExcelFormatOkIhope1(ByVal dt As System.Data.DataTable) As Boolean
        Dim ReturnVal As Boolean = True
        Try
            ' Looking up a column by name in a DataColumnCollection returns Nothing instead of
            ' throwing when the header is absent, so each check is a plain Is Nothing test. Header
            ' text must match the sheet's header, including spaces, punctuation and Turkish
            ' letters such as ı, ğ and İ.
            If (dt.Columns("Dosya No")) Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Dosya No' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            ' Each check returns at once, so only the first missing header is reported. For
            ' example, a sheet lacking both "Adliye" and "Bakiye" shows only the "Adliye" message,
            ' and the user learns about "Bakiye" after fixing the first and retrying.
            If (dt.Columns("Dosya Konu")) Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Dosya Konu' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If (dt.Columns("Borçlu Adı Soyadı")) Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Borçlu Adı Soyadı' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If (dt.Columns("TCKN/VKN")) Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'TCKN/VKN' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If (dt.Columns("Doğum Tarihi")) Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Doğum Tarihi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If (dt.Columns("Adliye")) Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Adliye' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If (dt.Columns("Merci")) Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Merci' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If (dt.Columns("Mrc. Dos. No")) Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Mrc. Dos. No' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If (dt.Columns("Fesih/Hasar T.")) Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Fesih/Hasar T.' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If (dt.Columns("Bakiye")) Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Bakiye' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If (dt.Columns("İl")) Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'İl' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If (dt.Columns("İrtibat Tel.")) Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'İrtibat Tel.' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
        Catch ex As Exception
            ' Reached when dt itself is Nothing, because dt.Columns then throws a
            ' NullReferenceException, or when a lookup fails in some other way. The user gets a
            ' general column-check error that names no column, and the function still returns
            ' False.
            MessageBox.Show("Excel kolonları kontrolü yapılırken bir hata oluştu. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
        ' Reached only after all twelve lookups found their column; ReturnVal still holds its
        ' initial True on this path.
        Return ReturnVal
    End Function

    ''' <summary>
    ''' Validates the phone sheet, which needs four headers, using the same first-missing-stops
    ''' pattern with "Telefon"-prefixed messages.
    ''' </summary>
    Private Function IsExcelFormatOkIhope2(ByVal dt As System.Data.DataTable) As Boolean
        Dim ReturnVal As Boolean = True
        Try
            If (dt.Columns("Dosya No")) Is Nothing Then
                MessageBox.Show("Telefon Dosya formatı geçersiz. 'Müşteri No' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If (dt.Columns("İletişim Tipi")) Is Nothing Then
                MessageBox.Show("Telefon Dosya formatı geçersiz. 'İletişim Tipi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            ' The header includes the parenthesised list of contact kinds exactly as written, so a
            ' sheet whose header differs in spacing, slashes or hyphenation fails this check.
            If (dt.Columns("İletişim Bilgisi (Tel/Faks/GSM/E-posta)")) Is Nothing Then
                MessageBox.Show("Telefon Dosya formatı geçersiz. 'İletişim Bilgisi (Tel/Faks/GSM/E-posta)' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If (dt.Columns("Geçerlilik")) Is Nothing Then
                MessageBox.Show("Telefon Dosya formatı geçersiz. 'Geçerlilik' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
        Catch ex As Exception
            MessageBox.Show("Telefon Dosyası Excel kolonları kontrolü yapılırken bir hata oluştu. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
        Return ReturnVal
    End Function
    ''' <summary>
    ''' Validates the address sheet, which needs only "Dosya No", "Baba Adı" and "Anne Adı"; any
    ''' other columns in that sheet are accepted without checks.
    ''' </summary>
    Private Function IsExcelFormatOkIhope3(ByVal dt As System.Data.DataTable) As Boolean
        Dim ReturnVal As Boolean = True
        Try
            If (dt.Columns("Dosya No")) Is Nothing Then
                MessageBox.Show("Adres Dosya formatı geçersiz. 'Dosya No' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If (dt.Columns("Baba Adı")) Is Nothing Then
                MessageBox.Show("Adres Dosya formatı geçersiz. 'Baba Adı' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If (dt.Columns("Anne Adı")) Is Nothing Then
                MessageBox.Show("Adres Dosya formatı geçersiz. 'Anne Adı' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

        Catch ex As Exception
            ' Uses the same general message as the main-sheet check, so this dialog alone doesn't
            ' tell the user which sheet failed, unlike the "Adres"-prefixed missing-column
            ' messages above.
            MessageBox.Show("Excel kolonları kontrolü yapılırken bir hata oluştu. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
        Return ReturnVal
    End Function
    ''' <summary>
    ''' Validates the identity sheet, which needs six headers. It requires "Müşteri No" where the
    ''' other three checks require "Dosya No". "Anne Adı", "Baba Adı" and "Doğum Tarihi" are spelled
    ''' the same as in the address and main checks.
    ''' </summary>
    Private Function IsExcelFormatOkIhope4(ByVal dt As System.Data.DataTable) As Boolean
        Dim ReturnVal As Boolean = True
        Try
            If (dt.Columns("Müşteri No")) Is Nothing Then
                MessageBox.Show("Kimlik Dosya formatı geçersiz. 'Müşteri No' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If (dt.Columns("TC Kimlik No")) Is Nothing Then
                MessageBox.Show("Kimlik Dosya formatı geçersiz. 'TC Kimlik No' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If (dt.Columns("Anne Adı")) Is Nothing Then
                MessageBox.Show("Kimlik Dosya formatı geçersiz. 'Anne Adı' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If (dt.Columns("Baba Adı")) Is Nothing Then
                MessageBox.Show("Kimlik Dosya formatı geçersiz. 'Baba Adı' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            ' Order matters only for which message appears: with both "Banka Servis No" and "Doğum
            ' Tarihi" missing, the user sees this one first.
            If (dt.Columns("Banka Servis No")) Is Nothing Then
                MessageBox.Show("Kimlik Dosya formatı geçersiz. 'Banka Servis No' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If (dt.Columns("Doğum Tarihi")) Is Nothing Then
                MessageBox.Show("Kimlik Dosya formatı geçersiz. 'Doğum Tarihi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

        Catch ex As Exception
            MessageBox.Show("Excel kolonları kontrolü yapılırken bir hata oluştu. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
        ' Reached only after all six identity headers were found, so the result here is True.
        Return ReturnVal
    End Function


#End Region


End Class
