' Imports collection records from an Excel file into customer promise records for the group chosen
' in the form. The OK button handler reads the workbook, resets the error workbook with a header
' row, checks the required columns and saves a timestamped copy of the source file. For each row,
' it finds the customer by group and file number. It then either marks that customer's unpaid
' promise on the same date as paid, or inserts a new promise that is already paid. Rejected rows
' go to the error workbook through WriteExcelRow, which needs the file WriteExcelHeader created,
' and the error link opens that file.
Option Compare Text
Imports Asterisk.NET
Imports System.IO
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports Model
Imports MySql.Data.MySqlClient
Partial Public Class ImportPayment
    Inherits DevExpress.XtraEditors.XtraForm

	''' <summary>
	''' Checks the three required column names in order and stops at the first one missing, so the
	''' user sees one message per attempt. It returns True only when all three columns exist.
	''' </summary>
	Private Function IsExcelFormatOkYts(dt As DataTable) As Boolean
		Dim IsOk As Boolean = True

		Try
			' Takip ID kolonu kontrolü (Zorunlu alan)
			If dt.Columns("Takip ID") Is Nothing Then
				MessageBox.Show("Dosya formatı geçersiz. 'Takip ID' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Return False
			End If

			' Tahsilat Tarihi kolonu kontrolü (Zorunlu alan)
			If dt.Columns("Tahsilat Tarihi") Is Nothing Then
				MessageBox.Show("Dosya formatı geçersiz. 'Tahsilat Tarihi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Return False
			End If

			' Tahsilat Tutarı kolonu kontrolü (Zorunlu alan)
			If dt.Columns("Tahsilat Tutarı") Is Nothing Then
				MessageBox.Show("Dosya formatı geçersiz. 'Tahsilat Tutarı' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
				Return False
			End If

		Catch ex As Exception
			MessageBox.Show("Excel kolonları kontrolü yapılırken bir hata oluştu. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
			Return False
		End Try

		Return IsOk
	End Function
	Private Sub btnOkYts_Click(sender As Object, e As EventArgs) Handles btnOkYts.Click
		' With Option Compare Text in effect, this string comparison is case-insensitive.
		If txtFilePathYts.Text = "" Then
			MessageBox.Show("Dosya Yolu Seçmelisiniz")
			Exit Sub
		End If
		If ddlGroupYts.SelectedItem.Value = "" Then
			MessageBox.Show("Kurum Seçmelisiniz")
			Exit Sub
		End If
		Try
			btnOkYts.Enabled = False
			btnCancel.Enabled = False
			Dim ds As DataSet = ReadBigExcel(txtFilePathYts.Text, 1, "")
			' An empty dataset ends the import with nothing logged, and the buttons are enabled
			' again so the user can retry.
			If ds.Tables.Count = 0 Then
				btnOkYts.Enabled = True
				btnCancel.Enabled = True
				Exit Sub
			End If
			' The error workbook is recreated before validation, so every click clears the
			' previous run's rejected rows, even if the format check then fails.
			WriteExcelHeader(ds.Tables(0))
			Dim GroupId As Integer = ddlGroupYts.SelectedItem.Value
			If Not IsExcelFormatOkYts(ds.Tables(0)) Then
				btnOkYts.Enabled = True
				btnCancel.Enabled = True
				Exit Sub
			End If
			' The copy name includes the time down to the second. File.Copy does not overwrite, so
			' a second import within the same second throws, and the outer Catch reports it.
			Dim DocPath As String = Application.StartupPath & "\log\Import" & Now.ToString("dd-MM-yyyy HH-mm-ss") & "-Ödeme Sözü Kopya.xlsx"
			File.Copy(txtFilePathYts.Text, DocPath)
			Dim Log As New Logger
			Log.WriteLog("Ödeme Sözü Import(Yts)", "", "Ödeme Sözü Dosyası Import Edildi:" & txtFilePathYts.Text & " Kopyası : " & DocPath)
			Dim Added As Integer = 0
			Dim Deleted As Integer = 0
			Dim Updated As Integer = 0
			Dim Errors As Integer = 0
			LogDb("Ödeme Sözü Import(YTS)", "Ödeme Sözü Dosyası Import Ediliyor : " & txtFilePathYts.Text & " Kopyası : " & DocPath & " Toplam Kayıt : " & ds.Tables(0).Rows.Count)
			Dim RecordCounter As Integer = 0

			' Each row ends in one of three ways: counted as Updated, counted as Added, or written
			' to the error workbook and counted as an error.
			For Each rw As DataRow In ds.Tables(0).Rows
				Try
                    If True Then
                        ' DoEvents lets the progress labels repaint during the long loop. The OK
                        ' and Cancel buttons stay disabled meanwhile, so the handler cannot be
                        ' started again from them.
                        Application.DoEvents()
                        RecordCounter += 1
                        Imported = True
                        lblRecordsYts.Text = "Kayıtlar Aktarılıyor : " & RecordCounter & "/" & ds.Tables(0).Rows.Count

						' A row without a Takip ID is rejected before any database access. The
						' GoTo skips the lookup, but execution still reaches the summary label at
						' NextRow.
						If ChkNothing(rw("Takip ID"), "") = "" Then
							WriteExcelRow(rw, "Zorunlu Alanlar Yok")
							Errors += 1
							lnkErrorsyts.Text = "Hatalı Kayıtlar : " & Errors
							lnkErrorsyts.Visible = True
                            GoTo RowRejected
                        End If
                        Dim CustomerId As Integer = 0
                        Dim customerAgent As Integer = 0
                        ' Settings are read again for every row, and each query below opens and
                        ' closes its own connection.
                        Dim cfg = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                        Dim Areader As MySqlDataReader
                        Dim AConn As New MySqlConnection("server=" & cfg.ServerIp & ";user=asistan;database=phonebook;port=" & cfg.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                        Dim ACommand As MySqlCommand
                        Dim ASQL As String = "Select RecId,Agent From Customers Where GroupId=@GroupId and FileNo=@FileNo"
                        ACommand = New MySqlCommand(ASQL, AConn)
                        ACommand.Parameters.AddWithValue("@GroupId", GroupId)
                        ACommand.Parameters.AddWithValue("@FileNo", rw("Takip ID"))
                        AConn.Open()
                        Areader = ACommand.ExecuteReader()
                        ' Only the first matching customer is used. If nothing matches, CustomerId
                        ' stays 0 and the row falls to the "Föy Bulunamadı" branch.
                        If Areader.Read Then
                            CustomerId = ChkNullToNumber(Areader("RecId"), 0)
                            customerAgent = ChkNullToNumber(Areader("Agent"), 0)
                        End If
                        AConn.Close()

                        If CustomerId > 0 Then
                            Dim PromiseId As Integer = 0
                            Dim AConnp As New MySqlConnection("server=" & cfg.ServerIp & ";user=asistan;database=phonebook;port=" & cfg.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                            Dim ACommandp As MySqlCommand
                            ' ExecuteScalar returns the RecId of the first matching unpaid
                            ' promise, or nothing, which ChkNullToNumber turns into 0 to select
                            ' the insert path.
                            Dim ASQLp As String = "Select RecId From CustomerPromises Where IsPayed=0 and CustomerId=@CustomerId and PromiseDate=@PromiseDate"
                            ACommandp = New MySqlCommand(ASQLp, AConnp)
                            ACommandp.Parameters.AddWithValue("@CustomerId", CustomerId)
                            ACommandp.Parameters.AddWithValue("@PromiseDate", ConvertDate(rw("Tahsilat Tarihi")))
                            AConnp.Open()
                            PromiseId = ChkNullToNumber(ACommandp.ExecuteScalar, 0)
                            AConnp.Close()
                            ' An unpaid promise on the collection date is settled in place, and
                            ' PayedValue takes the sheet amount.
                            If PromiseId > 0 Then
                                Try
                                    Dim BConn As New MySqlConnection("server=" & cfg.ServerIp & ";user=asistan;database=phonebook;port=" & cfg.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                                    Dim BCommand As MySqlCommand
                                    Dim BSQL As String = "Update CustomerPromises Set IsPayed=1,PayedValue=@PayedValue Where RecId=@RecId"
                                    BCommand = New MySqlCommand(BSQL, BConn)
                                    BCommand.Parameters.AddWithValue("@RecId", PromiseId)
                                    BCommand.Parameters.AddWithValue("@PayedValue", ChkNullToNumber(rw("Tahsilat Tutarı"), 0))
                                    BConn.Open()
                                    Try
                                        BCommand.ExecuteScalar()
                                    Finally
                                        BConn.Close()
                                    End Try
                                    Updated += 1
                                    ' After a successful update, the jump to NextRow skips the
                                    ' insert block, so a row never both updates and inserts.
                                    GoTo NextRow
                                Catch exb As Exception
                                    WriteExcelRow(rw, exb.ToString)
                                    Errors += 1
                                    lnkErrorsyts.Text = "Hatalı Kayıtlar : " & Errors
                                    lnkErrorsyts.Visible = True
                                    ' A failed update is recorded and also skips the insert, so no
                                    ' second promise is created for that row.
                                    GoTo NextRow
                                End Try
                            End If
                            ' This block runs only when no unpaid promise exists for that date. It
                            ' inserts a promise marked paid, with PromiseValue and PayedValue both
                            ' set to the sheet amount, Agent set to the text "Import", and
                            ' AgentNumber copied from the customer's Agent column.
                            Try
								Dim BConn As New MySqlConnection("server=" & cfg.ServerIp & ";user=asistan;database=phonebook;port=" & cfg.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
								Dim BCommand As MySqlCommand
								Dim BSQL As String = "Insert Into CustomerPromises(CustomerId,Agent,PromiseDate,PromiseValue,PayedValue,IsPayed,AgentNumber) Values(@CustomerId,@Agent,@PromiseDate,@PromiseValue,@PayedValue,1,@AgentNumber)"
								BCommand = New MySqlCommand(BSQL, BConn)
								BCommand.Parameters.AddWithValue("@CustomerId", CustomerId)
								BCommand.Parameters.AddWithValue("@Agent", "Import")
								BCommand.Parameters.AddWithValue("@PromiseDate", ConvertDate(rw("Tahsilat Tarihi")))
								BCommand.Parameters.AddWithValue("@PromiseValue", ChkNullToNumber(rw("Tahsilat Tutarı"), 0))
								BCommand.Parameters.AddWithValue("@PayedValue", ChkNullToNumber(rw("Tahsilat Tutarı"), 0))
								BCommand.Parameters.AddWithValue("@AgentNumber", customerAgent)
								BConn.Open()
								Try
									BCommand.ExecuteScalar()
								Finally
									BConn.Close()
								End Try
								Added += 1
								GoTo NextRow
                            Catch exb As Exception
                                WriteExcelRow(rw, exb.ToString)
								Errors += 1
								lnkErrorsyts.Text = "Hatalı Kayıtlar : " & Errors
								lnkErrorsyts.Visible = True
                            End Try
                        Else
                            WriteExcelRow(rw, "Föy Bulunamadı")
							Errors += 1
							lnkErrorsyts.Text = "Hatalı Kayıtlar : " & Errors
							lnkErrorsyts.Visible = True
                        End If
RowRejected:
                    End If
                Catch ex As Exception
                    Try
                        WriteExcelRow(rw, ex.ToString)
                        Errors += 1
                        lnkErrorsyts.Text = "Hatalı Kayıtlar : " & Errors
                        lnkErrorsyts.Visible = True
                    Catch ex2 As Exception
                    End Try
                End Try
NextRow:
                ' The summary label is refreshed after every row, whatever the outcome. Every path
                ' through the loop body ends here.
                lblRecordsYtsInfo.Text = "Eklenen Kayıt : " & Added & " Güncellenen Kayıt : " & Updated & " Silinen Kayıt : " & Deleted & " Hatalı Kayıt : " & Errors & " Toplam Kayıt : " & ds.Tables(0).Rows.Count
			Next
			' Writes the final counts to the database log once all rows are processed.
			LogDb("Excel Import YTS", "Excel Dosyası Import Edildi Eklenen Kayıt : " & Added & " Güncellenen Kayıt : " & Updated & " Silinen Kayıt : " & Deleted & " Hatalı Kayıt : " & Errors & " Toplam Kayıt : " & ds.Tables(0).Rows.Count)
			btnOkYts.Enabled = True
			btnCancel.Enabled = True
		Catch ex As Exception
			MessageBox.Show(ex.ToString, "Hata", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
			btnOkYts.Enabled = True
			btnCancel.Enabled = True
		End Try
	End Sub
	''' <summary>
	''' Opens the error workbook at the same path that WriteExcelHeader and WriteExcelRow write to.
	''' </summary>
	Private Sub lnkErrorsyts_OpenLinkyts(sender As Object, e As DevExpress.XtraEditors.Controls.OpenLinkEventArgs) Handles lnkErrorsyts.OpenLink
		Dim Fileopener As New Process()
		Fileopener.StartInfo.FileName = Application.StartupPath & "\data\Ödeme Sözü Hatalı Kayıtlar.xlsx"
		Fileopener.Start()
	End Sub
	''' <summary>
	''' Deletes and recreates the error workbook with one sheet. Header cells use the column
	''' captions at their ordinal positions, plus an extra "Hata" column. For example, three source
	''' columns give captions in cells 0 to 2 and "Hata" in cell 3.
	''' </summary>
	Private Sub WriteExcelHeader(dt As DataTable)
		Dim DocPath As String = Application.StartupPath & "\data\Ödeme Sözü Hatalı Kayıtlar.xlsx"
		' Check if file exists, if so, delete it to ensure we create a new one with headers
		If System.IO.File.Exists(DocPath) Then
			System.IO.File.Delete(DocPath)
		End If
		Try
			Using fileStream As New System.IO.FileStream(DocPath, System.IO.FileMode.Create)
				Dim workbook As NPOI.SS.UserModel.IWorkbook = New NPOI.XSSF.UserModel.XSSFWorkbook()
				Dim sheet As NPOI.SS.UserModel.ISheet = workbook.CreateSheet()
				Dim header As NPOI.SS.UserModel.IRow = sheet.CreateRow(0)

				For Each column As DataColumn In dt.Columns
					header.CreateCell(column.Ordinal).SetCellValue(column.Caption)
				Next
				header.CreateCell(dt.Columns.Count).SetCellValue("Hata")
				workbook.Write(fileStream, False)
			End Using
		Catch ex As Exception
			' Failures are only shown in a message box and are not rethrown, so the import goes on
			' even if the header could not be written.
			MsgBox(ex.ToString)
		End Try
	End Sub
	''' <summary>
	''' Loads the whole error workbook into memory, adds one row after the last used row, and then
	''' rewrites the file with FileMode.Create. Each rejected row therefore costs a full read and
	''' write of the file.
	''' </summary>
	Private Sub WriteExcelRow(ByRef row As DataRow, ByVal Err As String)
		Dim DocPath As String = Application.StartupPath & "\data\Ödeme Sözü Hatalı Kayıtlar.xlsx"
		Try
			Using File1stream = New FileStream(DocPath, FileMode.Open, System.IO.FileAccess.Read)
				Dim workbook As NPOI.SS.UserModel.IWorkbook = New NPOI.XSSF.UserModel.XSSFWorkbook(File1stream)
				Dim sheet As NPOI.SS.UserModel.ISheet = workbook.GetSheetAt(0)
				' With only the header present, LastRowNum is 0, so the first rejected row goes to
				' row 1.
				Dim Nrow As NPOI.SS.UserModel.IRow = sheet.CreateRow(sheet.LastRowNum + 1)
				Using file2stream As New FileStream(DocPath, FileMode.Create, System.IO.FileAccess.Write)
					' Veri satırlarını yaz
					For Each column As DataColumn In row.Table.Columns
						' Values are written as text at the same ordinals as the header captions,
						' so they line up under the right headers.
						Nrow.CreateCell(column.Ordinal).SetCellValue(row(column.Ordinal).ToString())
					Next

					' Son sütuna "Hata" mesajını ekle
					Nrow.CreateCell(row.Table.Columns.Count).SetCellValue(Err)

					workbook.Write(file2stream, False)
					file2stream.Close()
				End Using
				File1stream.Close()
			End Using
		Catch ex As Exception
			' As in WriteExcelHeader, the error is shown but not rethrown, so the calling loop
			' goes on to its next step.
			MsgBox(ex.ToString)
		End Try
	End Sub
End Class
