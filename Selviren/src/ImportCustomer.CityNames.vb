' Holds part of the ImportCustomer form: a lookup that turns an id string into a province name,
' two handlers that fill file-path editors from open-file dialogs, and two validators that check
' whether a loaded DataTable has the columns each import file needs. The validators take a
' DataTable that was built elsewhere, show the first missing column in a modal error box and
' return False so the caller can stop the import. The methods share no state beyond the form's
' controls and its two dialogs. Option Compare Text makes the string Select Case below use text
' comparison instead of binary comparison.
Option Compare Text
Imports System.Runtime.CompilerServices
Imports DevExpress.Utils.Flyout
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraExport.Helpers
Imports DevExpress.XtraGrid.Views.Grid
Imports MySqlConnector
Imports ServicesTakibiWA.DispatcherService
Imports ZstdSharp.Unsafe
Partial Public Class ImportCustomer
    Inherits DevExpress.XtraEditors.XtraForm


#Region "citiesList"


    ''' <summary>
    ''' Maps the id strings "1" through "81" to names; each of those 81 values has exactly one case.
    ''' For example, getCityName("34") returns "İstanbul" and getCityName("6") returns "Ankara".
    ''' Matching is on the whole string, so "06", " 6" or "6.0" match no case. The cases are ordered
    ''' by name, not by id, but because every id appears only once the order does not change any
    ''' result.
    ''' </summary>
    Private Function getCityName(id As String) As String
        ' Starting with an empty string means an unknown id, or Nothing, comes back as "" rather
        ' than raising an error. Callers have to treat "" as "not found".
        Dim name As String = ""
        Select Case id
            Case "1"
                name = "Adana"
                ' A VB Select Case never falls through to the next case, so each branch ends after
                ' its assignment whether or not Exit Select is written.
                Exit Select
            Case "2"
                name = "Adıyaman"
                Exit Select
            Case "3"
                name = "Afyonkarahisar"
                Exit Select
            Case "4"
                name = "Ağrı"
                Exit Select
            Case "68"
                name = "Aksaray"
                Exit Select
            Case "5"
                name = "Amasya"
                Exit Select
            Case "6"
                name = "Ankara"
                Exit Select
            Case "7"
                name = "Antalya"
                Exit Select
            Case "75"
                name = "Ardahan"
                Exit Select
            Case "8"
                name = "Artvin"
                Exit Select
            Case "9"
                name = "Aydın"
                Exit Select
            Case "10"
                name = "Balıkesir"
                Exit Select
            Case "74"
                name = "Bartın"
                Exit Select
            Case "72"
                name = "Batman"
                Exit Select
            Case "69"
                name = "Bayburt"
                Exit Select
            Case "11"
                name = "Bilecik"
                Exit Select
            Case "12"
                name = "Bingöl"
                Exit Select
            Case "13"
                name = "Bitlis"
                Exit Select
            Case "14"
                name = "Bolu"
                Exit Select
            Case "15"
                name = "Burdur"
                Exit Select
            Case "16"
                name = "Bursa"
                Exit Select
            Case "17"
                name = "Çanakkale"
                Exit Select
            Case "18"
                name = "Çankırı"
                Exit Select
            Case "19"
                name = "Çorum"
                Exit Select
            Case "20"
                name = "Denizli"
                Exit Select
            Case "21"
                name = "Diyarbakır"
                Exit Select
            Case "81"
                name = "Düzce"
                Exit Select
            Case "22"
                name = "Edirne"
                Exit Select
            Case "23"
                name = "Elazığ"
                Exit Select
            Case "24"
                name = "Erzincan"
                Exit Select
            Case "25"
                name = "Erzurum"
                Exit Select
            Case "26"
                name = "Eskişehir"
                Exit Select
            Case "27"
                name = "Gaziantep"
                Exit Select
            Case "28"
                name = "Giresun"
                Exit Select
            Case "29"
                name = "Gümüşhane"
                Exit Select
            Case "30"
                name = "Hakkari"
                Exit Select
            Case "31"
                name = "Hatay"
                Exit Select
            Case "76"
                name = "Iğdır"
                Exit Select
            Case "32"
                name = "Isparta"
                Exit Select
            Case "34"
                name = "İstanbul"
                Exit Select
            Case "35"
                name = "İzmir"
                Exit Select
            Case "46"
                name = "Kahramanmaraş"
                Exit Select
            Case "78"
                name = "Karabük"
                Exit Select
            Case "70"
                name = "Karaman"
                Exit Select
            Case "36"
                name = "Kars"
                Exit Select
            Case "37"
                name = "Kastamonu"
                Exit Select
            Case "38"
                name = "Kayseri"
                Exit Select
            Case "71"
                name = "Kırıkkale"
                Exit Select
            Case "39"
                name = "Kırklareli"
                Exit Select
            Case "40"
                name = "Kırşehir"
                Exit Select
            Case "79"
                name = "Kilis"
                Exit Select
            Case "41"
                name = "Kocaeli"
                Exit Select
            Case "42"
                name = "Konya"
                Exit Select
            Case "43"
                name = "Kütahya"
                Exit Select
            Case "44"
                name = "Malatya"
                Exit Select
            Case "45"
                name = "Manisa"
                Exit Select
            Case "47"
                name = "Mardin"
                Exit Select
            Case "33"
                name = "Mersin"
                Exit Select
            Case "48"
                name = "Muğla"
                Exit Select
            Case "49"
                name = "Muş"
                Exit Select
            Case "50"
                name = "Nevşehir"
                Exit Select
            Case "51"
                name = "Niğde"
                Exit Select
            Case "52"
                name = "Ordu"
                Exit Select
            Case "80"
                name = "Osmaniye"
                Exit Select
            Case "53"
                name = "Rize"
                Exit Select
            Case "54"
                name = "Sakarya"
                Exit Select
            Case "55"
                name = "Samsun"
                Exit Select
            Case "56"
                name = "Siirt"
                Exit Select
            Case "57"
                name = "Sinop"
                Exit Select
            Case "58"
                name = "Sivas"
                Exit Select
            Case "63"
                name = "Şanlıurfa"
                Exit Select
            Case "73"
                name = "Şırnak"
                Exit Select
            Case "59"
                name = "Tekirdağ"
                Exit Select
            Case "60"
                name = "Tokat"
                Exit Select
            Case "61"
                name = "Trabzon"
                Exit Select
            Case "62"
                name = "Tunceli"
                Exit Select
            Case "64"
                name = "Uşak"
                Exit Select
            Case "65"
                name = "Van"
                Exit Select
            Case "77"
                name = "Yalova"
                Exit Select
            Case "66"
                name = "Yozgat"
                Exit Select
            Case "67"
                name = "Zonguldak"
                Exit Select
        End Select
        ' The result is a single return point. It is either the matched name or the initial "".
        Return name
    End Function


#End Region


#Region "Yts7"

    ''' <summary>
    ''' Copies the chosen path into the first editor only when the user confirms with OK. If the
    ''' dialog is cancelled, any path already in the editor stays as it was.
    ''' </summary>
    Private Sub txtFilePath1Yts7_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtFilePath1Yts7.ButtonClick
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            ' Only the path text is stored here. Opening and reading the file happen later, from
            ' this text.
            txtFilePath1Yts7.Text = OpenFileDialog1.FileName
        End If
    End Sub
    ''' <summary>
    ''' Same pattern for the second file, using its own dialog. This keeps the folder and filter of
    ''' each dialog separate from the first.
    ''' </summary>
    Private Sub txtFilePath2Yts7_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtFilePath2Yts7.ButtonClick
        If OpenFileDialog2.ShowDialog() = DialogResult.OK Then
            txtFilePath2Yts7.Text = OpenFileDialog2.FileName
        End If
    End Sub
    ''' <summary>
    ''' Checks the main data table for 17 required column headers, one at a time in a fixed order.
    ''' It stops at the first header that is missing, so the user sees one message per attempt even
    ''' if several columns are absent. Only the presence of each column is tested. Row values, types
    ''' and blank cells are not checked. Headers must match the spelling used here, including
    ''' Turkish letters such as "İ" and "ı".
    ''' </summary>
    Private Function IsExcelFormatOk7Yts1(dt As DataTable) As Boolean
        ' flag is never set to False anywhere. Every failure returns directly, so reaching the end
        ' means all 17 columns were found.
        Dim flag As Boolean = True
        Try

            ' The DataColumnCollection string indexer returns Nothing for an unknown name instead
            ' of throwing, which is why each check compares against Nothing.
            If dt.Columns("Servis Dosya ID") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Servis Dosya ID' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            ' 'Servis Dosya ID' is required in this table and also in the table checked by
            ' IsExcelFormatOk7Yts2, so both files carry this same header.
            If dt.Columns("Bakiye Toplamı") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Bakiye Toplamı' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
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

            If dt.Columns("İcra Dosya Nosu") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'İcra Dosya Nosu' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Birime Atama veya Devir Tarihi") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Birime Atama veya Devir Tarihi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Vatandaslik Nosu") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Vatandaslik Nosu' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Muhatap ID") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Muhatap ID' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Adı") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Adı' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("Soyadı") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'Soyadı' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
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
            If dt.Columns("Ana Adi") Is Nothing Then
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
            If dt.Columns("İl") Is Nothing Then
                MessageBox.Show("Dosya formatı geçersiz. 'İl' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

        Catch ex As Exception
            ' This branch is reached when dt itself is Nothing, because dt.Columns then throws. It
            ' shows a general message instead of naming a column, and returns False like the
            ' column checks do.
            MessageBox.Show("Excel kolonları kontrolü yapılırken bir hata oluştu. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

        ' Returns True only after all the checks above have passed.
        Return flag
    End Function
    ''' <summary>
    ''' Checks the second table for 5 required headers. It uses the same first-missing-column rule
    ''' as IsExcelFormatOk7Yts1, but every message begins with "Adres" so the user can tell which of
    ''' the two files failed.
    ''' </summary>
    Private Function IsExcelFormatOk7Yts2(dt As DataTable) As Boolean
        Dim flag As Boolean = True
        Try

            If dt.Columns("Servis Dosya ID") Is Nothing Then
                MessageBox.Show("Adres Dosya formatı geçersiz. 'Servis Dosya ID' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            ' This header has to match character for character, including the space before the
            ' closing parenthesis. A header written without that space is reported as missing.
            If dt.Columns("İletişim Tipi (Adres ve Telefon )") Is Nothing Then
                MessageBox.Show("Adres Dosya formatı geçersiz. 'İletişim Tipi (Adres ve Telefon )' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Adresi") Is Nothing Then
                MessageBox.Show("Adres Dosya formatı geçersiz. 'Adresi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Kapanış Tipi") Is Nothing Then
                MessageBox.Show("Adres Dosya formatı geçersiz. 'Kapanış Tipi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns("Kapanış Tarihi") Is Nothing Then
                MessageBox.Show("Adres Dosya formatı geçersiz. 'Kapanış Tarihi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

        Catch ex As Exception
            ' As in the first validator, this handles a Nothing table or any error thrown while
            ' reading the columns, and the caller receives False.
            MessageBox.Show("Excel kolonları kontrolü yapılırken bir hata oluştu. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

        ' True here means all 5 columns exist. It says nothing about whether the rows contain
        ' usable data.
        Return flag
    End Function
#End Region

End Class
