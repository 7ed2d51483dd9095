Imports OfficeOpenXml

''' <summary>
''' Toplu Föy Girişi (ImportCustomer), Kolon Seçimi (ImportColumns) and Toplu Ödeme Sözü Girişi (ImportPayment):
''' each tab's import pressed through its own button on the real form, against phonebook on
''' 127.0.0.1. Every test works in its own group "imptest-…" holding one existing case E1; the test data are
''' small .xlsx files written here with EPPlus. The group and its rows are removed afterwards.
''' </summary>
Public Class ImportTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own temp folder named "imptest-" plus the first 8 hex digits of a new
    ''' GUID, for example "imptest-1a2b3c4d". xUnit builds a new instance of the class for every
    ''' Fact, so every test also gets its own folder and group.
    ''' </summary>
    ReadOnly Dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "imptest-" & Guid.NewGuid().ToString("N").Substring(0, 8))
    ''' <summary>
    ''' The folder's last segment doubles as the group name, so the group is as unique as the
    ''' folder. Kurum later picks the combo item whose text equals this string, and the Asistan
    ''' sheets put it in their "Kurum Adı" column.
    ''' </summary>
    ReadOnly GroupName As String = IO.Path.GetFileName(Dir)
    ''' <summary>
    ''' Set once in the constructor from the new group's LAST_INSERT_ID. Dispose deletes by this id.
    ''' </summary>
    ReadOnly GroupId As Integer
    ''' <summary>
    ''' RecId of the one case that exists before every import. Tests update it through rows keyed
    ''' "E1", then read it back by this id.
    ''' </summary>
    ReadOnly E1 As Integer
    ''' <summary>
    ''' Field initializers run before the constructor body, so this holds the thread's culture from
    ''' before the switch to tr-TR. Dispose puts it back.
    ''' </summary>
    ReadOnly Culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture

    Sub New()
        ' frmMain runs the program in tr-TR; header lookups (İ/i) and dates depend on it.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("tr-TR")
        ' All generated workbooks go in the per-test folder, which Dispose deletes recursively.
        IO.Directory.CreateDirectory(Dir)
        ' Press clears "Import*Kopya.xlsx" copies from this folder. Creating it here means the
        ' folder scan always finds it.
        IO.Directory.CreateDirectory(Application.StartupPath & "\log")
        ' The error workbooks ("Hatalı Kayıtlar.xlsx", "Ödeme Sözü Hatalı Kayıtlar.xlsx") are read
        ' from this folder by the tests.
        IO.Directory.CreateDirectory(Application.StartupPath & "\data")
        ' The insert and the LAST_INSERT_ID query go in one batch, so the id read back belongs to
        ' this insert.
        GroupId = Sql("Insert Into `Groups`(GroupName) Values(@p0); Select LAST_INSERT_ID()", GroupName)
        ' E1 starts with Total 1, Name0 'Eski Ad' and FileStatus 'Derdest'. Updating tests expect
        ' Total 500 afterwards. The Asistan test expects the name unchanged because its column is
        ' unticked. The DenizBank test expects Total still 1, since that path inserts only new
        ' cases.
        E1 = Sql("Insert Into Customers(GroupId,FileNo,Name0,Total,FileStatus) Values(@p0,'E1','Eski Ad',1,'Derdest'); Select LAST_INSERT_ID()", GroupId)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Notes and promises are found by joining to Customers on GroupId. They must go before the
        ' customers; otherwise the join would match nothing and they would stay behind.
        Sql("Delete n From CustomerNotes n Join Customers c On c.RecId=n.CustomerId Where c.GroupId=@p0;" &
            "Delete p From CustomerPromises p Join Customers c On c.RecId=p.CustomerId Where c.GroupId=@p0;" &
            "Delete From Customers Where GroupId=@p0; Delete From `Groups` Where GroupId=@p0", GroupId)
        ' Recursive delete also removes every workbook that Xlsx wrote.
        IO.Directory.Delete(Dir, True)
        ' Restores the culture captured at field initialization, so later tests on this thread
        ' don't run under tr-TR.
        Threading.Thread.CurrentThread.CurrentCulture = Culture
    End Sub

    ''' <summary>Writes one sheet: headers split on '|', each row as "Header=value;Header=value", after some title rows.</summary>
    Private Function Xlsx(name As String, headers As String, rows() As String, Optional titleRows As Integer = 0) As String
        ' The file name is the given name plus ".xlsx" inside the per-test folder. Reusing a name
        ' within one test overwrites the earlier file.
        Dim path = IO.Path.Combine(Dir, name & ".xlsx")
        ' A List is used so IndexOf can map each "Header=value" key to its column.
        Dim cols = headers.Split("|"c).ToList()
        Using p As New ExcelPackage()
            Dim ws = p.Workbook.Worksheets.Add("Sayfa1")
            ' Title rows fill column 1 of rows 1..titleRows. With titleRows = 2, the header row is
            ' 3 and the first data row is 4. This mimics reports whose table does not start on row
            ' 1.
            For t = 1 To titleRows
                ws.Cells(t, 1).Value = "Rapor " & name & " " & t
            Next
            ' EPPlus cells are 1-based, so header c (0-based) goes to column c + 1.
            For c = 0 To cols.Count - 1
                ws.Cells(titleRows + 1, c + 1).Value = cols(c)
            Next
            For r = 0 To rows.Length - 1
                ' A row string lists only the cells it fills. Every other column of that row stays
                ' empty, which is how the tests make keyless rows.
                For Each pair In rows(r).Split(";"c)
                    ' The split stops at the first '=', so a value may itself contain '='. Pairs
                    ' are separated by ';', so a value can't contain ';'.
                    Dim kv = pair.Split(New Char() {"="c}, 2)
                    ' The key must be spelled exactly as in the header list; IndexOf is case- and
                    ' accent-exact. Data row r (0-based) lands on sheet row titleRows + 2 + r. For
                    ' example, the first row under two title rows lands on row 4.
                    Dim cell = ws.Cells(titleRows + 2 + r, cols.IndexOf(kv(0)) + 1)
                    ' Without the '#' marker, every value is stored as a text cell, including
                    ' amounts like "100" and dates written as "01.02.1980".
                    If kv(1).StartsWith("#") Then
                        ' "#2020-03-05": a real date cell, as the reports have them.
                        cell.Value = Date.Parse(kv(1).Substring(1), Globalization.CultureInfo.InvariantCulture)
                        ' The display format makes the cell read like the reports, while its value
                        ' stays a real date.
                        cell.Style.Numberformat.Format = "dd.mm.yyyy"
                    Else
                        ' Stored as a string, so the import has to convert amounts and numbers
                        ' from text itself.
                        cell.Value = kv(1)
                    End If
                Next
            Next
            ' Saving here, before the Using block ends, writes the file the form will open.
            p.SaveAs(New IO.FileInfo(path))
        End Using
        ' Tests put this path straight into a file box's Text.
        Return path
    End Function

    ''' <summary>
    ''' Shows the form so its controls and combos are live. Passing Nothing keeps whichever tab page
    ''' the form opens on.
    ''' </summary>
    Private Function Form(page As DevExpress.XtraTab.XtraTabPage, frm As ImportCustomer) As ImportCustomer
        frm.Show()
        If page IsNot Nothing Then frm.XtraTabPages1.SelectedTabPage = page
        Return frm
    End Function

    ''' <summary>
    ''' First throws if the group isn't listed. The form must therefore be created after the
    ''' constructor inserted the group, which every test does.
    ''' </summary>
    Private Sub Kurum(cmb As DevExpress.XtraEditors.ComboBoxEdit)
        cmb.SelectedItem = cmb.Properties.Items.Cast(Of Object).First(Function(i) i.ToString() = GroupName)
    End Sub

    ''' <summary>
    ''' Presses the button the way the user does and answers the modal forms it opens: ImportColumns through
    ''' <paramref name="dialog"/>, message boxes with OK (their texts are returned).
    ''' </summary>
    Private Shared Function Press(btn As Button, Optional dialog As Action(Of Form) = Nothing) As List(Of String)
        ' The import's copy is named to the second and never overwritten: clear earlier runs' copies.
        ' (The log folder is "Log" or "log": Logger and frmMain spell it both ways.)
        For Each f In IO.Directory.GetDirectories(Application.StartupPath).Where(Function(d) IO.Path.GetFileName(d).ToLower() = "log").SelectMany(Function(d) IO.Directory.GetFiles(d, "Import*Kopya.xlsx"))
            ' Deletes earlier runs' copies before the click, from both spellings of the log
            ' folder.
            IO.File.Delete(f)
        Next
        ' Collects the text of every message box answered during the click. An empty list means
        ' none opened.
        Dim msgs As New List(Of String)
        ' A Windows Forms Timer ticks on the UI thread. It still ticks while a modal dialog's loop
        ' pumps messages inside PerformClick, which is how the dialogs get answered without a
        ' second thread.
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               ' ToList snapshots the open forms, because answering one can change
                               ' Application.OpenForms during the loop. Only visible modal forms
                               ' are touched, so the import form itself is left alone.
                               For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal AndAlso x.Visible).ToList()
                                   ' ImportColumns goes to the caller's callback only when one is
                                   ' given. Without a callback it is treated like a message box:
                                   ' its caption is recorded and it is answered OK.
                                   If TypeOf f Is ImportColumns AndAlso dialog IsNot Nothing Then
                                       dialog(f)
                                   Else
                                       ' The message text is read from a private "msgbox_text"
                                       ' field when the form type has one. Otherwise the form's
                                       ' caption is used.
                                       Dim textField = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                       msgs.Add(If(textField Is Nothing, f.Text, CStr(textField.GetValue(f))))
                                       ' Setting DialogResult on a modal form closes it and ends
                                       ' its ShowDialog loop.
                                       f.DialogResult = DialogResult.OK
                                   End If
                               Next
                           End Sub
        ' The timer must be running before the click, because the click only returns after every
        ' dialog it opened has closed.
        t.Start()
        btn.PerformClick()
        ' Stopped and disposed right after, so it cannot answer forms opened later by other steps
        ' or tests.
        t.Stop()
        t.Dispose()
        Return msgs
    End Function

    ''' <summary>
    ''' The shared outcome: N1 inserted, E1 updated (the column shown) with its "Excel Toplu Güncelleme" note,
    ''' the row without its key rejected into the error workbook and counted on the tab's link.
    ''' </summary>
    Private Sub Imported(msgs As List(Of String), link As Control, column As String, expected As Object)
        ' The joined messages become the failure text, so an unexpected box shows what it said.
        Assert.True(msgs.Count = 0, String.Join(vbLf, msgs))
        ' Two customers means E1 plus N1. The keyless row must not have been inserted, and no
        ' other row may have added a case.
        Assert.Equal(2L, Sql("Select Count(*) From Customers Where GroupId=@p0", GroupId))
        Assert.Equal(1L, Sql("Select Count(*) From Customers Where GroupId=@p0 And FileNo='N1'", GroupId))
        ' The column name is concatenated into the query, so callers pass a literal column such as
        ' "Total" or "FileStatus".
        Assert.Equal(expected, Sql("Select " & column & " From Customers Where RecId=@p0", E1))
        ' Exactly one note of type 2 whose text starts "Güncelleme : Excel To" must be attached to
        ' E1 by the update.
        Assert.Equal(1L, Sql("Select Count(*) From CustomerNotes Where CustomerId=@p0 And NoteType=2 And Note Like 'Güncelleme : Excel To%'", E1))
        ' Exactly one rejected row is expected: the row that lacks its key.
        Assert.Equal("Hatalı Kayıtlar : 1", link.Text)
        Assert.True(link.Visible)
    End Sub

    ''' <summary>
    ''' The full header set of this tab's workbook. The missing-header test removes "|Esas No" from
    ''' it to make one header absent.
    ''' </summary>
    Const Asistan As String = "Kurum Adı|Föy No|Hukuki Durumu|İcra Dairesi|Esas No|Uyap Sorgulandı|Dosya Tarihi|Dosya Türü|Borçlu Türü|Müşteri No|Adı Soyadı|T.C. Kimlik No|Doğum Tarihi|Baba Adı|Ana Adı|Şehir|Cep Telefonu|İş Telefonu|Ev Telefonu|1.Yakını|1.Yakını Telefon|2.Yakını|2.Yakını Telefon|3.Yakını|3.Yakını Telefon|Barkod|Tebligat Durumu|Tebligat Tarihi|Gelişme Sonucu|Sonraki Arama Tarihi|Agent|Borç Tutarı|Kapanma Tarihi|Ek Alan 1|Ek Alan 2|Ek Alan 3|Not|İşlem"

    <Fact>
    Sub Asistan_InsertsUpdatesTheTickedColumnsAndDeletesSilRows()
        ' D1 is a case with a promise, created so the "İşlem=sil" row has something to act on. The
        ' test expects its promise gone afterwards.
        Dim d1 = Sql("Insert Into Customers(GroupId,FileNo) Values(@p0,'D1'); Select LAST_INSERT_ID()", GroupId)
        Sql("Insert Into CustomerPromises(CustomerId,PromiseValue) Values(@p0,10)", d1)
        ' This tab takes the group from each row's "Kurum Adı" cell rather than from a combo, so
        ' every row that should be imported carries it.
        Dim k = "Kurum Adı=" & GroupName & ";"
        Dim frm = Form(Nothing, New ImportCustomer)
        ' Four rows: N1 is inserted, E1 is updated, D1 carries "İşlem=sil", and X1 has no "Kurum
        ' Adı". X1 is the one rejection that Imported counts.
        frm.txtFilePath.Text = Xlsx("asistan", Asistan, {
            k & "Föy No=N1;Adı Soyadı=Ali Veli;Borç Tutarı=100;Cep Telefonu=05321112233",
            k & "Föy No=E1;Adı Soyadı=Yeni Ad;Borç Tutarı=500",
            k & "Föy No=D1;İşlem=sil",
            "Föy No=X1;Adı Soyadı=Kurumsuz"})
        ' Records every column ImportColumns offers, checked against the key and amount columns
        ' afterwards.
        Dim listed As New List(Of String)
        Dim msgs = Press(frm.btnOk, Sub(dlg)
                                        Dim cols = DirectCast(dlg, ImportColumns)
                                        listed.AddRange(cols.lstColumns.Items.Cast(Of DevExpress.XtraEditors.Controls.CheckedListBoxItem).Select(Function(i) CStr(i.Value)))
                                        ' Unticking "Adı Soyadı" is why E1 keeps 'Eski Ad' while
                                        ' its Total still changes.
                                        cols.lstColumns.Items("Adı Soyadı").CheckState = CheckState.Unchecked
                                        ' Pressing btnRotate inside the callback moves the dialog
                                        ' on; Press does not answer ImportColumns itself when a
                                        ' callback is given.
                                        cols.btnRotate.PerformClick()
                                    End Sub)
        ' The key column is not offered for selection; Borç Tutarı is.
        Assert.DoesNotContain("Föy No", listed)
        Assert.Contains("Borç Tutarı", listed)
        ' E1's Total goes from 1 to 500 through the ticked "Borç Tutarı" column.
        Imported(msgs, frm.lnkErrors, "Total", 500)
        Assert.Equal("Eski Ad", Sql("Select Name0 From Customers Where RecId=@p0", E1))
        ' The new case's mobile number lands in Phone0.
        Assert.Equal("05321112233", Sql("Select Phone0 From Customers Where GroupId=@p0 And FileNo='N1'", GroupId))
        ' Zero promises remain for D1 after its "sil" row.
        Assert.Equal(0L, Sql("Select Count(*) From CustomerPromises Where CustomerId=@p0", d1))
        frm.Close()
    End Sub

    <Fact>
    Sub Asistan_AMissingHeaderStopsBeforeAnyRowAndCancellingTheColumnsImportsNothing()
        Dim frm = Form(Nothing, New ImportCustomer)
        ' The header row lacks "Esas No", so the header check must fail before any row is read.
        frm.txtFilePath.Text = Xlsx("eksik", Asistan.Replace("|Esas No", ""), {"Kurum Adı=" & GroupName & ";Föy No=N1"})
        ' Exactly one box with exactly this text. No ImportColumns appears, because Press would
        ' have recorded it as a second message.
        Assert.Equal({"Dosya formatı geçersiz. 'Esas No' kolonu bulunamadı. Lütfen dosya formatını kontrol ediniz."}, Press(frm.btnOk).ToArray())
        frm.txtFilePath.Text = Xlsx("iptal", Asistan, {"Kurum Adı=" & GroupName & ";Föy No=N1"})
        ' Cancelling ImportColumns must leave the database as it was. Only E1 remains in the group
        ' afterwards.
        Press(frm.btnOk, Sub(dlg) dlg.DialogResult = DialogResult.Cancel)
        Assert.Equal(1L, Sql("Select Count(*) From Customers Where GroupId=@p0", GroupId))
        ' After a cancel the button is enabled again, so the user can retry.
        Assert.True(frm.btnOk.Enabled)
        frm.Close()
    End Sub

    <Fact>
    Sub RejectedRows_GoToTheErrorWorkbookWithTheReason()
        Dim frm = New ImportCustomer
        Form(frm.tabPageGaranti, frm)
        ' The single row has only a name and no key column value, so it can only be rejected.
        frm.txtFilePathHts.Text = Xlsx("hts", Hts, {"AdiSoyadi=Anahtarsiz Kisi"})
        Kurum(frm.ddlGroupHts)
        ' A rejection opens no message box; it is reported only through the error workbook and
        ' link.
        Assert.Empty(Press(frm.btnOkHts))
        ' Opened from the data folder created in the constructor. The file name is fixed, so it
        ' reflects the latest run.
        Using p As New ExcelPackage(New IO.FileInfo(Application.StartupPath & "/data/Hatalı Kayıtlar.xlsx"))
            Dim ws = p.Workbook.Worksheets.First()
            ' Hts has 31 headers, so "Hata" sits in column 33, one column past the first free one.
            Assert.Equal("Hata", ws.Cells(1, Hts.Split("|"c).Length + 2).Text)
            ' Rejected rows keep their input layout: AdiSoyadi is index 8 in the list, so it reads
            ' from column 9 on row 2.
            Assert.Equal("Anahtarsiz Kisi", ws.Cells(2, Hts.Split("|"c).ToList().IndexOf("AdiSoyadi") + 1).Text)
            ' The reason is written on the same row, under "Hata".
            Assert.Equal("Zorunlu Alanlar Yok", ws.Cells(2, Hts.Split("|"c).Length + 2).Text)
        End Using
        frm.Close()
    End Sub

    ''' <summary>
    ''' Header set of the Garanti tab's workbook, shared by the Garanti and rejection tests for
    ''' layout lookups.
    ''' </summary>
    Const Hts As String = "BuroFoyNo|BankaFoyNo|AnaFoyNo|Statu|MusteriTipi|MusteriNo|VergiNo|Tckn|AdiSoyadi|DogumYeri|DogumTarihi|BabaAdi|AnneAdi|Telefon1|Telefon2|Telefon3|Telefon4|Telefon5|Telefon6|Telefonlar|AdresIl|AdresIlce|Adres|BuroTarihi|IcraDairesi|IcraNo|TebligatDurumu|UrunTipi|ToplamBorc|GuncelCekTaahhutTutari|InfazTarihi"

    <Fact>
    Sub Garanti()
        Dim frm = New ImportCustomer
        Form(frm.tabPageGaranti, frm)
        ' N1 has a name, amount and phone; E1 has only its key and amount; the third row has no
        ' BuroFoyNo and is the rejection.
        frm.txtFilePathHts.Text = Xlsx("hts", Hts, {"BuroFoyNo=N1;AdiSoyadi=Ali Veli;ToplamBorc=100;Telefon1=05321112233", "BuroFoyNo=E1;ToplamBorc=500", "AdiSoyadi=Anahtarsiz"})
        Kurum(frm.ddlGroupHts)
        Imported(Press(frm.btnOkHts), frm.lnkErrorsHts, "Total", 500)
        ' No Tckn: a company.
        Assert.Equal("Kurum", Sql("Select FileCompany From Customers Where GroupId=@p0 And FileNo='N1'", GroupId))
        frm.Close()
    End Sub

    <Fact>
    Sub Hsbc()
        Dim frm = New ImportCustomer
        Form(frm.tabPageHsbc, frm)
        ' The risk report carries cases and amounts. The address workbook is matched to it through
        ' "Müşteri No".
        Dim risk = "Müşteri No|AD SOYAD|ÜRÜN TİPİ|DOSYA NO|ENFORCEMENT_OFFICE_CODE|FILE_NUMBER|PROSECUTION_ACCOUNT_CREDIT_MAX_DATE|DOSYA DURUMU|GÜNCEL BAKİYE TOPLAMI|BİRİME ATAMA VEYA DEVIR TARİHİ|KAPANIŞ TARİHİ|İŞ KOLU|VKN"
        frm.txtFilePathHsbcRiskRaporu.Text = Xlsx("risk", risk,
            {"Müşteri No=M1;DOSYA NO=N1;AD SOYAD=Ali Veli;GÜNCEL BAKİYE TOPLAMI=100;İŞ KOLU=BIREYSEL", "Müşteri No=M2;DOSYA NO=E1;GÜNCEL BAKİYE TOPLAMI=500", "DOSYA NO=X1"})
        ' Only M1 has an address row. Its "İl" becomes N1's City, and its birth date is a text
        ' cell in dd.MM.yyyy form.
        frm.txtFilePathHsbcAdres.Text = Xlsx("adres", "Müşteri No|İl|Varsayılan telefon|Telefon 1|Telefon 2|Telefon 3|Adresi|İlçe|Vatandaslik Nosu|Doğum Tarihi|Baba Adı", {"Müşteri No=M1;İl=ANKARA;Doğum Tarihi=01.02.1980;Telefon 1=05321112233;Adresi=Cad 1;İlçe=Çankaya"})
        Kurum(frm.ddlGroupHsbc)
        ' This tab reports its rejected count on lnkErrorsAys.
        Imported(Press(frm.btnOkHsbc), frm.lnkErrorsAys, "Total", 500)
        Assert.Equal("ANKARA", Sql("Select City From Customers Where GroupId=@p0 And FileNo='N1'", GroupId))
        ' The Akbank tab's link must stay hidden after an HSBC import.
        Assert.False(frm.lnkErrorsyts2.Visible)
        ' A new customer without an address row is still added.
        frm.txtFilePathHsbcRiskRaporu.Text = Xlsx("risk2", risk, {"Müşteri No=M3;DOSYA NO=N2;GÜNCEL BAKİYE TOPLAMI=50"})
        ' Run with the same address workbook, which has no M3 row. No message may appear.
        Assert.Empty(Press(frm.btnOkHsbc))
        Assert.Equal(1L, Sql("Select Count(*) From Customers Where GroupId=@p0 And FileNo='N2'", GroupId))
        frm.Close()
    End Sub

    <Fact>
    Sub YtsAgis()
        Dim frm = New ImportCustomer
        Form(frm.XtraTabPage2, frm)
        ' The header order matters here: rows are read by position, not by name.
        Dim headers = "servis_dosya_id|kurum_id|bakiye_toplam_alacak|uyap_icra_dairesi_kodu|uyap_icra_dairesi_adi|icra_dosya_nosu|takip_talebi_id|idari_takip_id|dosya_atama_tarihi|dayanak_referans_listesi|dayanak_tip_listesi|dosya_kapama_tarihi|dosya_kapama_tipi|borclu_yts_id|borclu_tckn_no|borclu_kurum_musteri_nosu|borclu_adi_veya_unvani|borclu_soyadi|borclu_dogum_yeri|borclu_dogum_tarihi|borclu_baba_adi|borclu_ana_adi|borclu_telefon_listesi|borclu_adresi|borclu_il_adi|borclu_ilce_adi|muteselsil_borclu_bilgileri|islem_birim_adi|islem_birim_atama_tarihi|islem_aktor_adi|islem_notu"
        frm.txtFilePathYts.Text = Xlsx("yts", headers,
            {"servis_dosya_id=N1;kurum_id=7;bakiye_toplam_alacak=100;borclu_adi_veya_unvani=Ali;borclu_soyadi=Veli;borclu_telefon_listesi=05321112233,05331112233", "servis_dosya_id=E1;kurum_id=7;bakiye_toplam_alacak=500", "kurum_id=7"})
        Kurum(frm.ddlGroupYts)
        ' The rows are read by position, so the same columns in another order are refused before any row.
        Dim yts = frm.txtFilePathYts.Text
        ' Swaps two adjacent headers so that every name is still present; only the positions
        ' differ.
        frm.txtFilePathYts.Text = Xlsx("yts-order", headers.Replace("kurum_id|bakiye_toplam_alacak", "bakiye_toplam_alacak|kurum_id"), {"servis_dosya_id=N1;kurum_id=7;bakiye_toplam_alacak=100"})
        ' The message names the first header found out of place, "kurum_id".
        Assert.Equal({"Dosya formatı geçersiz. 'kurum_id' kolonu yerinde bulunamadı. Lütfen dosya formatını kontrol ediniz."}, Press(frm.btnOkYts))
        ' Still only E1, so the refusal came before any row was written.
        Assert.Equal(1L, Sql("Select Count(*) From Customers Where GroupId=@p0", GroupId))
        ' Restores the valid workbook for the real import.
        frm.txtFilePathYts.Text = yts
        Imported(Press(frm.btnOkYts), frm.lnkErrorsyts, "Total", 500)
        Assert.Equal("05331112233", Sql("Select Phone1 From Customers Where GroupId=@p0 And FileNo='N1'", GroupId))
        frm.Close()
    End Sub

    <Fact>
    Sub Akbank()
        Dim frm = New ImportCustomer
        Form(frm.XtraTabPage3, frm)
        ' The main workbook is joined to the contact workbook by "Birim Raf No". R3 has no "Servis
        ' Dosya ID" and is the rejection.
        frm.txtFilePath1Yts2.Text = Xlsx("463", "Servis Dosya ID|Birim Raf No|Güncel Bakiye Toplamı|Kapanış Tipi|Son Tahsilat Tarihi|İcra Dairesi|İcra Dosya No|Birime Atama veya Devir Tarihi|Bölümü|T.C.Kimlik Nosu|MBB No|Adı / Ünvanı|Doğum Tarihi|Baba Adı|Ana Adı|Ödeme Emri Tebliğ Şekli|Ödeme Emri Tebliğ Tarihi|Tebligat Durumu|İl",
            {"Servis Dosya ID=N1;Birim Raf No=R1;Güncel Bakiye Toplamı=100;Kapanış Tipi=Açık;Adı / Ünvanı=Ali Veli", "Servis Dosya ID=E1;Birim Raf No=R2;Güncel Bakiye Toplamı=500;Kapanış Tipi=Açık", "Birim Raf No=R3"})
        ' A GSM-type contact row whose "Adres." value is a phone number. It is expected in N1's
        ' Phone0.
        frm.txtFilePath2Yts2.Text = Xlsx("898", "Birim Raf No|Adres Tipi.|Adres.", {"Birim Raf No=R1;Adres Tipi.=GSM;Adres.=05321112233"})
        Kurum(frm.ddlGroupYts2)
        Imported(Press(frm.btnOkYts2), frm.lnkErrorsyts2, "Total", 500)
        Assert.Equal("05321112233", Sql("Select Phone0 From Customers Where GroupId=@p0 And FileNo='N1'", GroupId))
        frm.Close()
    End Sub

    <Fact>
    Sub Isbank()
        Dim frm = New ImportCustomer
        Form(frm.XtraTabPage6, frm)
        ' Cases come from this workbook, and amounts come from the takip workbook through "Takip
        ' ID". X1 has no "Takip ID" and must be the one rejection.
        frm.txtFilePath1Yts3.Text = Xlsx("karton", "Grup ID|Takip ID|Takip Kapanış Tipi|İcra Dairesi|İcra Dosya No|Birime Atama veya Devir Tarihi|Borçlu TCKN/VKN/YKN|Borçlu Müşteri Numarası|Borçlu Ad/Soyad - Unvan|Durumu|Takip Kapanış Tarihi|İcra Dosya Yılı|Kredi Türü|İl",
            {"Grup ID=N1;Takip ID=T1;Borçlu Ad/Soyad - Unvan=Ali Veli;Durumu=Derdest", "Grup ID=E1;Takip ID=T2;Durumu=Derdest", "Grup ID=X1"})
        ' T2's "Güncel Takip Tutarı" of 500 is what reaches E1's Total.
        frm.txtFilePath2Yts3.Text = Xlsx("takip", "Takip ID|Adresi|Güncel Takip Tutarı|TCKN/VKN/YKN|Baba Adı|Ana Adı|İli|Taraf Tipi",
            {"Takip ID=T1;Adresi=Cad 1;Güncel Takip Tutarı=100;İli=ANKARA", "Takip ID=T2;Adresi=Cad 2;Güncel Takip Tutarı=500"})
        Kurum(frm.ddlGroupYts3)
        Imported(Press(frm.btnOkYts3), frm.lnkErrorsyts3, "Total", 500)
        frm.Close()
    End Sub

    <Fact>
    Sub YapiKredi()
        Dim frm = New ImportCustomer
        Form(frm.XtraTabPage7, frm)
        ' E1's "Kapanış Tipi" is "Kapalı", which must turn its FileStatus into "İnfaz". The row
        ' without "Servis Dosya Id" is the rejection.
        frm.txtFilePath1Yts4.Text = Xlsx("3g", "Servis Dosya Id|Müşteri Nosu|Müşteri Unvanı|İl|T.C.Kimlik Nosu|Bakiye Toplamı|Birime Atama veya Devir Tarihi|Baba Adı|Ana Adi|Doğum Tarihi|İcra Dairesi|İcra Dosya No|Kapanış Tipi|Kapanış Tarihi|Bölümü",
            {"Servis Dosya Id=N1;Müşteri Unvanı=Ali Veli;Bakiye Toplamı=100;Kapanış Tipi=Açık", "Servis Dosya Id=E1;Bakiye Toplamı=500;Kapanış Tipi=Kapalı", "Müşteri Unvanı=Anahtarsiz"})
        ' Address rows are matched by "Servis Dosya Id". A GSM row carries N1's phone, and an "Ev"
        ' row gives E1 an address.
        frm.txtFilePath2Yts4.Text = Xlsx("1366", "Servis Dosya Id|Adres Tipi|Adresi|Ödeme Emri Tebliğ Şekli|Ödeme Emri Tebliğ Tarihi", {"Servis Dosya Id=N1;Adres Tipi=GSM;Adresi=05321112233", "Servis Dosya Id=E1;Adres Tipi=Ev;Adresi=Cad 2"})
        Kurum(frm.ddlGroupYts4)
        Imported(Press(frm.btnOkYts4), frm.lnkErrorsyts4, "Total", 500)
        ' E1 started as 'Derdest', so this checks the status mapping as well as the amount.
        Assert.Equal("İnfaz", Sql("Select FileStatus From Customers Where RecId=@p0", E1))
        frm.Close()
    End Sub

    <Fact>
    Sub FinansBank()
        Dim frm = New ImportCustomer
        Form(frm.XtraTabPage8, frm)
        ' Name comes from separate "Adı"/"Soyadı" columns. The contacts join on "Birim Raf Nosu",
        ' and R3 has no "Servis Dosya ID".
        frm.txtFilePath1Yts5.Text = Xlsx("2010", "Servis Dosya ID|Birim Raf Nosu|Bakiye Toplamı|Kapanış Tipi|Kapanış Tarihi|İcra Dairesi|İcra Dosya Nosu|Birime Atama veya Devir Tarihi|Bölümü|T.C.Kimlik Nosu|Müşteri Nosu|Soyadı|Adı|Doğum Tarihi|Baba Adı|Ana Adı|Ödeme Emri Tebliğ Şekli|Ödeme Emri Tebliğ Tarihi|Tebligat Durumu|İl",
            {"Servis Dosya ID=N1;Birim Raf Nosu=R1;Bakiye Toplamı=100;Adı=Ali;Soyadı=Veli", "Servis Dosya ID=E1;Birim Raf Nosu=R2;Bakiye Toplamı=500", "Birim Raf Nosu=R3"})
        frm.txtFilePath2Yts5.Text = Xlsx("1215", "Birim Raf Nosu|Adres Tipi|Adresi", {"Birim Raf Nosu=R1;Adres Tipi=GSM;Adresi=05321112233"})
        Kurum(frm.ddlGroupYts5)
        Imported(Press(frm.btnOkYts5), frm.lnkErrorsyts5, "Total", 500)
        frm.Close()
    End Sub

    <Fact>
    Sub Tfs()
        Dim frm = New ImportCustomer
        Form(frm.tabPageTurkcell, frm)
        ' The case workbook keyed by "DOSYA NO". The row with only "AD SOYAD" is the rejection.
        frm.txtFilePath1Tfs.Text = Xlsx("derdest", "DOSYA NO|İCRA DAİRESİ|DOSYA NUMARASI|BİRİME ATAMA VEYA DEVIR TARİHİ|ÜRÜN TİPİ|İŞ KOLU|MÜŞTERİ NO|AD SOYAD|GÜNCEL BAKİYE TOPLAMI|Kapanış Tarihi",
            {"DOSYA NO=N1;AD SOYAD=Ali Veli;GÜNCEL BAKİYE TOPLAMI=100;İŞ KOLU=BIREYSEL", "DOSYA NO=E1;GÜNCEL BAKİYE TOPLAMI=500", "AD SOYAD=Anahtarsiz"})
        ' The contact workbook uses "Dosya No" in different capitals from the case workbook and
        ' supplies the default phone and city for N1.
        frm.txtFilePath2Tfs.Text = Xlsx("iletisim", "Dosya No|Vatandaslik Nosu|Doğum Tarihi|Baba Adı|İl|Telefon 1|Telefon 2|Telefon 3|Ödeme Emri Tebliğ Şekli|Ödeme Emri Tebliğ Teslim Tarihi|Kapama Tarihi|Varsayılan telefon|Adres Tipi|Adresi|İlçe",
            {"Dosya No=N1;Varsayılan telefon=05321112233;İl=ANKARA;Adresi=Cad 1"})
        Kurum(frm.ddlGroupYts6)
        Imported(Press(frm.btnOkYts6), frm.lnkErrorsyts6, "Total", 500)
        frm.Close()
    End Sub

    <Fact>
    Sub Vodafone()
        Dim frm = New ImportCustomer
        Form(frm.XtraTabPage11, frm)
        ' Only "Adı" on the third row, so it lacks "Servis Dosya ID" and is rejected.
        frm.txtFilePath1Yts7.Text = Xlsx("51", "Servis Dosya ID|Bakiye Toplamı|Son Tahsilat Tarihi|İcra Dairesi|İcra Dosya Nosu|Birime Atama veya Devir Tarihi|Vatandaslik Nosu|Muhatap ID|Adı|Soyadı|Doğum Tarihi|Baba Adı|Ana Adi|Ödeme Emri Tebliğ Şekli|Ödeme Emri Tebliğ Tarihi|Tebligat Durumu|İl",
            {"Servis Dosya ID=N1;Bakiye Toplamı=100;Adı=Ali;Soyadı=Veli", "Servis Dosya ID=E1;Bakiye Toplamı=500", "Adı=Anahtarsiz"})
        ' E1's contact row is needed too: it is an "Ev" address with "Kapanış Tipi" Açık.
        frm.txtFilePath2Yts7.Text = Xlsx("39", "Servis Dosya ID|İletişim Tipi (Adres ve Telefon )|Adresi|Kapanış Tipi|Kapanış Tarihi",
            {"Servis Dosya ID=N1;İletişim Tipi (Adres ve Telefon )=GSM;Adresi=05321112233;Kapanış Tipi=Açık", "Servis Dosya ID=E1;İletişim Tipi (Adres ve Telefon )=Ev;Adresi=Cad 2;Kapanış Tipi=Açık"})
        Kurum(frm.ddlGroupYts7)
        Imported(Press(frm.btnOkYts7), frm.lnkErrorsyts7, "Total", 500)
        frm.Close()
    End Sub

    <Fact>
    Sub Vakifbank()
        Dim frm = New ImportCustomer
        Form(frm.XtraTabPage12, frm)
        ' This workbook has no amount column; the amounts come from the second workbook.
        frm.txtFilePath1Yts8.Text = Xlsx("3229", "Servis Dosya ID|İcra Dairesi|İcra Dosya Nosu|Birime Atama veya Devir Tarihi|Kapanış Tipi|Kapanış Tarihi|TC Kimlik No|Adı|Soyadı|Ödeme Emri Tebliğ Tarihi|Tebligat Durumu|İl",
            {"Servis Dosya ID=N1;Adı=Ali;Soyadı=Veli;Kapanış Tipi=Açık", "Servis Dosya ID=E1;Kapanış Tipi=Açık", "Adı=Anahtarsiz"})
        ' "Bakiye Toplamı" 500 on E1's row here is what updates E1's Total.
        frm.txtFilePath2Yts8.Text = Xlsx("3359", "Servis Dosya ID|Müşteri Nosu|Bakiye Toplamı|Adres Tipi|Adresi",
            {"Servis Dosya ID=N1;Bakiye Toplamı=100;Adres Tipi=GSM;Adresi=05321112233", "Servis Dosya ID=E1;Bakiye Toplamı=500;Adres Tipi=Ev;Adresi=Cad 2"})
        Kurum(frm.ddlGroupYts8)
        Imported(Press(frm.btnOkYts8), frm.lnkErrorsyts8, "Total", 500)
        frm.Close()
    End Sub

    <Fact>
    Sub HayatVarlik()
        Dim frm = New ImportCustomer
        Form(frm.XtraTabPage10, frm)
        ' Two title rows sit above the headers. E1's "BorcStatu" Çözülmüş must turn FileStatus
        ' into İnfaz, which is the column Imported checks here.
        frm.txtFilePath1Turkaset.Text = Xlsx("1125", "MusteriNo|BorcStatu|AdSoyad|TCKimlikNo|VarYonAtamaTrh|SorumlulukStatusu",
            {"MusteriNo=N1;BorcStatu=Takipte;AdSoyad=Ali Veli", "MusteriNo=E1;BorcStatu=Çözülmüş", "AdSoyad=Anahtarsiz"}, 2)
        ' One title row. The phone is joined to the case by "MusteriNo".
        frm.txtFilePath2Turkaset.Text = Xlsx("1185", "MusteriNo|TelefonNo|Telefontipi", {"MusteriNo=N1;TelefonNo=05321112233;Telefontipi=GSM"}, 1)
        Kurum(frm.ddlGroupTurkaset)
        Imported(Press(frm.btnOkTurkaset), frm.lnkErrorsTurkaset, "FileStatus", "İnfaz")
        frm.Close()
    End Sub

    <Fact>
    Sub OdeaBank()
        Dim frm = New ImportCustomer
        Form(frm.XtraTabPage13, frm)
        ' Keyed by "ENTRY ID". The third row has none and is the rejection.
        Dim risk = "ENTRY ID|TOPLAM MEVCUT FARK|KAPAMA TIPI|KAPAMA TARIHI|ICRA DAIRESI KODU|DOSYA NO|TAKIM ATAMA TARIHI|URUN KODU|MUSTERI NO|MUSTERI ADI SOYADI"
        frm.txtFilePath1OdeaBank.Text = Xlsx("risk", risk,
            {"ENTRY ID=N1;TOPLAM MEVCUT FARK=100;MUSTERI ADI SOYADI=Ali Veli", "ENTRY ID=E1;TOPLAM MEVCUT FARK=500", "MUSTERI ADI SOYADI=Anahtarsiz"})
        ' Only N1 has an address row, which supplies its city and preferred phone.
        frm.txtFilePath2OdeaBank.Text = Xlsx("adres", "ENTRY ID|VATANDASLIK NO|DOGUM TARIHI|BABA ADI|IHBAR SONUCU|IHBAR ILETIM TARIHI|SEHIR ISMI|TERCIH EDILEN ADRES MI?|TERCIH EDILEN TELEFON NO|TELEFON NO 1|TELEFON NO 2|TELEFON NO 3",
            {"ENTRY ID=N1;SEHIR ISMI=ANKARA;TERCIH EDILEN TELEFON NO=05321112233"})
        Kurum(frm.ddlGroupOdeaBank)
        Imported(Press(frm.btnOkOdeaBank), frm.lnkErrorsOdeaBank, "Total", 500)
        ' A new case without an address row is still added, as a company.
        frm.txtFilePath1OdeaBank.Text = Xlsx("risk2", risk, {"ENTRY ID=N2;TOPLAM MEVCUT FARK=50"})
        ' The earlier address workbook has no N2 row. The import must still succeed silently, and
        ' the new case is stored as "Kurum".
        Assert.Empty(Press(frm.btnOkOdeaBank))
        Assert.Equal("Kurum", Sql("Select FileCompany From Customers Where GroupId=@p0 And FileNo='N2'", GroupId))
        frm.Close()
    End Sub

    <Fact>
    Sub Teb()
        Dim frm = New ImportCustomer
        Form(frm.tabPageTeb, frm)
        frm.txtFilePathTebDerdest.Text = Xlsx("234", "Servis Dosya ID|İcra Dairesi|İcra Dosya Nosu|Birime Atama veya Devir Tarihi|Müşteri Nosu|Ad Soyad|T.C.Kimlik Nosu|Tebligat Durumu|Kapanış Tarihi|GÜNCEL BAKİYE TOPLAMI",
            {"Servis Dosya ID=N1;Ad Soyad=Ali Veli;GÜNCEL BAKİYE TOPLAMI=100", "Servis Dosya ID=E1;GÜNCEL BAKİYE TOPLAMI=500", "Ad Soyad=Anahtarsiz"})
        ' Contact rows per "Servis Dosya ID": a GSM number for N1 and an "Ev" address for E1, each
        ' with an amount.
        frm.txtFilePathTebIletisim.Text = Xlsx("26", "Servis Dosya ID|T.C.Kimlik Nosu|Doğum Tarihi|Baba Adı|Ana Adı|Adres Tipi|Adresi|Bakiye Toplamı|İlçe|İli",
            {"Servis Dosya ID=N1;Adres Tipi=GSM;Adresi=05321112233;Bakiye Toplamı=100;İli=ANKARA", "Servis Dosya ID=E1;Adres Tipi=Ev;Adresi=Cad 2;Bakiye Toplamı=500"})
        Kurum(frm.ddlGroupTeb)
        Imported(Press(frm.btnOkTeb), frm.lnkErrorsTeb, "Total", 500)
        ' A workbook in the wrong format gives its message and leaves both buttons usable.
        frm.txtFilePathTebDerdest.Text = Xlsx("bos", "Servis Dosya ID", {"Servis Dosya ID=N3"})
        ' Exactly one message box, whatever its text.
        Assert.Single(Press(frm.btnOkTeb))
        ' Both the import button and the cancel button must be usable again after the refusal.
        Assert.True(frm.btnOkTeb.Enabled AndAlso frm.btnCancel.Enabled)
        frm.Close()
    End Sub

    <Fact>
    Sub Ihope()
        Dim frm = New ImportCustomer
        Form(frm.tabPageIHope, frm)
        ' Three workbooks, each with two title rows, all joined by "Dosya No". The row without it
        ' is the rejection.
        frm.txtFilePath1Ihope.Text = Xlsx("L23011", "Dosya No|Konu/GSM|Borçlu Adı Soyadı|TCKN/VKN|Doğum Tarihi|Adliye|Merci|Mrc. Dos. No|Fesih/Hasar T.|Bakiye|İl|İrtibat Tel.",
            {"Dosya No=N1;Borçlu Adı Soyadı=Ali Veli;Bakiye=100", "Dosya No=E1;Bakiye=500", "Borçlu Adı Soyadı=Anahtarsiz"}, 2)
        ' Contact row of type GSM marked "Geçerli" for N1.
        frm.txtFilePath2Ihope.Text = Xlsx("L23012", "Dosya No|İletişim Tipi|İletişim Bilgisi (Tel/Faks/GSM/E-posta)|Geçerlilik",
            {"Dosya No=N1;İletişim Tipi=GSM;İletişim Bilgisi (Tel/Faks/GSM/E-posta)=05321112233;Geçerlilik=Geçerli"}, 2)
        ' Parent names for N1 only.
        frm.txtFilePath3Ihope.Text = Xlsx("L23015", "Dosya No|Baba Adı|Anne Adı|VKN|TCKN|Doğum Tarihi", {"Dosya No=N1;Baba Adı=Hasan;Anne Adı=Ayşe"}, 2)
        Kurum(frm.ddlGroupIhope)
        Imported(Press(frm.btnOkIhope), frm.lnkErrorsIhope, "Total", 500)
        frm.Close()
    End Sub

    <Fact>
    Sub Turkcell()
        Dim frm = New ImportCustomer
        Form(frm.XtraTabPage1, frm)
        ' Four workbooks with one title row each, joined by "Takip ID". E1's "Dosya Aşaması" Haciz
        ' is expected in its FileStatus.
        frm.txtFilePathTurkcell1.Text = Xlsx("transfer", "Takip ID|Transfer Tarihi|Adı|Soyadı|Dosya Aşaması|Kapanış Tarihi|İcra Dairesi|İcra No|Takip Tutarı",
            {"Takip ID=N1;Adı=Ali;Soyadı=Veli;Takip Tutarı=100", "Takip ID=E1;Takip Tutarı=500;Dosya Aşaması=Haciz", "Adı=Anahtarsiz"}, 1)
        frm.txtFilePathTurkcell2.Text = Xlsx("irtibat", "Takip ID|İrtibat No", {"Takip ID=N1;İrtibat No=05321112233"}, 1)
        frm.txtFilePathTurkcell3.Text = Xlsx("kimlik", "Takip ID|Baba Adı|Anne Adı|Doğum Tarihi|TCKN", {"Takip ID=N1;Baba Adı=Hasan"}, 1)
        ' City given as a numeric code in "Adres Şehir Kod".
        frm.txtFilePathTurkcell4.Text = Xlsx("adres", "Takip ID|Adres Şehir Kod", {"Takip ID=N1;Adres Şehir Kod=6"}, 1)
        Kurum(frm.ddlGroupTurkcell)
        Imported(Press(frm.btnOkTurkcell), frm.lnkTurkcellErrors, "Total", 500)
        ' E1 started as 'Derdest', so its status came from the transfer workbook.
        Assert.Equal("Haciz", Sql("Select FileStatus From Customers Where RecId=@p0", E1))
        frm.Close()
    End Sub

    <Fact>
    Sub DenizBank_ThroughExcelAktarServisInsertsOnlyNewCases()
        Dim frm = New ImportCustomer
        Form(frm.XtraTabPage_DalnoLor, frm)
        frm.txtFilePathRiskDalnoLor.Text = Xlsx("risk", "DOSYA NO|KAPANIŞ DURUMU|AD SOYAD|BİRİME ATAMA VEYA DEVIR TARİHİ|DOSYA NUMARASI|GÜNCEL BAKİYE TOPLAMI|İCRA DAİRESİ|MÜŞTERİ NO|TCKN|ÜRÜN TİPİ|VKN",
            {"DOSYA NO=N1;AD SOYAD=Ali Veli;GÜNCEL BAKİYE TOPLAMI=100", "DOSYA NO=E1;AD SOYAD=Eski;GÜNCEL BAKİYE TOPLAMI=500"})
        frm.txtFilePathIletisimDalnoLor.Text = Xlsx("telefon", "Dosya No|Telefon Numarası|TELEFON TİPİ|Telefon Tipi Açıklama", {"Dosya No=N1;Telefon Numarası=05321112233;TELEFON TİPİ=GSM"})
        frm.ButtonEditAdresRaporDosyaYol.Text = Xlsx("adres", "Adres Tipi|Adresi|Baba Adı|Doğum Tarihi|Dosya Kapak Adı|Dosya No|İl|İlçe", {"Dosya No=N1;Adresi=Cad 1;İl=ANKARA"})
        Kurum(frm.ddlGroupDalnoLor)
        ' The click returns before the import has finished, so the test waits until
        ' lblRecordsInfoDalnoLor becomes visible.
        Dim msgs = Press(frm.btnImportDalnoLor)
        Dim until = Now.AddSeconds(30)
        ' DoEvents lets the form handle its own messages while waiting. The 30-second limit keeps
        ' a hung import from blocking forever, and the asserts below then report it.
        While Not frm.lblRecordsInfoDalnoLor.Visible AndAlso Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Assert.Empty(msgs)
        Assert.Equal(2L, Sql("Select Count(*) From Customers Where GroupId=@p0", GroupId))
        Assert.Equal(1L, Sql("Select Count(*) From Customers Where GroupId=@p0 And FileNo='N1'", GroupId))
        ' E1's Total is still the 1 from the constructor.
        Assert.Equal(1, Sql("Select Total From Customers Where RecId=@p0", E1))
        ' The error link is only required to be visible here; no count is asserted.
        Assert.True(frm.lnkErrorsDalnoLor.Visible)
        frm.Close()
    End Sub

    <Fact>
    Sub ImportPayment_YtsMarksTheDaysPromisePaidAddsAPaidOneAndRejectsAnUnknownCase()
        ' An existing promise for E1 dated 2020-03-05 with value 200 and Agent '100'.
        Dim promise = Sql("Insert Into CustomerPromises(CustomerId,Agent,PromiseDate,PromiseValue) Values(@p0,'100','2020-03-05',200); Select LAST_INSERT_ID()", E1)
        ' The customer's Agent 105 is what a promise created by the import should carry as
        ' AgentNumber.
        Sql("Update Customers Set Agent=105 Where RecId=@p0", E1)
        Dim frm As New ImportPayment
        frm.Show()
        frm.XtraTabPages1.SelectedTabPage = frm.XtraTabPage2
        frm.txtFilePathYts.Text = Xlsx("tahsilat", "Takip ID|Tahsilat Tarihi|Tahsilat Tutarı",
            {"Takip ID=E1;Tahsilat Tarihi=#2020-03-05;Tahsilat Tutarı=150", "Takip ID=E1;Tahsilat Tarihi=#2020-03-06;Tahsilat Tutarı=80", "Takip ID=Z9;Tahsilat Tarihi=#2020-03-06;Tahsilat Tutarı=10"})
        Kurum(frm.ddlGroupYts)
        Assert.Empty(Press(frm.btnOkYts))
        ' The existing promise is marked paid with the paid amount of 150, not its promised 200.
        Assert.Equal("1|150", Sql("Select Concat(IsPayed,'|',PayedValue) From CustomerPromises Where RecId=@p0", promise))
        ' The 03-06 payment creates a new promise with Agent "Import", AgentNumber 105 from the
        ' customer, IsPayed 1, and PromiseValue equal to PayedValue (80).
        Assert.Equal("Import|105|1|80|80", Sql("Select Concat(Agent,'|',AgentNumber,'|',IsPayed,'|',PromiseValue,'|',PayedValue) From CustomerPromises Where CustomerId=@p0 And PromiseDate='2020-03-06'", E1))
        ' Only the unknown "Z9" row is rejected.
        Assert.Equal("Hatalı Kayıtlar : 1", frm.lnkErrorsyts.Text)
        ' Payment rejections go to their own workbook in the data folder.
        Assert.True(IO.File.Exists(Application.StartupPath & "/data/Ödeme Sözü Hatalı Kayıtlar.xlsx"))
        frm.Close()
    End Sub

    ''' <summary>The file boxes of the tabs that had lost their handlers open the file dialog.</summary>
    <Fact>
    Sub FileBoxes_OpenTheFileDialog()
        Dim frm = New ImportCustomer
        Form(Nothing, frm)
        ' File boxes from the HSBC, Turkaset, OdeaBank, Ihope and Turkcell tabs, all checked on
        ' the form's opening tab page.
        For Each box In {frm.txtFilePathHsbcRiskRaporu, frm.txtFilePathHsbcAdres, frm.txtFilePath1Turkaset, frm.txtFilePath2Turkaset,
                         frm.txtFilePath1OdeaBank, frm.txtFilePath2OdeaBank, frm.txtFilePath1Ihope, frm.txtFilePath2Ihope, frm.txtFilePath3Ihope,
                         frm.txtFilePathTurkcell1, frm.txtFilePathTurkcell2, frm.txtFilePathTurkcell3, frm.txtFilePathTurkcell4}
            Dim shown As Form = Nothing
            ' A fresh timer per box watches for the file dialog opened by the button click.
            Dim t As New Timer With {.Interval = 50}
            AddHandler t.Tick, Sub()
                                   ' Takes the last visible modal form. That is the file dialog if
                                   ' one opened during the click.
                                   shown = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
                                   If shown IsNot Nothing Then
                                       ' Stopping first means only one dialog is cancelled, even
                                       ' if ticks keep arriving while it closes.
                                       t.Stop()
                                       shown.DialogResult = DialogResult.Cancel
                                   End If
                               End Sub
            t.Start()
            ' Clicks the box's first button; the call returns only after the dialog it opened has
            ' closed.
            box.PerformClick(box.Properties.Buttons(0))
            t.Dispose()
            ' The box's name is the failure message, so a box without a working handler is named.
            Assert.True(shown IsNot Nothing, box.Name)
            ' Cancelling the dialog must leave the path empty.
            Assert.Equal("", box.Text)
        Next
        ' Closing the form ends the test; Dispose then removes the group and the temp folder.
        frm.Close()
    End Sub
End Class
