' Lets the user pick three spreadsheet files (a risk report, a phone report and an address report)
' and a group, then passes the three paths and the group's integer value to
' ExcelAktar.DalnoLorExcelIceriAktar and awaits it. The browse handlers fill the path boxes
' through one shared OpenFileDialog1, and the import handler refuses to start until all three
' boxes and the group are filled in. Two column-check functions test a DataTable's headers. Each
' stops at the first required header that is missing, shows a message and returns False.
Option Compare Text

Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid

Partial Public Class ImportCustomer
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Checks that the risk sheet's DataTable has all eleven required headers. It tests them one by
    ''' one in a fixed order, so only the first missing header is reported and the user may need
    ''' several runs to find every gap. Extra columns are ignored, and column order does not matter.
    ''' </summary>
    Private Function IsExcelFormatOkDalnoLorRisk(dt As DataTable) As Boolean
        Dim result As Boolean = True
        Try
            ' DataColumnCollection looks a name up exactly first and then falls back to a
            ' case-insensitive match, so a header that differs only in letter case still passes.
            If dt.Columns("DOSYA NO") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'DOSYA NO' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("İCRA DAİRESİ") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'İCRA DAİRESİ' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("DOSYA NUMARASI") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'DOSYA NUMARASI' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("BİRİME ATAMA VEYA DEVIR TARİHİ") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'BİRİME ATAMA VEYA DEVIR TARİHİ' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("SON TAHSİLAT TARİHİ") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'SON TAHSİLAT TARİHİ' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("TCKN") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'TCKN' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("AD SOYAD") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'AD SOYAD' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("MÜŞTERİ NO") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'MÜŞTERİ NO' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("KAYNAK TAKİP HESAP") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'KAYNAK TAKİP HESAP' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("VKN") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'VKN' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("GÜNCEL BAKİYE TOPLAMI") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'GÜNCEL BAKİYE TOPLAMI' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

        Catch ex As Exception
            ' This runs when dt is Nothing, because reading dt.Columns then throws
            ' NullReferenceException. It shows a generic message in place of a column name.
            MessageBox.Show("Excel kolonları kontrolü yapılırken bir hata oluştu. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
        ' result is never reassigned, so True comes back only when no header check returned early
        ' and nothing threw.
        Return result
    End Function

    ''' <summary>
    ''' Same pattern as the risk check, but for ten mixed-case headers: file and customer number,
    ''' birth date, father's name, two payment-order delivery fields, province and three phone
    ''' columns. Every message here starts with "Adres". The catch path shows the same generic text
    ''' as the risk check.
    ''' </summary>
    Private Function IsExcelFormatOkDalnoLorIletisim(dt As DataTable) As Boolean
        Dim result As Boolean = True
        Try
            If dt.Columns("Dosya No") Is Nothing Then
                MessageBox.Show("Adres Dosya formatı geçersiz. 'Dosya No' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("Müşteri No") Is Nothing Then
                MessageBox.Show("Adres Dosya formatı geçersiz. 'Müşteri No' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Doğum Tarihi") Is Nothing Then
                MessageBox.Show("Adres Dosya formatı geçersiz. 'Doğum Tarihi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Baba Adı") Is Nothing Then
                MessageBox.Show("Adres Dosya formatı geçersiz. 'Baba Adı' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Ödeme Emri Tebliğ Şekli") Is Nothing Then
                MessageBox.Show("Adres Dosya formatı geçersiz. 'Ödeme Emri Tebliğ Şekli' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Ödeme Emri Tebliğ Teslim Tarihi") Is Nothing Then
                MessageBox.Show("Adres Dosya formatı geçersiz. 'Ödeme Emri Tebliğ Teslim Tarihi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("İl") Is Nothing Then
                MessageBox.Show("Adres Dosya formatı geçersiz. 'İl' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Telefon 1") Is Nothing Then
                MessageBox.Show("Adres Dosya formatı geçersiz. 'Telefon 1' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Telefon 2") Is Nothing Then
                MessageBox.Show("Adres Dosya formatı geçersiz. 'Telefon 2' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Telefon 3") Is Nothing Then
                MessageBox.Show("Adres Dosya formatı geçersiz. 'Telefon 3' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

        Catch ex As Exception
            MessageBox.Show("Excel kolonları kontrolü yapılırken bir hata oluştu. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
        Return result
    End Function


    Private Sub txtFilePathRiskDalnoLor_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFilePathRiskDalnoLor.ButtonClick
        ' All three browse buttons share OpenFileDialog1. If the dialog is cancelled, the box
        ' keeps its previous path.
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            txtFilePathRiskDalnoLor.Text = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub txtFilePathIletisimDalnoLor_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFilePathIletisimDalnoLor.ButtonClick
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            txtFilePathIletisimDalnoLor.Text = OpenFileDialog1.FileName
        End If
    End Sub
    ''' <summary>
    ''' This fills the address-report path, which the import handler passes as the second argument
    ''' even though it is checked third.
    ''' </summary>
    Private Sub ButtonEditAdresRaporDosyaYol_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEditAdresRaporDosyaYol.ButtonClick
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            ButtonEditAdresRaporDosyaYol.Text = OpenFileDialog1.FileName
        End If
    End Sub
    ''' <summary>
    ''' Async Sub event handler: it checks its inputs, locks the buttons, awaits the import and
    ''' unlocks the buttons again. The checks run in the order risk, phone, address, group, and each
    ''' shows its own message and returns without touching the controls. A path is only tested for
    ''' being empty, so a path to a missing file gets through to the import call.
    ''' </summary>
    Private Async Sub btnImportDalnoLor_Click(sender As Object, e As EventArgs) Handles btnImportDalnoLor.Click
        If txtFilePathRiskDalnoLor.Text = "" Then
            MessageBox.Show("Risk Raporu Dosya Yolu Seçmelisiniz")
            Exit Sub
        End If
        If txtFilePathIletisimDalnoLor.Text = "" Then
            MessageBox.Show("Telefon Raporu Dosya Yolu Seçmelisiniz")
            Exit Sub
        End If
        If ButtonEditAdresRaporDosyaYol.Text = "" Then
            MessageBox.Show("Adres Raporu Dosya Yolu Seçmelisiniz")
            Exit Sub
        End If
        ' Option Compare Text applies to this comparison. It is the only way the group selection
        ' is rejected here.
        If ddlGroupDalnoLor.SelectedItem.Value = "" Then
            MessageBox.Show("Kurum Seçmelisiniz")
            Exit Sub
        End If
        Try
            ' The result labels and error link are hidden before the import. Nothing in this
            ' handler shows them again; the shown code sets them only to hidden.
            lblRecordsInfoDalnoLor.Visible = False
            lnkErrorsDalnoLor.Visible = False
            lblRecordsDalnoLor.Visible = False
            ' Disabling the import and cancel buttons blocks a second click, or closing through
            ' cancel, while the awaited import is still running.
            btnImportDalnoLor.Enabled = False
            btnCancel.Enabled = False

            ' Value is converted implicitly to Integer. A non-numeric value throws here, inside
            ' the Try, and ends up in the catch below. The import call then takes the paths in the
            ' order risk, address, phone, not the order they are checked above.
            Dim kurum As Integer = ddlGroupDalnoLor.SelectedItem.Value

            ' Async DalnoLorExcelIceriAktar çağırılıyor
            Await ExcelAktar.DalnoLorExcelIceriAktar(
                txtFilePathRiskDalnoLor.Text,
                ButtonEditAdresRaporDosyaYol.Text,
                txtFilePathIletisimDalnoLor.Text,
                kurum
            )

            ' In WinForms the await resumes on the UI thread, so the buttons can be re-enabled
            ' directly without Invoke.
            btnImportDalnoLor.Enabled = True
            btnCancel.Enabled = True

        Catch ex As Exception
            ' ex.ToString() shows the exception type, message and stack trace to the user. The
            ' buttons are restored here as well, so a failed import still leaves the form usable.
            MessageBox.Show(ex.ToString(), "Hata", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            btnImportDalnoLor.Enabled = True
            btnCancel.Enabled = True
        End Try
    End Sub


End Class
