' Validates DataTables read from four kinds of spreadsheet reports before import, by checking that
' each table has the column headers it needs. Each of the four functions takes one table and
' checks the required column names in a fixed order. At the first missing column it shows an error
' dialog naming the report and the column, then returns False. A table with every required column
' returns True without any dialog, and extra columns are ignored. All four functions require the
' "Takip ID" column, so the four report tables share that header. The functions keep no state and
' can be called in any order.
Imports DevExpress.XtraEditors
Imports Renci.SshNet.Messages
Imports DevExpress.CodeParser
Imports System.Net.WebRequestMethods
Imports DevExpress.XtraSpreadsheet.Fields
Imports System.Drawing.Imaging
Imports System.Data.SqlClient
Imports DevExpress.XtraSpreadsheet
Imports System.Security.Cryptography
Imports Renci.SshNet.Security.Chaos.NaCl
Imports DevExpress.XtraEditors.Filtering.Templates
Imports DevExpress.XtraSpreadsheet.Commands
Imports DevExpress.XtraEditors.Filtering
Imports DevExpress.Office.History
Imports DevExpress.Compression
Imports DevExpress.XtraEditors.DXErrorProvider
Imports System.Transactions
Imports System.Net.Security
Imports DevExpress.Office.Crypto
Imports DevExpress.XtraPrinting.Native.ExportOptionsPropertiesNames
Imports DevExpress.XtraPrinting.Native
Imports System.Windows.Forms
Imports MySqlConnector

