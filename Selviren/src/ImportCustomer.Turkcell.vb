' Imports debtor files for one selected group from four spreadsheets that share a Takip ID column:
' a transfer report that drives the loop, plus contact, identity and address sheets that are
' looked up for each report row. The click handler checks all four paths and the group, reads and
' format-checks each sheet, backs up and logs, then walks the report rows. A row whose Takip ID
' already has a record updates that Customers row and adds a note; otherwise a new Customers row
' is inserted with phones, identity fields and a city gathered from the other sheets. Failed rows
' go to an error workbook that the error link opens. Option Compare Text makes the string = and
' Select Case comparisons here case-insensitive, including Takip ID matches and stage names.
Option Compare Text
Imports System.IO
Imports Serilog
Imports Servis

Partial Public Class ImportCustomer
	Inherits DevExpress.XtraEditors.XtraForm

	''' <summary>
	''' The checks run in order and stop at the first empty input, so the user sees one message at a
	''' time. The buttons are disabled for the whole run because the row loop calls
	''' Application.DoEvents, which would otherwise let a second click start another import.
	''' </summary>
	Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles btnOkTurkcell.Click
		If txtFilePathTurkcell1.Text = "" Then
			MessageBox.Show("Transfer Edilen Dosyalar Raporu Dosya Yolu Seçmelisiniz")
			Exit Sub
		End If
		If txtFilePathTurkcell2.Text = "" Then
			MessageBox.Show("Abone İrtibat Bilgileri Dosya Yolu Seçmelisiniz")
			Exit Sub
		End If

		If txtFilePathTurkcell3.Text = "" Then
			MessageBox.Show("Abone Kimlik Bilgileri Dosya Yolu Seçmelisiniz")
			Exit Sub
		End If

		If txtFilePathTurkcell4.Text = "" Then
			MessageBox.Show("Abone Adres Bilgileri Dosya Yolu Seçmelisiniz")
			Exit Sub
		End If
		' The selected value must also convert to Integer further down, since GroupId is declared
		' As Integer; a non-numeric value throws there and is reported by the outer Catch.
		If ddlGroupTurkcell.SelectedItem.Value = "" Then
			MessageBox.Show("Kurum Seçmelisiniz")
			Exit Sub
		End If

		Try
			btnOkTurkcell.Enabled = False
			btnCancel.Enabled = False
			' Each sheet is read and format-checked before the next one is loaded, so a bad first
			' file stops the import without reading the rest; every early Exit Sub still runs the
			' Finally block that re-enables the buttons.
			Dim ds As DataSet = ReadBigExcel(txtFilePathTurkcell1.Text, 1, "", "Takip ID")
			If Not IsExcelFormatOkTurkcell1(ds.Tables(0)) Then
				Exit Sub
			End If
			Dim ds2 As DataSet = ReadBigExcel(txtFilePathTurkcell2.Text, 1, "", "Takip ID")
			If Not IsExcelFormatOkTurkcell2(ds2.Tables(0)) Then
				Exit Sub
			End If
			Dim ds3 As DataSet = ReadBigExcel(txtFilePathTurkcell3.Text, 1, "", "Takip ID")
			If Not IsExcelFormatOkTurkcell3(ds3.Tables(0)) Then
				Exit Sub
			End If
			Dim ds4 As DataSet = ReadBigExcel(txtFilePathTurkcell4.Text, 1, "", "Takip ID")
			If Not IsExcelFormatOkTurkcell4(ds4.Tables(0)) Then
				Exit Sub
			End If
			If ds.Tables.Count = 0 Or ds2.Tables.Count = 0 Or ds3.Tables.Count = 0 Or ds4.Tables.Count = 0 Then
				Exit Sub
			End If
			Dim GroupId As Integer = ddlGroupTurkcell.SelectedItem.Value

			' Called once before the loop, ahead of any WriteExcelRow call for a failing row.
			WriteExcelHeader(ds.Tables(0))

			Dim ayar = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
			' The setting is a string, and under Option Compare Text "true" in any letter case
			' also triggers the backup.
			If ayar.AutoExcelBackup = ("True") Then
				frmMain.BackupToExcel("Import")
			End If
			' The name is stamped to the second, and File.Copy without an overwrite argument
			' throws if that file already exists or the log folder is missing, which aborts the
			' whole import through the outer Catch before any row is processed.
			Dim backup As String = System.Windows.Forms.Application.StartupPath + "\log\Import" + Now.ToString("dd-MM-yyyy HH-mm-ss") + "-Kopya.xlsx"
			System.IO.File.Copy(txtFilePathTurkcell1.Text, backup)

			Dim backup2 As String = System.Windows.Forms.Application.StartupPath + "\log\Import Adres" + Now.ToString("dd-MM-yyyy HH-mm-ss") + "-Kopya.xlsx"
			System.IO.File.Copy(txtFilePathTurkcell2.Text, backup2)
			Dim importLogger As New Logger
			importLogger.WriteLog("Excel Import(Themis-Turkcell)", "", "Excel Dosyası Import Edildi:" & txtFilePathTurkcell1.Text & " Kopyası : " & backup)
			Dim dbAdd As Integer = 0
			Dim dbUpdate As Integer = 0
			Dim dbDel As Integer = 0
			Dim ImportError As Integer = 0
			LogDb("Excel Import(Themis-Turkcell)", "Excel Dosyası Import Ediliyor : " & txtFilePathTurkcell1.Text & " Kopyası : " & backup & " Toplam Kayıt : " & ds.Tables(0).Rows.Count)
			Dim Kayit As Integer = 0
			' Each row has its own Try, so one failing row is counted and written to the error
			' workbook while the loop goes on with the next.
			For Each dr As DataRow In ds.Tables(0).Rows
				Try
					' Lets the progress labels repaint and the form respond during a long import.
					Application.DoEvents()
					Kayit = Kayit + 1
					' Set on every attempted row, even one that then fails.
					Imported = True
					lblRecordsTurkcell.Text = "Kayıtlar Aktarılıyor : " & Kayit & "/" & ds.Tables(0).Rows.Count
					' A row with no Takip ID cannot be matched or inserted, so it is written
					' straight to the error workbook.
					If ChkNothing(dr("Takip ID"), "") = "" Then
						WriteExcelRow(dr, "Zorunlu Alanlar Yok")
						ImportError = ImportError + 1
						lnkTurkcellErrors.Text = "Hatalı Kayıtlar : " & ImportError
						lnkTurkcellErrors.Visible = True
					Else
						' A positive id selects the update path; zero or a negative value takes
						' the insert path.
						Dim id As Integer = GetRecordId(GroupId, dr("Takip ID"))

						If id > 0 Then
							' A new connection is built for each row and opened and closed around
							' each command it runs.
							Dim Conn As New MySql.Data.MySqlClient.MySqlConnection("server=" & ayar.ServerIp & ";user=asistan;database=phonebook;port=" & ayar.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;")
							Dim cmdString As String = "Update Customers set Total=@Total,FileStatus=@FileStatus,IcraDairesi=@IcraDairesi,EsasNo=@EsasNo,FileCloseDate=@FileCloseDate"
							cmdString += " Where RecId=@RecId "
							Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(cmdString, Conn)
							cmd.Parameters.AddWithValue("@Total", ChkNothing(dr("Takip Tutarı"), System.DBNull.Value))
							' Any stage not listed below, including an empty one, keeps "Derdest";
							' for example "Dosya Kapanış" becomes "İnfaz" and "Haciz" stays
							' "Haciz".
							Dim status As String = "Derdest"
							Select Case ChkNothing(dr("Dosya Aşaması"), "")
								Case "Dosya Kapanış"
									status = "İnfaz"
								Case "Haciz"
									status = "Haciz"
							End Select

							cmd.Parameters.AddWithValue("@FileStatus", status)
							cmd.Parameters.AddWithValue("@FileCloseDate", ConvertDate(dr("Kapanış Tarihi")))
							' Dots are removed, so "İst. 5." is stored as "İst 5".
							cmd.Parameters.AddWithValue("@IcraDairesi", ChkNothing(dr("İcra Dairesi"), "").ToString.Replace(".", ""))
							cmd.Parameters.AddWithValue("@EsasNo", ChkNothing(dr("İcra No"), ""))
							cmd.Parameters.AddWithValue("@RecId", id)
							' The note insert below runs only after this update succeeds, so a
							' failed update leaves no note and is counted as an error row instead.
							Conn.Open()
							cmd.ExecuteNonQuery()
							Conn.Close()
							Dim cmdStringnote = "INSERT INTO CustomerNotes(CustomerId,Agent,AgentNumber,Note,NoteType) Values(@CustomerId,@Agent,@AgentNumber,@Note,@NoteType);"
							Dim cmdnote As New MySql.Data.MySqlClient.MySqlCommand(cmdStringnote, Conn)
							cmdnote.Parameters.AddWithValue("@CustomerId", id)
							cmdnote.Parameters.AddWithValue("@Agent", AgentName)
							cmdnote.Parameters.AddWithValue("@AgentNumber", AgentNumber)
							cmdnote.Parameters.AddWithValue("@Note", "Güncelleme : Excel Topu Güncelleme")
							cmdnote.Parameters.AddWithValue("@NoteType", 2)
							Log.Information("btnOkTurkcell_Click log ekleniyor CustomerId : {CustomerId} Agent : {Agent} AgentNumber : {AgentNumber} Note : {Note} NoteType : {NoteType}", id, AgentName, AgentNumber, "Güncelleme : Excel Topu Güncelleme", 2)
							Conn.Open()
							cmdnote.ExecuteNonQuery()
							Conn.Close()
							Log.Information("btnOkTurkcell_Click log eklendi CustomerId : {CustomerId} Agent : {Agent} AgentNumber : {AgentNumber} Note : {Note} NoteType : {NoteType}", id, AgentName, AgentNumber, "Güncelleme : Excel Topu Güncelleme", 2)
							' Counted only after both the update and the note have been written.
							dbUpdate = dbUpdate + 1
						Else
							Dim Conn As New MySql.Data.MySqlClient.MySqlConnection("server=" & ayar.ServerIp & ";user=asistan;database=phonebook;port=" & ayar.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;")
							' Each placeholder in this statement needs a parameter on every path
							' through the code below, or the insert fails; the phone slots are
							' filled by the two loops that follow.
							Dim cmdString As String = "INSERT INTO Customers(FileNo,GroupId,Total,IcraDairesi,EsasNo,FileDate,FileType,FileStatus,FileCloseDate,TcNo,FileAccount,Name0,FileCompany,BirthDate,FatherName,MotherName,Phone0,Phone1,Phone2,Phone3,Phone4,Phone5,City,Note,Agent,TebligatDurumu,TebligatTarihi) Values(@FileNo,@GroupId,@Total,@IcraDairesi,@EsasNo,@FileDate,@FileType,@FileStatus,@FileCloseDate,@TcNo,@FileAccount,@Name0,@FileCompany,@BirthDate,@FatherName,@MotherName,@Phone0,@Phone1,@Phone2,@Phone3,@Phone4,@Phone5,@City,@Note,@Agent,@TebligatDurumu,@TebligatTarihi)"
							Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(cmdString, Conn)
							cmd.Parameters.AddWithValue("@FileNo", ChkNothing(dr("Takip ID"), ""))
							cmd.Parameters.AddWithValue("@GroupId", GroupId)
							cmd.Parameters.AddWithValue("@Total", ChkNothing(dr("Takip Tutarı"), System.DBNull.Value))
							cmd.Parameters.AddWithValue("@IcraDairesi", ChkNothing(dr("İcra Dairesi"), "").ToString.Replace(".", ""))
							cmd.Parameters.AddWithValue("@EsasNo", ChkNothing(dr("İcra No"), ""))
							cmd.Parameters.AddWithValue("@FileDate", ConvertDate(dr("Transfer Tarihi")))
							cmd.Parameters.AddWithValue("@FileType", "")
							Dim status As String = "Derdest"
							Select Case ChkNothing(dr("Dosya Aşaması"), "")
								Case "Dosya Kapanış"
									status = "İnfaz"
								Case "Haciz"
									status = "Haciz"
							End Select
							cmd.Parameters.AddWithValue("@FileStatus", status)
							cmd.Parameters.AddWithValue("@FileCloseDate", ConvertDate(dr("Kapanış Tarihi")))
							' icount is the next free phone slot, from 0 to 5.
							Dim icount As Integer = 0
							Dim DebtorNotes As String = ""
							' The contact sheet is walked from the first matching row while Takip
							' ID equals this file's ID or is blank, so blank continuation rows
							' belong to the row above. For example, rows A, blank, blank, B give
							' three rows for A.
							Dim contactRows As DataRow() = ds2.Tables(0).Select("[Takip ID]='" & dr("Takip ID") & "'")
							If contactRows.Any Then
								Dim counter As Integer = ds2.Tables(0).Rows.IndexOf(contactRows(0))
								Dim RowCount As Integer = 0
								Do While counter + RowCount < ds2.Tables(0).Rows.Count AndAlso (ChkNullEmptyString(ds2.Tables(0).Rows(counter + RowCount)("Takip ID"), "") = dr("Takip ID") Or ChkNullEmptyString(ds2.Tables(0).Rows(counter + RowCount)("Takip ID"), "") = "")

									' Only numeric contact values are used. The first six fill
									' Phone0 to Phone5 after CleanPhoneInput, and every numeric
									' value is also appended to DebtorNotes, so a seventh number
									' appears only in the note.
									If IsNumeric(ChkNullEmptyString(ds2.Tables(0).Rows(counter + RowCount)("İrtibat No"), "")) Then
										If icount <= 5 Then
											cmd.Parameters.AddWithValue("@Phone" & icount, CleanPhoneInput(ChkNothingString(ds2.Tables(0).Rows(counter + RowCount)("İrtibat No"), "")))
											icount = icount + 1
										End If

										DebtorNotes = DebtorNotes & ChkNullEmptyString(ds2.Tables(0).Rows(counter + RowCount)("İrtibat No"), "") & vbNewLine
									End If
									RowCount = RowCount + 1
								Loop
							End If
							' Fills the unused slots with empty strings; with two numbers found,
							' icount is 2 and Phone2 to Phone5 are added here.
							Do Until icount > 5
								cmd.Parameters.AddWithValue("@Phone" & icount, "")
								icount = icount + 1
							Loop
							' The filter replaces the one set for the previous row. Only the first
							' matching identity row is used, because of the Exit For.
							ds3.Tables(0).DefaultView.RowFilter = "[Takip ID]='" & dr("Takip ID") & "'"
							If ds3.Tables(0).DefaultView.Count > 0 Then
								For Each dr3 As DataRowView In ds3.Tables(0).DefaultView
									cmd.Parameters.AddWithValue("@BirthDate", ConvertDate(dr3("Doğum Tarihi")))
									cmd.Parameters.AddWithValue("@FatherName", ChkNothing(dr3("Baba Adı"), System.DBNull.Value))
									cmd.Parameters.AddWithValue("@MotherName", ChkNothing(dr3("Anne Adı"), System.DBNull.Value))
									cmd.Parameters.AddWithValue("@TcNo", ChkNothing(dr3("TCKN"), System.DBNull.Value))
									' A blank TCKN marks the file as "Kurum", any other value as
									' "Kişi"; with no identity row at all the Else branch stores
									' nulls and "Kişi".
									cmd.Parameters.AddWithValue("@FileCompany", IIf(ChkNothing(dr3("TCKN"), "") = "", "Kurum", "Kişi"))
									Exit For
								Next
							Else
								cmd.Parameters.AddWithValue("@BirthDate", System.DBNull.Value)
								cmd.Parameters.AddWithValue("@FatherName", System.DBNull.Value)
								cmd.Parameters.AddWithValue("@MotherName", System.DBNull.Value)
								cmd.Parameters.AddWithValue("@TcNo", System.DBNull.Value)
								cmd.Parameters.AddWithValue("@FileCompany", "Kişi")
							End If
							cmd.Parameters.AddWithValue("@FileAccount", System.DBNull.Value)

							' Name and surname are joined with a space before CleanNameInput is
							' applied.
							cmd.Parameters.AddWithValue("@Name0", CleanNameInput(ChkNothing(dr("Adı"), System.DBNull.Value) & " " & ChkNothing(dr("Soyadı"), System.DBNull.Value)))

							cmd.Parameters.AddWithValue("@TebligatDurumu", System.DBNull.Value)
							cmd.Parameters.AddWithValue("@TebligatTarihi", System.DBNull.Value)
							Dim RowCount2 As Integer = 0
							' Uses the same walk over contiguous rows as the contact sheet; the
							' first row with a numeric city code gives the city through
							' getCityName, and with no such row City stays empty.
							Dim addressRows As DataRow() = ds4.Tables(0).Select("[Takip ID]='" & dr("Takip ID") & "'")
							Dim City As String = ""
							If addressRows.Any Then
								Dim counter2 As Integer = ds4.Tables(0).Rows.IndexOf(addressRows(0))
								Do While counter2 + RowCount2 < ds4.Tables(0).Rows.Count AndAlso (ds4.Tables(0).Rows(counter2 + RowCount2)("Takip ID") = dr("Takip ID") Or ChkNullEmptyString(ds4.Tables(0).Rows(counter2 + RowCount2)("Takip ID"), "") = "")
									If IsNumeric(ds4.Tables(0).Rows(counter2 + RowCount2)("Adres Şehir Kod").ToString) Then
										City = getCityName(ds4.Tables(0).Rows(counter2 + RowCount2)("Adres Şehir Kod").ToString)
										Exit Do
									End If
									RowCount2 = RowCount2 + 1
								Loop
							End If

							cmd.Parameters.AddWithValue("@City", City)
							' The note lists every numeric contact value found, one per line,
							' under a heading line.
							cmd.Parameters.AddWithValue("@Note", "Borçlu Numaraları : " & vbNewLine & DebtorNotes)
							cmd.Parameters.AddWithValue("@Agent", "0")
							Conn.Open()
							cmd.ExecuteNonQuery()
							Conn.Close()
							dbAdd = dbAdd + 1
						End If
					End If
				Catch ex As Exception
					' Reporting the error is wrapped on its own, so a failure while writing the
					' error row is swallowed rather than reaching the outer Catch and stopping the
					' import; such a row is not counted.
					Try
						WriteExcelRow(dr, ex.ToString)
						ImportError = ImportError + 1
						lnkTurkcellErrors.Text = "Hatalı Kayıtlar : " & ImportError
						lnkTurkcellErrors.Visible = True
					Catch ex1 As Exception
					End Try
				End Try
				' The summary is refreshed after every row, whether it succeeded or failed.
				lblRecordsTurkcellInfo.Text = "Eklenen Kayıt : " & dbAdd & " Güncellenen Kayıt : " & dbUpdate & " Silinen Kayıt : " & dbDel & " Hatalı Kayıt : " & ImportError & " Toplam Kayıt : " & ds.Tables(0).Rows.Count
			Next
			LogDb("Excel Import(YTS-Turkcell)", "Excel Dosyası Import Edildi Eklenen Kayıt : " & dbAdd & " Güncellenen Kayıt : " & dbUpdate & " Silinen Kayıt : " & dbDel & " Hatalı Kayıt : " & ImportError & " Toplam Kayıt : " & ds.Tables(0).Rows.Count)
			btnOkTurkcell.Enabled = True
			btnCancel.Enabled = True
		Catch ex As Exception
			' Catches failures outside the per-row handler, such as reading, format checks,
			' backups or the group conversion, and shows the full exception text.
			MessageBox.Show(ex.ToString, "Hata", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		Finally
			btnOkTurkcell.Enabled = True
			btnCancel.Enabled = True
		End Try
	End Sub

	''' <summary>
	''' Each path box has its own dialog, and the path changes only when the user confirms with OK.
	''' </summary>
	Private Sub txtFilePathTurkcell1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFilePathTurkcell1.ButtonClick
		If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
			txtFilePathTurkcell1.Text = OpenFileDialog1.FileName
		End If
	End Sub
	Private Sub txtFilePathTurkcell2_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFilePathTurkcell2.ButtonClick
		If OpenFileDialog2.ShowDialog() = Windows.Forms.DialogResult.OK Then
			txtFilePathTurkcell2.Text = OpenFileDialog2.FileName
		End If
	End Sub
	Private Sub txtFilePathTurkcell3_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFilePathTurkcell3.ButtonClick
		If OpenFileDialog3.ShowDialog() = Windows.Forms.DialogResult.OK Then
			txtFilePathTurkcell3.Text = OpenFileDialog3.FileName
		End If
	End Sub
	Private Sub txtFilePathTurkcell4_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFilePathTurkcell4.ButtonClick
		If OpenFileDialog4.ShowDialog() = Windows.Forms.DialogResult.OK Then
			txtFilePathTurkcell4.Text = OpenFileDialog4.FileName
		End If
	End Sub

	''' <summary>
	''' Passes the fixed error-workbook path under the startup folder to Process.Start.
	''' </summary>
	Private Sub lnkTurkcellErrors_OpenLink(sender As Object, e As DevExpress.XtraEditors.Controls.OpenLinkEventArgs) Handles lnkTurkcellErrors.OpenLink
		Dim oPro As New Process()
		oPro.StartInfo.FileName = Application.StartupPath + "\data\hatalı kayıtlar.xlsx"
		oPro.Start()
	End Sub

	''' <summary>
	''' Each of the three event fields updates its control only when it is not blank, so one event
	''' can carry any subset of progress, error-link and summary text; DoEvents then repaints the
	''' form mid-import.
	''' </summary>
	Private Sub ExcelAktar_DosyaGuncellemeDurumuEventHandler(ByVal sender As Object, ByVal e As ExcelAktarEventArgs) Handles ExcelAktar.DosyaGuncellemeDurumuEventHandler
		If Not String.IsNullOrWhiteSpace(e.KayitAktariliyor) Then
			lblRecordsDalnoLor.Text = e.KayitAktariliyor
			lblRecordsDalnoLor.Visible = True
		End If

		If Not String.IsNullOrWhiteSpace(e.HataliMesaj) Then
			lnkErrorsDalnoLor.Properties.Caption = e.HataliMesaj
			lnkErrorsDalnoLor.EditValue = e.HataliExcelDosyaYolu
			lnkErrorsDalnoLor.Visible = True
		End If

		If Not String.IsNullOrWhiteSpace(e.OzetMesaj) Then
			lblRecordsInfoDalnoLor.Text = e.OzetMesaj
			lblRecordsInfoDalnoLor.Visible = True
		End If

		Application.DoEvents()
	End Sub

End Class
