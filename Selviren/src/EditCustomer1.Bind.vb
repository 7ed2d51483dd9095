' Loads one customer record from the phonebook MySQL database into this edit form and fills the
' form's pick lists. LoadGroups fills ddlGroup from the Groups table, and Load118Citys fills
' ddlSehir with a fixed province list and selects the entry matching txtCity. bind reads the
' Customers row for Id into the controls, locks fields for non-editors and copies the shown values
' into the form's fields. bind can only select the stored group if LoadGroups filled ddlGroup
' first, and Load118Citys can only select the stored city once txtCity holds a value, which bind
' sets. Option Compare Text makes every string = and <> in this file case-insensitive, so "true"
' matches "True" and "person" matches "PERSON".
Option Compare Text

Imports System.ComponentModel
Imports MySql.Data.MySqlClient
Imports DevExpress.Data
Imports DevExpress.Utils.Text
Imports Model.Interface

Partial Public Class EditCustomer1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears ddlGroup before reading so that a repeated call rebuilds the list instead of
    ''' appending to it. Each Groups row becomes a CmbItem2 built from GroupName and GroupId, and
    ''' later code compares against that GroupId value. Server address and port come from the
    ''' settings read through AyarServis.
    ''' </summary>
    Private Sub LoadGroups()

        Try

            ddlGroup.Properties.Items.Clear()

            Dim ayar As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
            Dim conn3 As New MySqlConnection("server=" & ayar.ServerIp & ";user=asistan;database=phonebook;port=" & ayar.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
            Dim sql = "Select GroupId, GroupName FROM Groups"
            Dim command3 As MySqlCommand = New MySqlCommand(sql, conn3)
            conn3.Open()
            Dim reader3 As MySqlDataReader

            reader3 = command3.ExecuteReader()
            While reader3.Read
                ddlGroup.Properties.Items.Add(New CmbItem2(reader3("GroupName"), reader3("GroupId")))
                ' Runs on every row, so the first item ends up selected whenever the table has at
                ' least one row. With no rows nothing is selected, and bind's later read of
                ' ddlGroup.SelectedItem then fails inside its Try.
                ddlGroup.SelectedIndex = 0
            End While
            conn3.Close()

        Catch ex As Exception

            ' The settings are read again here because the ayar declared inside the Try block is
            ' out of scope in the Catch. Connection failures show the server IP, and any other
            ' error shows the full exception text.
            If ex.Message.Contains("Unable to connect") = True Then
                Dim ayar As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                MessageBox.Show("Sunucuya ile bağlantı kurulamadı. Sunucu Ip Adresi : " & ayar.ServerIp, "Bağlantı Başarısız")
            Else
                MessageBox.Show(ex.ToString, "Hata")
            End If

        End Try

    End Sub
    ''' <summary>
    ''' Adds the provinces in alphabetical order, each with its two-digit code as the value, so the
    ''' codes do not run in sequence. For example, Aksaray, with 68, sits between Ağrı (04) and
    ''' Amasya (05). The list is not cleared first.
    ''' </summary>
    Public Sub Load118Citys()


        '' Türkiye Plaka Kodları

        ddlSehir.Items.Add(New CmbItem2("Adana", "01"))
        ddlSehir.Items.Add(New CmbItem2("Adıyaman", "02"))
        ddlSehir.Items.Add(New CmbItem2("Afyonkarahisar", "03"))
        ddlSehir.Items.Add(New CmbItem2("Ağrı", "04"))
        ddlSehir.Items.Add(New CmbItem2("Aksaray", "68"))
        ddlSehir.Items.Add(New CmbItem2("Amasya", "05"))
        ddlSehir.Items.Add(New CmbItem2("Ankara", "06"))
        ddlSehir.Items.Add(New CmbItem2("Antalya", "07"))
        ddlSehir.Items.Add(New CmbItem2("Ardahan", "75"))
        ddlSehir.Items.Add(New CmbItem2("Artvin", "08"))
        ddlSehir.Items.Add(New CmbItem2("Aydın", "09"))
        ddlSehir.Items.Add(New CmbItem2("Balıkesir", "10"))
        ddlSehir.Items.Add(New CmbItem2("Bartın", "74"))
        ddlSehir.Items.Add(New CmbItem2("Batman", "72"))
        ddlSehir.Items.Add(New CmbItem2("Bayburt", "69"))
        ddlSehir.Items.Add(New CmbItem2("Bilecik", "11"))
        ddlSehir.Items.Add(New CmbItem2("Bingöl", "12"))
        ddlSehir.Items.Add(New CmbItem2("Bitlis", "13"))
        ddlSehir.Items.Add(New CmbItem2("Bolu", "14"))
        ddlSehir.Items.Add(New CmbItem2("Burdur", "15"))
        ddlSehir.Items.Add(New CmbItem2("Bursa", "16"))
        ddlSehir.Items.Add(New CmbItem2("Çanakkale", "17"))
        ddlSehir.Items.Add(New CmbItem2("Çankırı", "18"))
        ddlSehir.Items.Add(New CmbItem2("Çorum", "19"))
        ddlSehir.Items.Add(New CmbItem2("Denizli", "20"))
        ddlSehir.Items.Add(New CmbItem2("Diyarbakır", "21"))
        ddlSehir.Items.Add(New CmbItem2("Düzce", "81"))
        ddlSehir.Items.Add(New CmbItem2("Edirne", "22"))
        ddlSehir.Items.Add(New CmbItem2("Elazığ", "23"))
        ddlSehir.Items.Add(New CmbItem2("Erzincan", "24"))
        ddlSehir.Items.Add(New CmbItem2("Erzurum", "25"))
        ddlSehir.Items.Add(New CmbItem2("Eskişehir", "26"))
        ddlSehir.Items.Add(New CmbItem2("Gaziantep", "27"))
        ddlSehir.Items.Add(New CmbItem2("Giresun", "28"))
        ddlSehir.Items.Add(New CmbItem2("Gümüşhane", "29"))
        ddlSehir.Items.Add(New CmbItem2("Hakkari", "30"))
        ddlSehir.Items.Add(New CmbItem2("Hatay", "31"))
        ddlSehir.Items.Add(New CmbItem2("Iğdır", "76"))
        ddlSehir.Items.Add(New CmbItem2("Isparta", "32"))
        ddlSehir.Items.Add(New CmbItem2("İstanbul", "34"))
        ddlSehir.Items.Add(New CmbItem2("İzmir", "35"))
        ddlSehir.Items.Add(New CmbItem2("Kahramanmaraş", "46"))
        ddlSehir.Items.Add(New CmbItem2("Karabük", "78"))
        ddlSehir.Items.Add(New CmbItem2("Karaman", "70"))
        ddlSehir.Items.Add(New CmbItem2("Kars", "36"))
        ddlSehir.Items.Add(New CmbItem2("Kastamonu", "37"))
        ddlSehir.Items.Add(New CmbItem2("Kayseri", "38"))
        ddlSehir.Items.Add(New CmbItem2("Kırıkkale", "71"))
        ddlSehir.Items.Add(New CmbItem2("Kırklareli", "39"))
        ddlSehir.Items.Add(New CmbItem2("Kırşehir", "40"))
        ddlSehir.Items.Add(New CmbItem2("Kilis", "79"))
        ddlSehir.Items.Add(New CmbItem2("Kocaeli", "41"))
        ddlSehir.Items.Add(New CmbItem2("Konya", "42"))
        ddlSehir.Items.Add(New CmbItem2("Kütahya", "43"))
        ddlSehir.Items.Add(New CmbItem2("Malatya", "44"))
        ddlSehir.Items.Add(New CmbItem2("Manisa", "45"))
        ddlSehir.Items.Add(New CmbItem2("Mardin", "47"))
        ddlSehir.Items.Add(New CmbItem2("Mersin", "33"))
        ddlSehir.Items.Add(New CmbItem2("Muğla", "48"))
        ddlSehir.Items.Add(New CmbItem2("Muş", "49"))
        ddlSehir.Items.Add(New CmbItem2("Nevşehir", "50"))
        ddlSehir.Items.Add(New CmbItem2("Niğde", "51"))
        ddlSehir.Items.Add(New CmbItem2("Ordu", "52"))
        ddlSehir.Items.Add(New CmbItem2("Osmaniye", "80"))
        ddlSehir.Items.Add(New CmbItem2("Rize", "53"))
        ddlSehir.Items.Add(New CmbItem2("Sakarya", "54"))
        ddlSehir.Items.Add(New CmbItem2("Samsun", "55"))
        ddlSehir.Items.Add(New CmbItem2("Siirt", "56"))
        ddlSehir.Items.Add(New CmbItem2("Sinop", "57"))
        ddlSehir.Items.Add(New CmbItem2("Sivas", "58"))
        ddlSehir.Items.Add(New CmbItem2("Şanlıurfa", "63"))
        ddlSehir.Items.Add(New CmbItem2("Şırnak", "73"))
        ddlSehir.Items.Add(New CmbItem2("Tekirdağ", "59"))
        ddlSehir.Items.Add(New CmbItem2("Tokat", "60"))
        ddlSehir.Items.Add(New CmbItem2("Trabzon", "61"))
        ddlSehir.Items.Add(New CmbItem2("Tunceli", "62"))
        ddlSehir.Items.Add(New CmbItem2("Uşak", "64"))
        ddlSehir.Items.Add(New CmbItem2("Van", "65"))
        ddlSehir.Items.Add(New CmbItem2("Yalova", "77"))
        ddlSehir.Items.Add(New CmbItem2("Yozgat", "66"))
        ddlSehir.Items.Add(New CmbItem2("Zonguldak", "67"))

        ' Index 39 is İstanbul in the order above, and it remains the selection when txtCity is
        ' empty or matches no item.
        ddlSehir.SelectedIndex = 39

        Try

            If txtCity.Text.Trim <> "" Then

                Try

                    For Each item As CmbItem2 In ddlSehir.Items

                        ' Each item's ToString text is trimmed and lowercased, and txtCity gets
                        ' the same treatment, so extra spaces or different letter case do not
                        ' prevent a match. The loop stops at the first hit.
                        If item.ToString.Trim.ToLower = txtCity.Text.Trim.ToLower Then
                            ddlSehir.SelectedItem = item
                            Exit For
                        End If

                    Next

                Catch ex As Exception

                End Try


            End If


        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Switches the name fields between a person layout and an organisation layout. The surname
    ''' label and box show only when the selected value equals PERSON; otherwise they are hidden and
    ''' the name label asks for an organisation name. bind changes ddlType.SelectedIndex, which
    ''' raises this handler when the index actually changes.
    ''' </summary>
    Private Sub ddlType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddlType.SelectedIndexChanged


        If ddlType.SelectedItem.Value.ToString = "PERSON" Then
            lblSurname.Visible = True
            txtSurname.Visible = True
            lblName.Text = "Adı :"
        Else
            lblSurname.Visible = False
            txtSurname.Visible = False
            lblName.Text = "Kurum Adı :"
        End If


    End Sub

    ''' <summary>
    ''' Does nothing unless Id is positive, so a new record keeps the controls as designed. A
    ''' connection or read error anywhere in the method lands in the shared Catch at the end, which
    ''' shows a message; any controls filled before the error keep their values.
    ''' </summary>
    Private Sub bind()

        Try

            Dim ayar As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()

            If Id > 0 Then


                ' Non-editors get the file, enforcement and notification fields made read-only or
                ' disabled before the record is loaded. Under Option Compare Text, any casing of
                ' True counts as editor.
                If publicitems.IsEditor <> "True" Then

                    txtFileNo.ReadOnly = True
                    txtFileAccount.ReadOnly = True
                    txtFileDate.Enabled = False
                    txtFileType.ReadOnly = True
                    txtIcraDairesi.ReadOnly = True
                    txtEsasNo.ReadOnly = True
                    txtAgent.ReadOnly = True
                    ddlGroup.Enabled = False
                    txtFileStatus.Enabled = False
                    txtTebligatDurumu.ReadOnly = True
                    txtTebligatTarihi.ReadOnly = True
                    txtBarkod.ReadOnly = True
                    txtFileStatus.Enabled = False

                End If


                Dim conn3 As New MySqlConnection("server=" & ayar.ServerIp & ";user=asistan;database=phonebook;port=" & ayar.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                Dim sql = "Select * from Customers Where RecId=@RecId"
                Dim command3 As MySqlCommand = New MySqlCommand(sql, conn3)
                ' The record id is sent as a parameter rather than concatenated into the SQL text.
                command3.Parameters.AddWithValue("@RecId", Id)
                conn3.Open()
                Dim reader3 As MySqlDataReader

                reader3 = command3.ExecuteReader()

                ' Only the first returned row is used. If no row has this RecId, the controls stay
                ' unchanged and the connection is closed.
                If reader3.Read Then

                    For Each item As CmbItem2 In ddlGroup.Properties.Items
                        ' Selects the group whose CmbItem2 value equals the row's GroupId. If none
                        ' matches, the selection LoadGroups left, the first item, stays.
                        If item.Value = reader3("GroupId") Then
                            ddlGroup.SelectedItem = item
                            Exit For
                        End If
                    Next

                    txtFileNo.Text = publicitems.ChkNullString(reader3("FileNo"))
                    txtFileAccount.Text = publicitems.ChkNullString(reader3("FileAccount"))
                    txtFileType.Text = publicitems.ChkNullString(reader3("FileType"))
                    txtFileStatus.Text = publicitems.ChkNullString(reader3("FileStatus"))

                    ' A status containing kapalı or infaz further restricts non-editors. The note,
                    ' payment and edit columns are hidden and GroupBox1 is disabled, while the
                    ' cancel button stays enabled so the form can still be closed.
                    If txtFileStatus.Text.ToLower.Contains("kapalı") = True Or txtFileStatus.Text.ToLower.Contains("infaz") = True Then
                        If publicitems.IsEditor <> "True" Then
                            colEditNote.Visible = False
                            colEditPayment.Visible = False
                            colEdit118.Visible = False
                            GroupBox1.Enabled = False
                            btnCancel.Enabled = True
                        End If
                    End If


                    ' ddlFileStatus2 is overwritten only when the column yields a non-empty
                    ' string, so an empty value keeps whatever text the control already shows.
                    If publicitems.ChkNullString(reader3("FileStatus2"), "") <> "" Then
                        ddlFileStatus2.Text = publicitems.ChkNullString(reader3("FileStatus2"))
                    End If

                    txtPhone0CepTelefonu.Text = publicitems.ChkNullString(reader3("Phone0"))
                    txtPhone1IsTelefonu.Text = publicitems.ChkNullString(reader3("Phone1"))
                    txtPhone2EvTelefonu.Text = publicitems.ChkNullString(reader3("Phone2"))
                    txtName0.Text = publicitems.ChkNullString(reader3("Name0"))
                    ' The form caption shows the customer's full name.
                    Text = txtName0.Text
                    txtPhone3YakiniTel1.Text = publicitems.ChkNullString(reader3("Phone3"))
                    txtName3.Text = publicitems.ChkNullString(reader3("Name3"))
                    txtPhone4YakiniTel2.Text = publicitems.ChkNullString(reader3("Phone4"))
                    txtName4.Text = publicitems.ChkNullString(reader3("Name4"))
                    txtPhone5YakiniTel3.Text = publicitems.ChkNullString(reader3("Phone5"))
                    txtName5.Text = publicitems.ChkNullString(reader3("Name5"))
                    txtNote.Text = publicitems.ChkNullString(reader3("Note"))
                    txtAgent.Text = publicitems.ChkNullString(reader3("Agent"))
                    txtTotal.Text = publicitems.ChkNullString(reader3("Total"))
                    txtCity.Text = publicitems.ChkNullString(reader3("City"))
                    txtEsasNo.Text = publicitems.ChkNullString(reader3("EsasNo"))
                    txtIcraDairesi.Text = publicitems.ChkNullString(reader3("IcraDairesi"))

                    ' All five query tabs show the same UyapCheckedDate, because the row holds one
                    ' check date rather than one per source.
                    txtMernisDate.Text = publicitems.ChkNullString(reader3("UyapCheckedDate"))
                    txtSgkDate.Text = publicitems.ChkNullString(reader3("UyapCheckedDate"))
                    txtEgmDate.Text = publicitems.ChkNullString(reader3("UyapCheckedDate"))
                    txtEgmMahDate.Text = publicitems.ChkNullString(reader3("UyapCheckedDate"))
                    txtSafahatDate.Text = publicitems.ChkNullString(reader3("UyapCheckedDate"))


                    browserMernis.DocumentText = publicitems.ChkNullString(reader3("MernisHtml"))
                    browserSgk.DocumentText = publicitems.ChkNullString(reader3("SgkHtml"))
                    browserEgm.DocumentText = publicitems.ChkNullString(reader3("EgmHtml"))
                    browserEgmMah.DocumentText = publicitems.ChkNullString(reader3("EgmMahHtml"))
                    browserSafahat.DocumentText = publicitems.ChkNullString(reader3("SafahatHtml"))


                    ' Each checkbox is ticked when UyapChecked is false, inverting the stored
                    ' flag. All five use the same column.
                    chkMernis.Checked = Not publicitems.ChkNullBoolean(reader3("UyapChecked"))
                    chkSgk.Checked = Not publicitems.ChkNullBoolean(reader3("UyapChecked"))
                    chkEgm.Checked = Not publicitems.ChkNullBoolean(reader3("UyapChecked"))
                    chkEgmMah.Checked = Not publicitems.ChkNullBoolean(reader3("UyapChecked"))
                    chkSafahat.Checked = Not publicitems.ChkNullBoolean(reader3("UyapChecked"))

                    ' Each date is converted inside its own Try. An unparseable value leaves only
                    ' that control empty, and loading of the remaining fields continues.
                    Try

                        If reader3("FileDate") IsNot DBNull.Value Then
                            txtFileDate.EditValue = Convert.ToDateTime(reader3("FileDate"))
                        End If

                    Catch ex As Exception

                    End Try

                    Try

                        If reader3("NextCallDate") IsNot DBNull.Value Then
                            txtNextCallDate.EditValue = Convert.ToDateTime(reader3("NextCallDate"))
                        End If

                    Catch ex As Exception

                    End Try


                    Try

                        If reader3("PromiseDate") IsNot DBNull.Value Then
                            txtPromiseDate.EditValue = Convert.ToDateTime(reader3("PromiseDate"))
                        End If

                        txtPromiseValue.Text = publicitems.ChkNullString(reader3("PromiseValue"))

                    Catch ex As Exception

                    End Try

                    txtTcNo.Text = publicitems.ChkNullString(reader3("TcNo"))
                    ' The TC number also pre-fills txtGsmByTc.
                    txtGsmByTc.Text = publicitems.ChkNullString(reader3("TcNo"))

                    txtFatherName.Text = publicitems.ChkNullString(reader3("FatherName"))
                    txtMotherName.Text = publicitems.ChkNullString(reader3("MotherName"))

                    Try
                        If reader3("BirthDate") IsNot DBNull.Value Then
                            txtBirthDate.Text = publicitems.ConvertDate(reader3("BirthDate"))
                        End If
                    Catch ex As Exception

                    End Try


                    txtTebligatDurumu.Text = publicitems.ChkNullString(reader3("TebligatDurumu"))

                    Try

                        If reader3("TebligatTarihi") IsNot DBNull.Value Then

                            txtTebligatTarihi.EditValue = publicitems.ConvertDate(reader3("TebligatTarihi"))

                            ' The due day is seven days after the notification date. A Saturday
                            ' result moves to Sunday, and the Sunday check then moves it to
                            ' Monday, so a Saturday becomes Monday (+2) and a Sunday becomes
                            ' Monday (+1). For example, a Friday date plus 7 is a Friday and stays
                            ' unchanged, while a Saturday date plus 7 is a Saturday and ends on
                            ' the following Monday.
                            Dim tebTarihi = CDate(publicitems.ConvertDate(reader3("TebligatTarihi"))).AddDays(7)

                            If tebTarihi.DayOfWeek = DayOfWeek.Saturday Then
                                tebTarihi = tebTarihi.AddDays(+1)
                            End If
                            If tebTarihi.DayOfWeek = DayOfWeek.Sunday Then
                                tebTarihi = tebTarihi.AddDays(+1)
                            End If

                            ' Green means the period has run out: the due day is before today, or
                            ' it is today and the clock has reached 18:00. Today before 18:00, or
                            ' any later day, shows red.
                            If tebTarihi = Date.Today And Now.Hour >= 18 Then
                                txtTebligatTarihi.ForeColor = Color.Green
                            ElseIf tebTarihi < Date.Today Then
                                txtTebligatTarihi.ForeColor = Color.Green
                            Else
                                txtTebligatTarihi.ForeColor = Color.Red
                            End If

                        End If

                    Catch ex As Exception

                    End Try

                    txtBarkod.Text = publicitems.ChkNullString(reader3("Barkod"))

                    txtEkAlan1.Text = publicitems.ChkNullString(reader3("EkAlan1"))
                    txtEkAlan2.Text = publicitems.ChkNullString(reader3("EkAlan2"))
                    txtEkAlan3.Text = publicitems.ChkNullString(reader3("EkAlan3"))

                    ' Removes a midnight time part from the displayed value, so a date stored
                    ' without a time shows only the date. A value with any other time keeps it.
                    lblLastQueryDate.Text = "Sorgulama Tarihi : " & publicitems.ChkNullString(reader3("LastQueryDate")).Replace("00:00:00", "")

                    ' The person branch runs when ChkNullString, given Kişi as its second
                    ' argument, returns Kişi. Any other FileCompany text puts the whole name into
                    ' txtName and selects type index 1.
                    If publicitems.ChkNullString(reader3("FileCompany"), "Kişi") = "Kişi" Then

                        ' Splits the full name on single spaces. With more than two words, the
                        ' first two go to txtName and the rest to txtSurname; "Ali Veli Demir
                        ' Kaya" gives "Ali Veli" and "Demir Kaya". Two words split one each, and
                        ' one word goes wholly to txtName. Repeated spaces produce empty parts
                        ' that still count toward the two-word limit.
                        Dim arr = txtName0.Text.Trim.Split(New Char() {" "c})
                        Dim dd As Integer = 0

                        If arr.Length > 2 Then

                            For Each step1 In arr

                                If dd < 2 Then
                                    ' Each word is appended with a trailing space, and the trims
                                    ' after the loop remove the final space.
                                    txtName.Text += step1 & " "
                                Else
                                    txtSurname.Text += step1 & " "
                                End If

                                dd += 1

                            Next

                        ElseIf arr.Length = 2 Then
                            txtName.Text = arr(0).Trim
                            txtSurname.Text = arr(1).Trim
                        Else
                            txtName.Text = txtName0.Text.Trim
                        End If

                        txtName.Text = txtName.Text.Trim
                        txtSurname.Text = txtSurname.Text.Trim
                        ddlType.SelectedIndex = 0
                    Else
                        txtName.Text = txtName0.Text.Trim
                        ddlType.SelectedIndex = 1
                    End If

                    ' Records the values exactly as the controls display them after loading,
                    ' including the text form the date editors produce. GroupId reads the selected
                    ' group, so having no selected group raises an error that the outer Catch
                    ' reports.
                    GroupId = ddlGroup.SelectedItem.Value
                    FileNo = txtFileNo.Text
                    FileType = txtFileType.Text
                    FileAccount = txtFileAccount.Text
                    FileDate = txtFileDate.Text
                    FileStatus = txtFileStatus.Text
                    FileStatus2 = ddlFileStatus2.Text
                    Phone0 = txtPhone0CepTelefonu.Text
                    Phone1 = txtPhone1IsTelefonu.Text
                    Phone2 = txtPhone2EvTelefonu.Text
                    Name0 = txtName0.Text
                    Phone3 = txtPhone3YakiniTel1.Text
                    Name3 = txtName3.Text
                    Phone4 = txtPhone4YakiniTel2.Text
                    Name4 = txtName4.Text
                    Phone5 = txtPhone5YakiniTel3.Text
                    Name5 = txtName5.Text
                    NextCallDate = txtNextCallDate.Text
                    Note = txtNote.Text
                    Agent = txtAgent.Text
                    Total = txtTotal.Text
                    City = txtCity.Text
                    EsasNo = txtEsasNo.Text
                    IcraDairesi = txtIcraDairesi.Text
                    TcNo = txtTcNo.Text
                    FatherName = txtFatherName.Text
                    MotherName = txtMotherName.Text
                    BirthDate = txtBirthDate.Text
                    TebligatDurumu = txtTebligatDurumu.Text
                    TebligatTarihi = txtTebligatTarihi.Text
                    Barkod = txtBarkod.Text
                    EkAlan1 = txtEkAlan1.Text
                    EkAlan2 = txtEkAlan2.Text
                    EkAlan3 = txtEkAlan3.Text

                End If

                ' Reached only when the Id branch runs without error; an exception skips this
                ' Close and goes to the Catch below.
                conn3.Close()

            End If


        Catch ex As Exception

            ' As in LoadGroups, the settings are re-read here because the earlier ayar is out of
            ' scope. A connection failure shows the server IP, and any other error shows the full
            ' exception text.
            If ex.Message.Contains("Unable to connect") = True Then
                Dim ayar As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                MessageBox.Show("Sunucuya ile bağlantı kurulamadı. Sunucu Ip Adresi : " & ayar.ServerIp, "Bağlantı Başarısız")
            Else
                MessageBox.Show(ex.ToString, "Hata")
            End If

        End Try

    End Sub

End Class