Partial Public Class ImportCustomer
    Inherits XtraForm

    ''' <summary>
    ''' Checks the transfer report table for nine required headers and returns True only when all
    ''' nine are present; otherwise it shows one error dialog and returns False. Example: if a table
    ''' is missing both "Adı" and "İcra No", only "Adı" is reported, because the checks run top to
    ''' bottom and the first failure returns.
    ''' </summary>
    Private Function IsExcelFormatOkTurkcell1(ByVal dt As DataTable) As Boolean

        ' Starts as True and is never changed, so reaching the end of the Try means every check
        ' passed.
        Dim Rt As Boolean = True

        Try

            ' DataColumnCollection.Item(String) returns Nothing instead of throwing when no column
            ' has that name, which is why each check compares the result with Nothing.
            If dt.Columns.Item("Takip ID") Is Nothing Then
                MessageBox.Show("Transfer Edilen Dosyalar Raporu Dosya formatı geçersiz. 'Takip ID' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)

                Return False
            End If

            If dt.Columns.Item("Transfer Tarihi") Is Nothing Then
                MessageBox.Show("Transfer Edilen Dosyalar Raporu Dosya formatı geçersiz. 'Transfer Tarihi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)

                Return False
            End If

            If dt.Columns.Item("Adı") Is Nothing Then
                MessageBox.Show("Transfer Edilen Dosyalar Raporu Dosya formatı geçersiz. 'Adı' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns.Item("Soyadı") Is Nothing Then
                MessageBox.Show("Transfer Edilen Dosyalar Raporu Dosya formatı geçersiz. 'Soyadı' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns.Item("Dosya Aşaması") Is Nothing Then
                MessageBox.Show("Transfer Edilen Dosyalar Raporu Dosya formatı geçersiz. 'Dosya Aşaması' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns.Item("Kapanış Tarihi") Is Nothing Then
                MessageBox.Show("Transfer Edilen Dosyalar Raporu Dosya formatı geçersiz. 'Kapanış Tarihi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns.Item("İcra Dairesi") Is Nothing Then
                MessageBox.Show("Transfer Edilen Dosyalar Raporu Dosya formatı geçersiz. 'İcra Dairesi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns.Item("İcra No") Is Nothing Then
                MessageBox.Show("Transfer Edilen Dosyalar Raporu Dosya formatı geçersiz. 'İcra No' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns.Item("Takip Tutarı") Is Nothing Then
                MessageBox.Show("Transfer Edilen Dosyalar Raporu Dosya formatı geçersiz. 'Takip Tutarı' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

        Catch ex As Exception
            ' Reached when checking the columns throws, for instance when dt itself is Nothing and
            ' dt.Columns cannot be read. The caller gets False and a generic message instead of an
            ' exception.
            MessageBox.Show("Excel kolonları kontrolü yapılırken bir hata oluştu. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Return False
        End Try

        ' Only reached when none of the checks above returned early.
        Return Rt
    End Function

    ''' <summary>
    ''' Checks the contact report table for two headers, "Takip ID" and "İrtibat No". It reports
    ''' only the first missing header and falls back to the same generic message on an exception.
    ''' </summary>
    Private Function IsExcelFormatOkTurkcell2(ByVal dt As DataTable) As Boolean

        Dim Rt As Boolean = True

        Try


            ' Checked first, so a table without the shared key header is rejected before its
            ' report-specific column is examined.
            If dt.Columns.Item("Takip ID") Is Nothing Then
                MessageBox.Show("Abone Irtibat Bilgileri Raporu Dosya formatı geçersiz. 'Takip ID' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns.Item("İrtibat No") Is Nothing Then
                MessageBox.Show("Abone Irtibat Bilgileri Raporu Dosya formatı geçersiz. 'İrtibat No' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

        Catch ex As Exception
            MessageBox.Show("Excel kolonları kontrolü yapılırken bir hata oluştu. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

        Return Rt
    End Function

    ''' <summary>
    ''' Checks the identity report table for five headers: "Takip ID", "Baba Adı", "Anne Adı",
    ''' "Doğum Tarihi" and "TCKN". Only the presence of each column is checked; cell values such as
    ''' dates or identity numbers are not validated here.
    ''' </summary>
    Private Function IsExcelFormatOkTurkcell3(ByVal dt As DataTable) As Boolean

        Dim Rt As Boolean = True

        Try


            If dt.Columns.Item("Takip ID") Is Nothing Then
                MessageBox.Show("Abone Kimlik Bilgileri Dosya formatı geçersiz. 'Takip ID' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns.Item("Baba Adı") Is Nothing Then
                MessageBox.Show("Abone Kimlik Bilgileri Dosya formatı geçersiz. 'Baba Adı' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns.Item("Anne Adı") Is Nothing Then
                MessageBox.Show("Abone Kimlik Bilgileri Dosya formatı geçersiz. 'Anne Adı' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If dt.Columns.Item("Doğum Tarihi") Is Nothing Then
                MessageBox.Show("Abone Kimlik Bilgileri Dosya formatı geçersiz. 'Doğum Tarihi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            ' This is the last check; if it passes, control leaves the Try and the function
            ' returns True.
            If dt.Columns.Item("TCKN") Is Nothing Then
                MessageBox.Show("Abone Kimlik Bilgileri Dosya formatı geçersiz. 'TCKN' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)


                Return False
            End If


        Catch ex As Exception
            MessageBox.Show("Excel kolonları kontrolü yapılırken bir hata oluştu. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

        Return Rt
    End Function

    ''' <summary>
    ''' Checks the address report table for "Takip ID" and "Adres Şehir Kod" only, using the same
    ''' message-then-False pattern as the other three functions.
    ''' </summary>
    Private Function IsExcelFormatOkTurkcell4(ByVal dt As DataTable) As Boolean

        Dim Rt As Boolean = True

        Try


            If dt.Columns.Item("Takip ID") Is Nothing Then
                MessageBox.Show("Abone Adres Bilgileri Dosya formatı geçersiz. 'Takip ID' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            ' The city code column is the only address column required; any other address columns
            ' in the sheet are neither required nor rejected.
            If dt.Columns.Item("Adres Şehir Kod") Is Nothing Then
                MessageBox.Show("Abone Adres Bilgileri Dosya formatı geçersiz. 'Adres Şehir Kod' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

        Catch ex As Exception
            MessageBox.Show("Excel kolonları kontrolü yapılırken bir hata oluştu. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

        ' True here means both headers exist. A table with the right headers and no rows still
        ' passes, because no rows are inspected.
        Return Rt
    End Function


End Class
