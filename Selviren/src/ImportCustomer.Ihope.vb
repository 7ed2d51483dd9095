' Imports three Excel reports into the Customers table of a MySQL database, all matched by the
' "Dosya No" column: a file list, a contact report and an identity report. The click handler
' checks the three paths and the chosen group, reads the sheets, checks their columns, backs up
' and copies the sources, then walks the file-list rows one at a time. A row whose file number
' already exists in the group gets an update plus a note. A new one is inserted with phones from
' the contact report and identity fields from the identity report. Rows that fail go to an error
' workbook, which the link handler opens. Option Compare Text makes the string "=" and "<>" tests
' in this file case-insensitive.
Option Compare Text

Partial Public Class ImportCustomer
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents lblRecordsTaltenex As Label
    Friend WithEvents lblRecordsTaltenexInfo As Label
    Friend WithEvents ddlGroupTaltenex As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lnkErrorsTaltenex As DevExpress.XtraEditors.HyperLinkEdit
    Friend WithEvents btnOkTaltenex As DevExpress.XtraEditors.SimpleButton

    ''' <summary>
    ''' The buttons are disabled inside the outer Try and turned back on in its Finally. Every early
    ''' Exit Sub inside that Try still goes through Finally, so the form never stays locked after a
    ''' failed check.
    ''' </summary>
    Private Sub btnOkTaltenex_Click(sender As Object, e As EventArgs) Handles btnOkIhope.Click
        ' The paths are checked in the order file list, contact report, identity report. Only the
        ' first empty one is reported.
        If txtFilePath1Ihope.Text = "" Then
            MessageBox.Show("Dosya Listesi Raporu Dosya Yolu Seçmelisiniz")
            Exit Sub
        End If
        If txtFilePath2Ihope.Text = "" Then
            MessageBox.Show("İletişim Bilgileri Raporu Dosya Yolu Seçmelisiniz")
            Exit Sub
        End If
        If txtFilePath3Ihope.Text = "" Then
            MessageBox.Show("Kimlik Bilgileri Raporu Dosya Yolu Seçmelisiniz")
            Exit Sub
        End If

        ' An empty group value stops the import here. The same value is later turned into the
        ' Integer groupId used by every lookup and insert.
        If ddlGroupIhope.SelectedItem.Value = "" Then
            MessageBox.Show("Kurum Seçmelisiniz")
            Exit Sub
        End If

        Try
            btnOkIhope.Enabled = False
            btnCancel.Enabled = False
            'Excel Dosyasını Oku
            Dim dtRecords1 As DataSet = ReadBigExcel(txtFilePath1Ihope.Text, 3, "", "") '3 Satır Ek Bilgi Var Silindi
            ' All three sheets are read with the same arguments as the file list. The 3 matches
            ' the existing note about three extra header rows. Each sheet's first table is the
            ' only one used later.
            Dim dtRecords2 As DataSet = ReadBigExcel(txtFilePath2Ihope.Text, 3, "", "") '3 Satır Ek Bilgi Var Silindi
            Dim dtRecords3 As DataSet = ReadBigExcel(txtFilePath3Ihope.Text, 3, "", "") '3 Satır Ek Bilgi Var Silindi
            ' If any of the three reads gives no table, the import stops without a message. The
            ' buttons are still re-enabled by Finally.
            If dtRecords1.Tables.Count = 0 Or dtRecords2.Tables.Count = 0 Or dtRecords3.Tables.Count = 0 Then _
                Exit Sub

            '********* Tekrar Eden Kolon İsimlerini Farklılaştır *********
            If Not dtRecords1.Tables(0).Columns("Konu/GSM") Is Nothing Then
                ' The file-list column is renamed before the format checks and before the loop.
                ' The insert path reads it as "Dosya Konu" for FileAccount, so the renamed name is
                ' the one the rest of the method depends on.
                dtRecords1.Tables(0).Columns("Konu/GSM").ColumnName = "Dosya Konu"
            End If
            '********* Tekrar Eden Kolon İsimlerini Farklılaştır *********

            Dim groupId As Integer = ddlGroupIhope.SelectedItem.Value

            'Excel Kolonları Kontrol Et
            If Not IsExcelFormatOkIhope1(dtRecords1.Tables(0)) Then
                ' Each sheet is checked by its own function, which reports its own problem. A
                ' False result ends the import before anything is copied, backed up or written.
                Exit Sub
            End If

            If Not IsExcelFormatOkIhope2(dtRecords2.Tables(0)) Then
                Exit Sub
            End If

            If Not IsExcelFormatOkIhope3(dtRecords3.Tables(0)) Then
                Exit Sub
            End If


            ' Şirketler için export edilecek hatalı excel dosyası kolonlarını oluştur
            WriteExcelHeader(dtRecords1.Tables(0))

            ' The config gives the server address and port used in every per-row connection
            ' string, plus the flag for the automatic backup.
            Dim config As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()

            ' The backup runs before any copy or database write, so it captures the state before
            ' this import.
            If config.AutoExcelBackup Then
                frmMain.BackupToExcel("Import")
            End If

            'Dosyayı Kopyala
            Dim copyFileName As String = Application.StartupPath & "\log\Import" & Now.ToString("dd-MM-yyyy HH-mm-ss") & "-Kopya.xlsx"
            ' Each source is copied into the log folder under a timestamped name that ends in
            ' "-Kopya.xlsx". The three prefixes differ, so the copies made in the same second do
            ' not collide. A copy failure is reported by the outer Catch and stops the import.
            System.IO.File.Copy(txtFilePath1Ihope.Text, copyFileName)

            Dim copyFileNameIletisim As String = Application.StartupPath & "\log\Import İletişim" & Now.ToString("dd-MM-yyyy HH-mm-ss") & "-Kopya.xlsx"
            System.IO.File.Copy(txtFilePath2Ihope.Text, copyFileNameIletisim)

            Dim copyFileNameAdres As String = Application.StartupPath & "\log\Import Adres" & Now.ToString("dd-MM-yyyy HH-mm-ss") & "-Kopya.xlsx"
            System.IO.File.Copy(txtFilePath3Ihope.Text, copyFileNameAdres)

            Dim lgs As New Logger
            ' Only the file-list path and its copy are recorded in this log entry.
            lgs.WriteLog("Excel Import(Taltenex)", "", "Excel Dosyası Import Edildi:" & txtFilePath1Ihope.Text & " Kopyası : " & copyFileName)

            ' These counters update the progress label after every row and appear in the final
            ' database log line.
            Dim RecordAdded As Integer = 0
            Dim RecordDeleted As Integer = 0
            Dim RecordUpdated As Integer = 0
            Dim RecordError As Integer = 0

            LogDb("Excel Import(Taltenex)", "Excel Dosyası Import Ediliyor : " & txtFilePath1Ihope.Text & " Kopyası : " & copyFileName & " Toplam Kayıt : " & dtRecords1.Tables(0).Rows.Count)

            Dim RecordNumber As Integer = 0

            ' Each file-list row has its own Try. A failing row is logged to the error workbook
            ' and the loop moves on to the next row.
            For Each row As DataRow In dtRecords1.Tables(0).Rows

                Try
                    ' DoEvents lets the labels repaint during a long import. The disabled OK
                    ' button keeps the click handler from starting again while it runs.
                    Application.DoEvents()
                    RecordNumber += 1
                    ' Imported is set as soon as any row is attempted, even if that row later
                    ' fails.
                    Imported = True
                    lblRecordsIhope.Text = "Kayıtlar Aktarılıyor : " & RecordNumber & "/" & dtRecords1.Tables(0).Rows.Count

                    ' A row with no file number is sent to the error workbook. Exit Try skips the
                    ' database work but still reaches the progress label update after the Try.
                    If ChkNothing(row("Dosya No"), "") = "" Then
                        'Borçlu Adı Ve Dosya No Yoksa Hatalı Kayıt Olarak Bir Excel Dosyasına Kaydet.
                        WriteExcelRow(row, "Zorunlu Alanlar Yok")
                        RecordError += 1
                        lnkErrorsIhope.Text = "Hatalı Kayıtlar : " & RecordError
                        lnkErrorsIhope.Visible = True
                        Exit Try
                    End If

                    'Kayıt Var Mı Kontrol Et
                    Dim RecordId As Integer = GetRecordId(groupId, row("Dosya No"))

                    ' The lookup uses both the group and the file number, so the same file number
                    ' under another group counts as a new record. Any positive id is treated as an
                    ' existing customer.
                    If RecordId > 0 Then
                        'Kayıt Güncelle
                        Dim con As New MySql.Data.MySqlClient.MySqlConnection("server=" & config.ServerIp & ";user=asistan;database=phonebook;port=" & config.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;")
                        Dim sql As String = ""

                        ' Only balance, execution office and case number change for an existing
                        ' customer. Its phones, identity fields and status stay as they are, and
                        ' the contact and identity reports are not used on this path.
                        sql = "Update Customers set Total=@Total,IcraDairesi=@IcraDairesi,EsasNo=@EsasNo Where RecId=@RecId "

                        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(sql, con)


                        cmd.Parameters.AddWithValue("@Total", ChkNothing(row("Bakiye"), DBNull.Value))
                        ' The "Adliye" text loses " ADLİYESİ" and the "Merci" text loses ". İCRA
                        ' MÜDÜRLÜĞÜ", then the two are joined with a space. For example, "ANKARA
                        ' ADLİYESİ" and "12. İCRA MÜDÜRLÜĞÜ" give "ANKARA 12". String.Replace
                        ' matches case exactly, whatever Option Compare says.
                        cmd.Parameters.AddWithValue("@IcraDairesi", ChkNothing(row("Adliye"), "").ToString.Replace(" ADLİYESİ", "") & " " & ChkNothing(row("Merci"), " ").ToString.Replace(". İCRA MÜDÜRLÜĞÜ", ""))
                        cmd.Parameters.AddWithValue("@EsasNo", ChkNothing(row("Mrc. Dos. No"), ""))

                        cmd.Parameters.AddWithValue("@RecId", RecordId)

                        con.Open()
                        Try
                            cmd.ExecuteNonQuery()
                        Finally
                            con.Close()
                        End Try

                        ' The note insert reuses the same connection object, reopening it after
                        ' the update closed it.
                        Dim comm As New MySql.Data.MySqlClient.MySqlCommand("INSERT INTO CustomerNotes(CustomerId,Agent,AgentNumber,Note,NoteType) Values(@CustomerId,@Agent,@AgentNumber,@Note,@NoteType);", con)
                        comm.Parameters.AddWithValue("@CustomerId", RecordId)
                        comm.Parameters.AddWithValue("@Agent", AgentName)
                        comm.Parameters.AddWithValue("@AgentNumber", AgentNumber)
                        comm.Parameters.AddWithValue("@Note", "Güncelleme : Excel Toplu Güncelleme")
                        ' NoteType 2 marks this bulk-update note. The insert path adds no note.
                        comm.Parameters.AddWithValue("@NoteType", 2)

                        Serilog.Log.Information("btnOkTaltenex_Click log ekleniyor CustomerId : {CustomerId} Agent : {Agent} AgentNumber : {AgentNumber} Note : {Note} NoteType : {NoteType}", RecordId, AgentName, AgentNumber, "Güncelleme : Excel Toplu Güncelleme", 2)
                        con.Open()
                        Try
                            comm.ExecuteNonQuery()
                        Finally
                            con.Close()
                        End Try
                        Serilog.Log.Information("btnOkTaltenex_Click log eklendi CustomerId : {CustomerId} Agent : {Agent} AgentNumber : {AgentNumber} Note : {Note} NoteType : {NoteType}", RecordId, AgentName, AgentNumber, "Güncelleme : Excel Toplu Güncelleme", 2)

                        ' The row counts as updated only after both commands succeed. If the note
                        ' insert throws, the Customers update has already been saved, yet the row
                        ' is counted as an error.
                        RecordUpdated += 1
                    Else
                        'Kayıt Ekle

                        Dim con As New MySql.Data.MySqlClient.MySqlConnection("server=" & config.ServerIp & ";user=asistan;database=phonebook;port=" & config.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;")
                        Dim sql As String = ""

                        ' The insert needs all 23 parameters. They are added in several places
                        ' below, and every branch (the phone loop plus its filler, and both
                        ' identity branches) supplies its full set.
                        sql = "INSERT INTO Customers(FileNo,GroupId,Total,IcraDairesi,EsasNo,FileDate,FileStatus,TcNo,FileAccount,Name0,FileCompany,BirthDate,FatherName,MotherName,Phone0,Phone1,Phone2,Phone3,Phone4,Phone5,City,Note,Agent) Values(@FileNo,@GroupId,@Total,@IcraDairesi,@EsasNo,@FileDate,@FileStatus,@TcNo,@FileAccount,@Name0,@FileCompany,@BirthDate,@FatherName,@MotherName,@Phone0,@Phone1,@Phone2,@Phone3,@Phone4,@Phone5,@City,@Note,@Agent)"
                        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(sql, con)

                        cmd.Parameters.AddWithValue("@FileNo", ChkNothing(row("Dosya No"), ""))
                        cmd.Parameters.AddWithValue("@GroupId", groupId)
                        cmd.Parameters.AddWithValue("@Total", ChkNothing(row("Bakiye"), DBNull.Value))
                        cmd.Parameters.AddWithValue("@IcraDairesi", ChkNothing(row("Adliye"), "").ToString.Replace(" ADLİYESİ", "") & " " & ChkNothing(row("Merci"), " ").ToString.Replace(". İCRA MÜDÜRLÜĞÜ", ""))
                        cmd.Parameters.AddWithValue("@EsasNo", ChkNothing(row("Mrc. Dos. No"), ""))
                        cmd.Parameters.AddWithValue("@FileDate", ConvertDate(row("Fesih/Hasar T.")))

                        ' Every newly inserted customer starts with the status "Derdest".
                        cmd.Parameters.AddWithValue("@FileStatus", "Derdest")

                        cmd.Parameters.AddWithValue("@FileAccount", ChkNothing(row("Dosya Konu"), DBNull.Value))
                        cmd.Parameters.AddWithValue("@Name0", CleanNameInput(ChkNothing(row("Borçlu Adı Soyadı"), DBNull.Value)))

                        cmd.Parameters.AddWithValue("@City", ChkNothing(row("İl"), DBNull.Value))

                        ' The shared DefaultView filter is replaced for each inserted row so it
                        ' shows only this file's contact rows. Sorting by "İletişim Tipi" sets
                        ' which number fills which phone slot.
                        dtRecords2.Tables(0).DefaultView.RowFilter = "[Dosya No]='" & row("Dosya No") & "'"
                        dtRecords2.Tables(0).DefaultView.Sort = "[İletişim Tipi] Asc"

                        Dim Notes As String = ""
                        Dim phoneIndex As Integer = 0
                        For Each row2 As DataRowView In dtRecords2.Tables(0).DefaultView
                            ' Only values longer than five characters after trimming that are
                            ' numeric count as phone numbers. E-mail addresses and short entries
                            ' are left out of both the phone slots and the notes.
                            If row2("İletişim Bilgisi (Tel/Faks/GSM/E-posta)").ToString.Trim.Length > 5 AndAlso IsNumeric(row2("İletişim Bilgisi (Tel/Faks/GSM/E-posta)")) Then
                                ' Only numbers marked "Geçerli" fill slots, and at most six
                                ' (Phone0 to Phone5). A seventh valid number gets no slot but
                                ' still appears in the notes.
                                If phoneIndex <= 5 And ChkNothingString(row2("Geçerlilik"), "") = "Geçerli" Then
                                    cmd.Parameters.AddWithValue("@Phone" & phoneIndex, CleanPhoneInput(ChkNothingString(row2("İletişim Bilgisi (Tel/Faks/GSM/E-posta)"), "")))
                                    phoneIndex += 1
                                End If
                                ' Every numeric contact, valid or not, adds a line of "number :
                                ' validity" to the customer's note.
                                Notes &= row2("İletişim Bilgisi (Tel/Faks/GSM/E-posta)") & " : " & ChkNothingString(row2("Geçerlilik"), "") & vbNewLine
                                Continue For
                            End If
                        Next

                        ' The remaining slots are filled with empty strings so every @PhoneN
                        ' parameter exists. For example, two valid numbers leave phoneIndex at 2,
                        ' so Phone2 to Phone5 are added empty.
                        While phoneIndex <= 5
                            cmd.Parameters.AddWithValue("@Phone" & phoneIndex, "")
                            phoneIndex += 1
                        End While

                        ' The same filtering is used on the identity report. Only the first
                        ' matching row is read if there are several.
                        dtRecords3.Tables(0).DefaultView.RowFilter = "[Dosya No]='" & row("Dosya No") & "'"
                        If dtRecords3.Tables(0).DefaultView.Count > 0 Then

                            ' A non-empty "VKN" marks the debtor as "Kurum" and stores VKN in
                            ' TcNo. Otherwise the debtor is "Kişi" and "TCKN" is stored.
                            If ChkNothing(dtRecords3.Tables(0).DefaultView(0)("VKN"), "") <> "" Then
                                cmd.Parameters.AddWithValue("@FileCompany", "Kurum")
                                cmd.Parameters.AddWithValue("@TcNo", ChkNothing(dtRecords3.Tables(0).DefaultView(0)("VKN"), DBNull.Value))
                            Else
                                cmd.Parameters.AddWithValue("@FileCompany", "Kişi")
                                cmd.Parameters.AddWithValue("@TcNo", ChkNothing(dtRecords3.Tables(0).DefaultView(0)("TCKN"), DBNull.Value))
                            End If
                            cmd.Parameters.AddWithValue("@BirthDate", ConvertDate(dtRecords3.Tables(0).DefaultView(0)("Doğum Tarihi")))
                            cmd.Parameters.AddWithValue("@FatherName", ChkNothing(dtRecords3.Tables(0).DefaultView(0)("Baba Adı"), DBNull.Value))
                            cmd.Parameters.AddWithValue("@MotherName", ChkNothing(dtRecords3.Tables(0).DefaultView(0)("Anne Adı"), DBNull.Value))
                        Else
                            ' When no identity row matches, the customer is inserted as "Kişi"
                            ' with every identity field null.
                            cmd.Parameters.AddWithValue("@FileCompany", "Kişi")
                            cmd.Parameters.AddWithValue("@TcNo", DBNull.Value)
                            cmd.Parameters.AddWithValue("@BirthDate", DBNull.Value)
                            cmd.Parameters.AddWithValue("@FatherName", DBNull.Value)
                            cmd.Parameters.AddWithValue("@MotherName", DBNull.Value)
                        End If

                        cmd.Parameters.AddWithValue("@Note", Notes)
                        ' New customers are inserted with Agent "0".
                        cmd.Parameters.AddWithValue("@Agent", "0")
                        con.Open()
                        Try
                            cmd.ExecuteNonQuery()
                        Finally
                            con.Close()
                        End Try

                        ' A row counts as added only after the insert succeeds.
                        RecordAdded += 1

                    End If

                Catch ex As Exception
                    ' A failing row is written to the error workbook with the full exception text.
                    ' The nested Try ignores any failure of that export so the loop keeps going.
                    Try
                        'Hatalı kayıtlar için export işlemi yapılıyor.
                        WriteExcelRow(row, ex.ToString)

                        RecordError += 1

                        lnkErrorsIhope.Text = "Hatalı Kayıtlar : " & RecordError
                        lnkErrorsIhope.Visible = True
                    Catch

                    End Try


                End Try

                ' The summary label is refreshed after every row, including rows that failed or
                ' had no file number.
                lblRecordsIhopeInfo.Text = "Eklenen Kayıt : " & RecordAdded & " Güncellenen Kayıt : " & RecordUpdated & " Silinen Kayıt : " & RecordDeleted & " Hatalı Kayıt : " & RecordError & " Toplam Kayıt : " & dtRecords1.Tables(0).Rows.Count

            Next

            ' The closing database log is written only when the loop finishes. Early exits and
            ' outer exceptions skip it.
            LogDb("Excel Import(YTS-Welveto)", "Excel Dosyası Import Edildi Eklenen Kayıt : " & RecordAdded & " Güncellenen Kayıt : " & RecordUpdated & " Silinen Kayıt : " & RecordDeleted & " Hatalı Kayıt : " & RecordError & " Toplam Kayıt : " & dtRecords1.Tables(0).Rows.Count)
            btnOkIhope.Enabled = True
            btnCancel.Enabled = True

        Catch ex As Exception
            ' An exception outside the per-row handling, such as a failed copy, is shown in full,
            ' and the remaining rows are not processed.
            MessageBox.Show(ex.ToString, "Hata", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            btnOkIhope.Enabled = True
            btnCancel.Enabled = True
        Finally
            btnOkIhope.Enabled = True
            btnCancel.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' The error-count link starts the fixed workbook "hatalı kayıtlar.xlsx" in the data folder
    ''' under the start-up path.
    ''' </summary>
    Private Sub lnkErrorsTaltenex_OpenLinkTaltenex(sender As Object, e As DevExpress.XtraEditors.Controls.OpenLinkEventArgs) Handles lnkErrorsIhope.OpenLink
        Dim Proc As New System.Diagnostics.Process()
        Proc.StartInfo.FileName = Application.StartupPath & "\data\hatalı kayıtlar.xlsx"
        Proc.Start()
    End Sub

    Private Sub GroupControl10_Paint(sender As Object, e As PaintEventArgs) Handles GroupControl10.Paint

    End Sub


    ''' <summary>
    ''' Looking up a name in dt.Columns returns Nothing when the column is absent. The loop reports
    ''' only the first missing column from this list and returns False. Any other exception during
    ''' the check, such as a null table, is caught and also gives False.
    ''' </summary>
    Private Function IsExcelFormatOkTeb1(dt As DataTable) As Boolean
        'Tablonun gerektiğini kontrol et
        Dim Columns As New List(Of String) From {
                "Servis Dosya ID",
                "İcra Dairesi",
                "İcra Dosya Nosu",
                "Birime Atama veya Devir Tarihi",
                "Müşteri Nosu",
                "Ad Soyad",
                "T.C.Kimlik Nosu",
                "Tebligat Durumu"
            }

        Try

            For Each kolon In Columns
                If dt.Columns(kolon) Is Nothing Then
                    MessageBox.Show(String.Format("Dosya formatı geçersiz. '{0}' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", kolon), "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If
            Next
        Catch ex As Exception
            MessageBox.Show("Excel kolonları kontrolü yapılırken bir hata oluştu. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Works like the previous check with a different required column list. A table passes only
    ''' when every listed name is present.
    ''' </summary>
    Private Function IsExcelFormatOkTeb2(dt As DataTable) As Boolean
        Dim Columns As New List(Of String) From {
                "Servis Dosya ID",
                "Doğum Tarihi",
                "Baba Adı",
                "Ana Adı",
                "Adres Tipi",
                "Adresi",
                "Bakiye Toplamı",
                "İlçe",
                "İli"
            }

        Try

            For Each kolon In Columns
                If dt.Columns(kolon) Is Nothing Then
                    MessageBox.Show(String.Format("Dosya formatı geçersiz. '{0}' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz.", kolon), "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If
            Next
        Catch ex As Exception
            MessageBox.Show("Excel kolonları kontrolü yapılırken bir hata oluştu. Lütfen dosya formatını kontrol ediniz.", "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

        Return True
    End Function

End Class
