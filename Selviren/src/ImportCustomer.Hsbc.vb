' Imports two Excel reports into the MySQL Customers table for a chosen group: a risk report whose
' rows drive inserts and updates, and an address report that supplies identity, phone and address
' data for newly inserted customers. The OK handler checks the inputs and reads both workbooks
' with ReadBigExcel. It validates their columns, prepares the error workbook, optionally backs up,
' and copies both files into the log folder. It then processes each risk row on its own: failures
' go to the error workbook through WriteExcelRow and are counted, while the link and file-picker
' handlers support that flow. Option Compare Text makes the = and <> string comparisons here
' ignore case.
Option Compare Text

Imports System.IO
Imports DevExpress.XtraEditors.Controls
Imports MySql.Data.MySqlClient

Partial Public Class ImportCustomer
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Checks the six named columns in order and reports only the first one missing, returning
    ''' False right after its message; True comes back only when all six exist.
    ''' </summary>
    Private Function IsExcelFormatOkAys4(dt As DataTable) As Boolean
        ' Dosyanın format olup olmadığının kontrolü yapılıyor.
        Dim isValid = True
        ' A Nothing table throws on the first lookup and lands in the Catch, so it also yields
        ' False with the generic message.
        Try
            ' Customerid kolonu var mı
            If dt.Columns("Müşteri No") Is Nothing Then
                MessageBox.Show("Kimlik Dosya formatı geçersiz. 'Müşteri No' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("TC Kimlik No") Is Nothing Then
                MessageBox.Show("Kimlik Dosya formatı geçersiz. 'TC Kimlik No' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Anne Adı") Is Nothing Then
                MessageBox.Show("Kimlik Dosya formatı geçersiz. 'Anne Adı' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Baba Adı") Is Nothing Then
                MessageBox.Show("Kimlik Dosya formatı geçersiz. 'Baba Adı' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Banka Servis No") Is Nothing Then
                MessageBox.Show("Kimlik Dosya formatı geçersiz. 'Banka Servis No' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            If dt.Columns("Doğum Tarihi") Is Nothing Then
                MessageBox.Show("Kimlik Dosya formatı geçersiz. 'Doğum Tarihi' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
        Catch ex As Exception
            MessageBox.Show("Excel kolonları kontrolü yapılırken bir hata oluştu. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

        Return isValid
    End Function

    ''' <summary>
    ''' Runs when btnOkHsbc is clicked; the three guards below each show a message and return before
    ''' anything is read, copied or written.
    ''' </summary>
    Private Sub btnOkAys_Click(sender As Object, e As EventArgs) Handles btnOkHsbc.Click
        If txtFilePathHsbcRiskRaporu.Text = "" Then
            MessageBox.Show("Risk Raporu Dosya Yolu Seçmelisiniz")
            Exit Sub
        End If

        If txtFilePathHsbcAdres.Text = "" Then
            MessageBox.Show("Adres Raporu Dosya Yolu Seçmelisiniz")
            Exit Sub
        End If

        If ddlGroupHsbc.SelectedItem.Value = "" Then
            MessageBox.Show("Kurum Seçmelisiniz")
            Exit Sub
        End If

        Try
            ' Both buttons stay disabled while Application.DoEvents pumps messages inside the
            ' loop, so the import cannot be started twice; the Finally re-enables them on every
            ' exit, including the Exit Sub statements inside this Try.
            btnOkHsbc.Enabled = False
            btnCancel.Enabled = False
            Dim ds As DataSet = ReadBigExcel(txtFilePathHsbcRiskRaporu.Text, 1, "", "")
            Dim ds2 As DataSet = ReadBigExcel(txtFilePathHsbcAdres.Text, 1, "", "")
            ' If either workbook produced no table, the import ends without a message; only the
            ' first table of each workbook is used.
            If ds.Tables.Count = 0 Or ds2.Tables.Count = 0 Then Exit Sub

            ' The selected value becomes the group id used both to look up existing records and to
            ' stamp new ones.
            Dim GroupId As Integer = ddlGroupHsbc.SelectedItem.Value

            ' The risk report and the address report are validated by different checks; a False
            ' from either ends the import before any file is copied or row is written.
            If IsExcelFormatOkAys1(ds.Tables(0)) = False Then Exit Sub
            If IsExcelFormatOkAys3(ds2.Tables(0)) = False Then Exit Sub

            ' The error workbook is prepared from the risk table, the same table whose rows are
            ' later passed to WriteExcelRow.
            WriteExcelHeader(ds.Tables(0))

            ' Settings are read once; besides the backup flag they give the server address and
            ' port used for every per-row connection below.
            Dim ayarlar = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
            If ayarlar.AutoExcelBackup = "True" Then
                frmMain.BackupToExcel("Import")
            End If

            ' Copy names carry the current time to the second, and each copy calls Date.Now
            ' separately, so the two names may differ by a second; File.Copy does not overwrite,
            ' so a name that already exists (or a missing log folder) throws into the outer Catch
            ' before any row is processed.
            Dim s As String = Application.StartupPath() & "\log\Import" & Date.Now.ToString("dd-MM-yyyy HH-mm-ss") & "-Kopya.xlsx"
            File.Copy(txtFilePathHsbcRiskRaporu.Text, s)
            Dim s2 As String = Application.StartupPath() & "\log\Import Adres" & Date.Now.ToString("dd-MM-yyyy HH-mm-ss") & "-Kopya.xlsx"
            File.Copy(txtFilePathHsbcAdres.Text, s2)


            Dim fileLog As New Logger
            ' Only the risk report and its copy are recorded in the file log.
            fileLog.WriteLog("Excel Import(DALTAZA)", "", "Excel Dosyası Import Edildi:" & txtFilePathHsbcRiskRaporu.Text & " Kopyası : " & s)

            Dim CountAdd As Integer = 0
            Dim CountDelete As Integer = 0
            Dim CountUpdate As Integer = 0
            Dim CountErrors As Integer = 0

            ' The database log gets the total row count before processing starts, and a matching
            ' summary after the loop.
            LogDb("Excel Import(DALTAZA)", "Excel Dosyası Import Ediliyor : " & txtFilePathHsbcRiskRaporu.Text & " Kopyası : " & s & " Toplam Kayıt : " & ds.Tables(0).Rows.Count)

            Dim i As Integer = 0
            ' Each row has its own Try, so one bad row is recorded and skipped without stopping
            ' the rest.
            For Each dr As DataRow In ds.Tables(0).Rows

                Try
                    ' Lets the form repaint the progress labels during the long loop.
                    Application.DoEvents()
                    i += 1
                    ' Set as soon as any row is reached, even if that row later fails.
                    Imported = True
                    lblRecordsAys.Text = "Kayıtlar Aktarılıyor : " & i & "/" & ds.Tables(0).Rows.Count

                    ' Rows with an empty customer number are written to the error workbook and
                    ' counted, and GoTo skips to NextRecord, so the summary label still updates.
                    If ChkNothing(dr("Müşteri No"), "") = "" Then
                        WriteExcelRow(dr, "Zorunlu Alanlar Yok")
                        CountErrors += 1
                        lnkErrorsAys.Text = "Hatalı Kayıtlar : " & CountErrors
                        lnkErrorsAys.Visible = True
                        GoTo NextRecord
                    End If


                    ' Existing records are matched by DOSYA NO within the selected group; a
                    ' positive id means update, anything else means insert.
                    Dim RecId As Integer = GetRecordId(GroupId, dr("DOSYA NO"))
                    If RecId > 0 Then

                        '--Update
                        Dim bilgiCon As New MySqlConnection("server=" & ayarlar.ServerIp & ";" _
        & "user=asistan;database=phonebook;" _
        & "port=" & ayarlar.SqlServerPort & ";" _
        & "Connection Timeout=60;" _
        & "password=YOUR_DB_PASSWORD;")


                        ' Only when a close date is present does the update also set FileStatus
                        ' and FileCloseDate; otherwise it touches Total, IcraDairesi and EsasNo
                        ' only.
                        Dim updateSql = ""

                        If ChkNothing(dr("KAPANIŞ TARİHİ"), "") <> "" Then
                            updateSql = "Update Customers set Total=@Total,FileStatus=@FileStatus,IcraDairesi=@IcraDairesi,EsasNo=@EsasNo,FileCloseDate=@FileCloseDate Where RecId=@RecId "
                        Else
                            updateSql = "Update Customers set Total=@Total,IcraDairesi=@IcraDairesi,EsasNo=@EsasNo Where RecId=@RecId "
                        End If
                        Dim update As New MySqlCommand(updateSql, bilgiCon)
                        ' The status defaults to "İnfaz" with a close date and "Derdest" without
                        ' one, used only when DOSYA DURUMU is empty; the "Derdest" value is not
                        ' written, because the shorter statement has no @FileStatus.
                        If ChkNothing(dr("KAPANIŞ TARİHİ"), "") <> "" Then
                            update.Parameters.AddWithValue("@FileStatus", ChkNothing(dr("DOSYA DURUMU"), "İnfaz"))
                            update.Parameters.AddWithValue("@FileCloseDate", ConvertDate(dr("KAPANIŞ TARİHİ")))
                        Else
                            update.Parameters.AddWithValue("@FileStatus", ChkNothing(dr("DOSYA DURUMU"), "Derdest"))
                        End If
                        ' An empty balance is sent as DBNull, so the column becomes NULL rather
                        ' than zero.
                        update.Parameters.AddWithValue("@Total", ChkNothing(dr("GÜNCEL BAKİYE TOPLAMI"), DBNull.Value))

                        ' Removes the ".İcra" suffix, so "Ankara 5.İcra" is stored as "Ankara 5";
                        ' String.Replace matches case exactly.
                        update.Parameters.AddWithValue("@IcraDairesi", ChkNothing(dr("ENFORCEMENT_OFFICE_CODE"), "").ToString.Replace(".İcra", ""))

                        ' Dashes become slashes, so "123-456" is stored as "123/456"; the insert
                        ' branch does the same.
                        Dim sEsasNo As String = ChkNothing(dr("FILE_NUMBER"), "")
                        sEsasNo = sEsasNo.Replace("-", "/")
                        update.Parameters.AddWithValue("@EsasNo", sEsasNo)

                        update.Parameters.AddWithValue("@RecId", RecId)

                        ' The one connection is opened and closed around each statement and
                        ' reopened for the note insert below.
                        bilgiCon.Open()
                        update.ExecuteNonQuery()
                        bilgiCon.Close()

                        ' Every successful update also adds a type 2 note attributed to the
                        ' current agent name and number.
                        Dim sqlNot As String = "INSERT INTO CustomerNotes(CustomerId,Agent,AgentNumber,Note,NoteType) Values(@CustomerId,@Agent,@AgentNumber,@Note,@NoteType);"
                        Dim cmdNot As New MySqlCommand(sqlNot, bilgiCon)

                        cmdNot.Parameters.AddWithValue("@CustomerId", RecId)
                        cmdNot.Parameters.AddWithValue("@Agent", AgentName)
                        cmdNot.Parameters.AddWithValue("@AgentNumber", AgentNumber)
                        cmdNot.Parameters.AddWithValue("@Note", "Güncelleme : Excel Toplu Güncelleme")
                        cmdNot.Parameters.AddWithValue("@NoteType", 2)
                        ' Logging before and after the note insert shows, when only the first
                        ' entry appears, that the insert itself failed.
                        Serilog.Log.Information("btnOkAys_Click log ekleniyor CustomerId : {CustomerId} Agent : {Agent} AgentNumber : {AgentNumber} Note : {Note} NoteType : {NoteType}",
                                RecId,
                                AgentName,
                                AgentNumber,
                                "Güncelleme : Excel Toplu Güncelleme",
                                2)

                        bilgiCon.Open()
                        cmdNot.ExecuteNonQuery()
                        bilgiCon.Close()

                        Serilog.Log.Information("btnOkAys_Click log eklendi CustomerId : {CustomerId} Agent : {Agent} AgentNumber : {AgentNumber} Note : {Note} NoteType : {NoteType}",
                            RecId,
                            AgentName,
                            AgentNumber,
                            "Güncelleme : Excel Toplu Güncelleme",
                            2)

                        ' Counted only after both statements succeed; if the note insert fails,
                        ' the customer is already updated yet the row is counted as an error.
                        CountUpdate += 1
                    Else
                        '--Insert
                        Dim bilgiCon As New MySqlConnection("server=" & ayarlar.ServerIp & ";" _
                & "user=asistan;database=phonebook;" _
                & "port=" & ayarlar.SqlServerPort & ";" _
                & "Connection Timeout=60;" _
                & "password=YOUR_DB_PASSWORD;")

                        ' FileCloseDate is listed as a column only when the row has a close date.
                        Dim sqlAdd = ""
                        If ChkNothing(dr("KAPANIŞ TARİHİ"), "") <> "" Then
                            sqlAdd = "INSERT INTO Customers(FileNo,GroupId,Total,IcraDairesi,EsasNo,FileDate,FileType,FileStatus,FileCloseDate,TcNo,FileAccount,Name0,FileCompany,BirthDate,FatherName,MotherName,Phone0,Phone1,Phone2,Phone3,Phone4,Phone5,City,Note,Agent,EkAlan1) Values(@FileNo,@GroupId,@Total,@IcraDairesi,@EsasNo,@FileDate,@FileType,@FileStatus,@FileCloseDate,@TcNo,@FileAccount,@Name0,@FileCompany,@BirthDate,@FatherName,@MotherName,@Phone0,@Phone1,@Phone2,@Phone3,@Phone4,@Phone5,@City,@Note,@Agent,@EkAlan1)"
                        Else
                            sqlAdd = "INSERT INTO Customers(FileNo,GroupId,Total,IcraDairesi,EsasNo,FileDate,FileType,FileStatus,TcNo,FileAccount,Name0,FileCompany,BirthDate,FatherName,MotherName,Phone0,Phone1,Phone2,Phone3,Phone4,Phone5,City,Note,Agent,EkAlan1) Values(@FileNo,@GroupId,@Total,@IcraDairesi,@EsasNo,@FileDate,@FileType,@FileStatus,@TcNo,@FileAccount,@Name0,@FileCompany,@BirthDate,@FatherName,@MotherName,@Phone0,@Phone1,@Phone2,@Phone3,@Phone4,@Phone5,@City,@Note,@Agent,@EkAlan1)"
                        End If

                        Dim addNewCustomer As New MySqlCommand(sqlAdd, bilgiCon)
                        addNewCustomer.Parameters.AddWithValue("@FileNo", ChkNothing(dr("DOSYA NO"), ""))
                        addNewCustomer.Parameters.AddWithValue("@GroupId", GroupId)
                        addNewCustomer.Parameters.AddWithValue("@Total", ChkNothing(dr("GÜNCEL BAKİYE TOPLAMI"), DBNull.Value))

                        addNewCustomer.Parameters.AddWithValue("@IcraDairesi", ChkNothing(dr("ENFORCEMENT_OFFICE_CODE"), "").ToString.Replace(".İcra", ""))

                        Dim sEsasNo As String = ChkNothing(dr("FILE_NUMBER"), "")
                        sEsasNo = sEsasNo.Replace("-", "/")
                        addNewCustomer.Parameters.AddWithValue("@EsasNo", sEsasNo)

                        addNewCustomer.Parameters.AddWithValue("@FileDate", ConvertDate(dr("BİRİME ATAMA VEYA DEVIR TARİHİ")))
                        addNewCustomer.Parameters.AddWithValue("@FileType", ChkNothing(dr("ÜRÜN TİPİ"), DBNull.Value))
                        If ChkNothing(dr("KAPANIŞ TARİHİ"), "") <> "" Then
                            addNewCustomer.Parameters.AddWithValue("@FileCloseDate", ConvertDate(dr("KAPANIŞ TARİHİ")))
                            ' Unlike the update, the insert sets a fixed status and ignores DOSYA
                            ' DURUMU.
                            addNewCustomer.Parameters.AddWithValue("@FileStatus", "İnfaz")
                        Else
                            addNewCustomer.Parameters.AddWithValue("@FileStatus", "Derdest")
                        End If
                        ' The customer number is stored as FileAccount; it is the same value used
                        ' to filter the address report.
                        addNewCustomer.Parameters.AddWithValue("@FileAccount", ChkNothing(dr("Müşteri No"), DBNull.Value))
                        addNewCustomer.Parameters.AddWithValue("@Name0", CleanNameInput(ChkNothing(dr("AD SOYAD"), DBNull.Value)))
                        ' String.Contains is ordinal and case-sensitive, unaffected by Option
                        ' Compare Text, so only the exact "BIREYSEL" text yields "Kişi"; a value
                        ' spelled with a dotted "İ" yields "Kurum".
                        addNewCustomer.Parameters.AddWithValue("@FileCompany", IIf(ChkNothing(dr("İŞ KOLU"), "").ToString.Contains("BIREYSEL"), "Kişi", "Kurum"))
                        addNewCustomer.Parameters.AddWithValue("@EkAlan1", ChkNothing(dr("VKN"), DBNull.Value))
                        ''TcNo	BirthDate	FatherName	MotherName	Name0	City	Phone0	Phone1	Phone2	Phone3	Phone4	Phone5	Note	Agent

                        ds2.Tables(0).DefaultView.RowFilter = "[Müşteri No]='" & dr("Müşteri No") & "'"

                        ' The phone slots and lists below are filled from the address rows left by
                        ' the customer-number filter set just above.
                        Dim Phone0 As String = ""
                        Dim Phone1 As String = ""
                        Dim Phone2 As String = ""
                        Dim sPhone As String
                        Dim listPhone = New List(Of String)
                        Dim AllAdress = New List(Of String)
                        ' listPhone keeps each distinct number once, spaces removed, in first-seen
                        ' order. Telefon 1 feeds Phone2, Telefon 2 feeds Phone1 and Telefon 3
                        ' feeds Phone0, while the default phone only joins the list. A number not
                        ' yet seen in a later row overwrites its slot, so with "5551" then "5552"
                        ' under Telefon 1, Phone2 ends as "5552"; a number already seen under any
                        ' column is not reassigned.
                        For Each dv As DataRowView In ds2.Tables(0).DefaultView

                            ' DBNull.ToString gives an empty string, so blank cells are skipped by
                            ' the <> "" test.
                            sPhone = ChkNothingString(dv("Varsayılan telefon").ToString.Replace(" ", ""), "")
                            If sPhone <> "" And listPhone.IndexOf(sPhone) = -1 Then listPhone.Add(sPhone)
                            sPhone = ChkNothingString(dv("Telefon 1").ToString.Replace(" ", ""), "")
                            If sPhone <> "" And listPhone.IndexOf(sPhone) = -1 Then
                                listPhone.Add(sPhone)
                                Phone2 = sPhone
                            End If
                            sPhone = ChkNothingString(dv("Telefon 2").ToString.Replace(" ", ""), "")
                            If sPhone <> "" And listPhone.IndexOf(sPhone) = -1 Then
                                listPhone.Add(sPhone)
                                Phone1 = sPhone
                            End If
                            sPhone = ChkNothingString(dv("Telefon 3").ToString.Replace(" ", ""), "")
                            If sPhone <> "" And listPhone.IndexOf(sPhone) = -1 Then
                                listPhone.Add(sPhone)
                                Phone0 = sPhone
                            End If

                            ' Each matching row adds "Adresi,İlçe,İl"; empty parts leave bare
                            ' commas such as ",,", and duplicate addresses are kept.
                            AllAdress.Add(ChkNothingString(dv("Adresi").ToString, "") + "," + ChkNothingString(dv("İlçe").ToString, "") + "," + ChkNothingString(dv("İl").ToString, ""))
                        Next

                        ' The first row in the filtered view supplies City; with no matching
                        ' address row City is NULL.
                        ds2.Tables(0).DefaultView.RowFilter = "[Müşteri No]='" & dr("Müşteri No") & "'"
                        If ds2.Tables(0).DefaultView.Count > 0 Then
                            addNewCustomer.Parameters.AddWithValue("@City", ChkNothing(ds2.Tables(0).DefaultView(0).Item("İl"), DBNull.Value))
                        Else
                            addNewCustomer.Parameters.AddWithValue("@City", DBNull.Value)
                        End If

                        ' TcNo, BirthDate and FatherName also come from the first matching row,
                        ' and MotherName is always NULL on insert; with no match all four are
                        ' NULL.
                        ds2.Tables(0).DefaultView.RowFilter = "[Müşteri No]='" & dr("Müşteri No") & "'"
                        If ds2.Tables(0).DefaultView.Count > 0 Then
                            addNewCustomer.Parameters.AddWithValue("@TcNo", ChkNothing(ds2.Tables(0).DefaultView(0).Item("Vatandaslik Nosu"), DBNull.Value))
                            addNewCustomer.Parameters.AddWithValue("@BirthDate", ConvertDate(ds2.Tables(0).DefaultView(0).Item("Doğum Tarihi")))
                            addNewCustomer.Parameters.AddWithValue("@FatherName", ChkNothing(ds2.Tables(0).DefaultView(0).Item("Baba Adı"), DBNull.Value))
                            addNewCustomer.Parameters.AddWithValue("@MotherName", DBNull.Value)
                        Else
                            addNewCustomer.Parameters.AddWithValue("@TcNo", DBNull.Value)
                            addNewCustomer.Parameters.AddWithValue("@BirthDate", DBNull.Value)
                            addNewCustomer.Parameters.AddWithValue("@FatherName", DBNull.Value)
                            addNewCustomer.Parameters.AddWithValue("@MotherName", DBNull.Value)
                        End If
                        ' Phone slots with no number are stored as empty strings, while Phone3 to
                        ' Phone5 are always NULL.
                        addNewCustomer.Parameters.AddWithValue("@Phone0", Phone0)
                        addNewCustomer.Parameters.AddWithValue("@Phone1", Phone1)
                        addNewCustomer.Parameters.AddWithValue("@Phone2", Phone2)
                        addNewCustomer.Parameters.AddWithValue("@Phone3", DBNull.Value)
                        addNewCustomer.Parameters.AddWithValue("@Phone4", DBNull.Value)
                        addNewCustomer.Parameters.AddWithValue("@Phone5", DBNull.Value)
                        ' The note lists the distinct phones, then the addresses, one per line;
                        ' with no address rows it is a single line break.
                        addNewCustomer.Parameters.AddWithValue("@Note", String.Join(vbNewLine, listPhone) & vbNewLine & String.Join(vbNewLine, AllAdress))
                        addNewCustomer.Parameters.AddWithValue("@Agent", "0")

                        bilgiCon.Open()
                        addNewCustomer.ExecuteNonQuery()
                        bilgiCon.Close()
                        CountAdd += 1
                    End If

                Catch ex As Exception
                    ' The full exception text goes into the error workbook; a failure while
                    ' writing it is swallowed so the loop continues.
                    Try
                        WriteExcelRow(dr, ex.ToString)
                        CountErrors += 1
                        lnkErrorsAys.Text = "Hatalı Kayıtlar : " & CountErrors
                        lnkErrorsAys.Visible = True
                    Catch
                    End Try

                End Try

' Reached by every row, including skipped and failed ones, so the summary stays current.
NextRecord:
                lblRecordsAysInfo.Text = "Eklenen Kayıt : " & CountAdd & " Güncellenen Kayıt : " & CountUpdate & " Silinen Kayıt : " & CountDelete & " Hatalı Kayıt : " & CountErrors & " Toplam Kayıt : " & ds.Tables(0).Rows.Count

            Next

            ' Written only when the loop finishes; an exception outside the per-row Try skips this
            ' summary, and rows already written stay in the database.
            LogDb("Excel Import(DALTAZA)", "Excel Dosyası Import Edildi Eklenen Kayıt : " & CountAdd & " Güncellenen Kayıt : " & CountUpdate & " Silinen Kayıt : " & CountDelete & " Hatalı Kayıt : " & CountErrors & " Toplam Kayıt : " & ds.Tables(0).Rows.Count)

            btnOkHsbc.Enabled = True
            btnCancel.Enabled = True

        Catch ex As Exception
            ' Shows the complete exception text and stops the import at that point.
            MessageBox.Show(ex.ToString,
                            "Hata", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            btnOkHsbc.Enabled = True
            btnCancel.Enabled = True
        End Try


    End Sub

    ''' <summary>
    ''' Opens the error workbook produced by WriteExcelRow with whatever program the system
    ''' associates with .xlsx files.
    ''' </summary>
    Private Sub lnkErrorsAys_OpenLinkAys(sender As Object, e As OpenLinkEventArgs) Handles lnkErrorsAys.OpenLink
        Dim p As New Process()
        p.StartInfo = New ProcessStartInfo(Application.StartupPath & "\data\hatalı kayıtlar.xlsx")
        p.Start()
    End Sub

    ''' <summary>
    ''' Puts the chosen path into txtFilePathYts; a cancelled dialog leaves the text unchanged.
    ''' </summary>
    Private Sub txtFilePathYts_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtFilePathYts.ButtonClick
        If OpenFileDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            txtFilePathYts.Text = OpenFileDialog1.FileName
        End If
    End Sub

End Class
