' Checks that DataTables read from Excel sheets carry the column headers a customer import needs,
' before any row is used. There are two checks, one for the main record sheet and one for the
' address sheet, and each returns a Boolean for the caller to act on. Each tests its required
' column names in a fixed order and stops at the first name it cannot find. It then shows a
' Turkish error dialog naming that column and returns False. Any exception raised while checking
' shows a generic dialog and also returns False, so neither method throws to its caller.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports Model
Partial Public Class ImportCustomer
    Inherits XtraForm


#Region "EXCEL IMPORT"



    ''' <summary>
    ''' Returns True only when every required column of the main sheet is present. Only presence is
    ''' tested: the column types, cell values and empty tables are not examined, and columns beyond
    ''' these are ignored. The user sees at most one dialog per call, always for the first missing
    ''' name in this order. So a sheet missing both 'adi' and 'il_kodu' reports only 'adi', and the
    ''' second gap shows up on the next attempt.
    ''' </summary>
    Private Function IsExcelFormatOk5Yts1(ByVal dt As DataTable) As Boolean
        ' Stays True throughout. Every failure leaves through an early Return False instead of
        ' changing this value.
        Dim result As Boolean = True
        ' If dt is Nothing, reading dt.Columns throws a NullReferenceException, which the Catch
        ' below turns into the generic dialog and a False result.
        Try
            ' DataTable.Columns(name) returns Nothing when no column matches instead of throwing.
            ' That is why each check compares with Is Nothing. The lookup tries an exact match
            ' first and then a case-insensitive one, so a header such as 'SERVIS_DOSYA_ID' is also
            ' accepted.
            If dt.Columns("servis_dosya_id") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'servis_dosya_id' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("birim_raf_nosu") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'birim_raf_nosu' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("birim_raf_nosu") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'birim_raf_nosu' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("bakiye_toplami") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'bakiye_toplami' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("kapanis_tipi_kodu") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'kapanis_tipi_kodu' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            ' Date-named columns such as this one are only checked for existence here. Any parsing
            ' of their cell contents happens elsewhere.
            If dt.Columns("kapanis_tarihi") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'kapanis_tarihi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("icra_dairesi_kodu") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'icra_dairesi_kodu' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("icra_dosya_nosu") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'icra_dosya_nosu' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("birime_atama_veya_devir_tarihi") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'birime_atama_veya_devir_tarihi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("bolum_kodu") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'bolum_kodu' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("vatandaslik_nosu") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'vatandaslik_nosu' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("musteri_nosu") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'musteri_nosu' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("soyadi") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'soyadi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("adi") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'adi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("dogum_tarihi") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'dogum_tarihi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("baba_adi") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'baba_adi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("ana_adi") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'ana_adi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("oe_teblig_sekli_kodu") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'oe_teblig_sekli_kodu' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("oe_teblig_tarihi") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'oe_teblig_tarihi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("tebligat_durumu") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'tebligat_durumu' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("il_kodu") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'il_kodu' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

        Catch ex As Exception
            ' The exception details are discarded, so the user sees only this generic message and
            ' the caller gets False, the same as for a missing column.
            MessageBox.Show("Excel kolonları kontrolü yapılırken bir hata oluştu. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

        ' Reached only when no check returned early, that is, when every listed column was found.
        Return result
    End Function
    ''' <summary>
    ''' Validates the address sheet the same way as the main sheet check, with its own shorter list
    ''' of required columns. Its messages begin with 'Adres' so the user can tell which file failed
    ''' when both are checked.
    ''' </summary>
    Private Function IsExcelFormatOk5Yts2(ByVal dt As DataTable) As Boolean
        Dim result As Boolean = True
        Try

            ' This column name is also required on the main sheet, which suggests the two sheets
            ' share it as a common field. This method checks only that the column exists, not that
            ' its values match.
            If dt.Columns("birim_raf_nosu") Is Nothing Then
                MessageBox.Show("Adres Dosya formatı geçersiz. 'birim_raf_nosu' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("adres_tipi_kodu") Is Nothing Then
                MessageBox.Show("Adres Dosya formatı geçersiz. 'adres_tipi_kodu' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            ' The address text column is checked last. A sheet missing several of these three
            ' columns reports only the first in the order birim_raf_nosu, adres_tipi_kodu, adresi.
            If dt.Columns("adresi") Is Nothing Then
                MessageBox.Show("Adres Dosya formatı geçersiz. 'adresi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

        Catch ex As Exception
            ' Handles a Nothing table or any other failure during the lookups. The message matches
            ' the main sheet's generic one, so it does not say which file caused it.
            MessageBox.Show("Excel kolonları kontrolü yapılırken bir hata oluştu. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

        ' True here means all three address columns were found.
        Return result
    End Function
#End Region
End Class
