' Runs a bulk phone-number lookup for the customers shown in the dgv118 grid, and loads the grid
' of customers that have a TcNo. The click handler builds d118 on the UI thread from the visible
' grid rows, splitting names and turning city names into two-digit codes. It then starts a worker
' thread running Do118, which calls the SOAP service once per row. Do118 stores the returned
' numbers through Import118 and stamps LastQueryDate on each successful row, while Update118Label
' shows progress on the UI thread. Option Compare Text makes every = string comparison in this
' file case-insensitive, including the "Kişi"/"Kurum" checks and the city lookup.
Option Compare Text

Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports System.Threading
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports MySql.Data.MySqlClient
Imports SSH

Partial Public Class frmMain
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Query batch shared between btnDo118_Click, which creates it, and the Do118 worker, which
    ''' reads it. Each new run replaces it with a fresh table.
    ''' </summary>
    Private d118 As DataTable
    Private WithEvents dgGsmByTc As DevExpress.XtraGrid.GridControl
    ''' <summary>
    ''' FillGsmByTcCustomers enables this button only when the loaded grid has at least one row.
    ''' </summary>
    Friend WithEvents btnDoGsmByTc As DevExpress.XtraEditors.SimpleButton

    ''' <summary>
    ''' Asks for confirmation, then turns the grid's visible rows into d118 rows of (RecId, Name,
    ''' SurName, city code, FileCompany) and hands them to a background thread.
    ''' </summary>
    Private Sub btnDo118_Click(sender As Object, e As EventArgs) Handles btnDo118.Click
        ' RowCount is the number of rows the view currently shows, so only filtered-in customers
        ' are queried.
        If dgv118.RowCount > 0 Then
            Dim newform As New Send118
            newform.lblMsg.Text = "Toplam : " & dgv118.RowCount & " Sorgu yapılacak."

            If newform.ShowDialog = DialogResult.OK Then
                ' Stores the active filter expression in the log so the queried subset can be
                ' identified later.
                LogDb("Toplu 118 Sorgulama", "Toplu 118 Sorgulandı - Sorgulanan Toplam Kayıt: " & dgv118.RowCount & " Sorgulanan Kayıtlar :" & dgv118.ActiveFilter.Expression)
                d118 = New DataTable
                d118.Columns.Add("RecId", GetType(Integer))
                d118.Columns.Add("Name", GetType(String))
                d118.Columns.Add("SurName", GetType(String))
                d118.Columns.Add("City", GetType(String))
                d118.Columns.Add("FileCompany", GetType(String))
                ' Row handles 0 to RowCount-1 follow the grid's current filter and sort order.
                For i = 0 To dgv118.RowCount - 1
                    Dim RecId As Integer = ChkNullString(dgv118.GetRowCellValue(i, "RecId"), "")
                    Dim AdSoyad As String = ChkNullString(dgv118.GetRowCellValue(i, "Name0"), "")
                    Dim sehir As String = ChkNullString(dgv118.GetRowCellValue(i, "City"), "")
                    ' A missing FileCompany defaults to "Kişi", so the row is treated as a person.
                    Dim FileCompany As String = ChkNullString(dgv118.GetRowCellValue(i, "FileCompany"), "Kişi")

                    Dim name = ""
                    Dim surname = ""
                    If FileCompany = "Kişi" Then
                        ' Splits on single spaces, so repeated spaces produce empty words that
                        ' still count toward the word total.
                        Dim ad As String() = AdSoyad.Trim.Split(" ")
                        Dim adcount = 0
                        ' With three or more words, the first two become the name and the rest the
                        ' surname. For example, "Ali Veli Can Yılmaz" gives name "Ali Veli" and
                        ' surname "Can Yılmaz".
                        If ad.Length > 2 Then
                            For Each word In ad
                                If adcount < 2 Then
                                    name = name & word & " "
                                Else
                                    surname = surname & word & " "
                                End If
                                adcount += 1
                            Next
                        ElseIf ad.Length = 2 Then
                            ' With exactly two words, "Ali Yılmaz" gives name "Ali" and surname
                            ' "Yılmaz".
                            name = ad(0).Trim
                            surname = ad(1).Trim
                        Else
                            ' A single word becomes the name and the surname stays empty.
                            name = AdSoyad.Trim
                        End If
                    Else
                        ' Non-person records keep the whole text as the name and send no surname.
                        name = AdSoyad.Trim
                    End If
                    ' Removes the trailing space that the word-by-word concatenation above leaves
                    ' behind.
                    name = name.Trim
                    surname = surname.Trim
                    ' getCityid returns "" for any city text it does not recognise.
                    Dim cityid As String = getCityid(sehir.Trim)
                    ' Rows with no name or an unknown city are dropped silently, so d118 can be
                    ' smaller than RowCount.
                    If name <> "" And cityid <> "" Then
                        d118.Rows.Add(RecId, name, surname, cityid, FileCompany)
                    End If

                Next
                If d118.Rows.Count > 0 Then
                    ' The thread is started and not awaited, so the handler returns at once and
                    ' progress appears only through lbl118Status.
                    Dim th118 As New Thread(AddressOf Do118)
                    th118.Start()
                Else
                    MessageBox.Show("Sorgulanacak kayıt bulunamadı.", "118 Sorgulama", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If


            End If
        Else
            MessageBox.Show("Sorgulanacak kayıt bulunamadı.", "118 Sorgulama", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Reloads the customer list when there was nothing to query.
            Fill118Customers()
        End If
    End Sub
    ''' <summary>
    ''' Invoke runs the update on the UI thread and blocks the worker until the label has changed.
    ''' The method re-enters itself through the delegate, so the else branch always runs on the UI
    ''' thread.
    ''' </summary>
    Private Sub Update118Label(ByVal message As String)
        If Me.InvokeRequired Then
            Me.Invoke(New UpdateLabelDelegate(AddressOf Update118Label), message)
        Else
            Me.lbl118Status.Text = message
        End If
    End Sub

    ''' <summary>
    ''' Raises the client's MaxReceivedMessageSize to Integer.MaxValue so large result tables exceed
    ''' no receive quota (WCF's default is 65536 bytes). It must run before the first call, because
    ''' the binding is read when the channel opens.
    ''' </summary>
    Public Shared Sub UpdateMaxReceivedMessageSize(ByVal client As SorguService.SorguService2SoapClient)
        If TypeOf client.Endpoint.Binding Is BasicHttpBinding Then
            Dim basicBinding As BasicHttpBinding = CType(client.Endpoint.Binding, BasicHttpBinding)
            basicBinding.MaxReceivedMessageSize = Integer.MaxValue
        ElseIf TypeOf client.Endpoint.Binding Is WSHttpBindingBase Then
            Dim wsBinding As WSHttpBindingBase = CType(client.Endpoint.Binding, WSHttpBindingBase)
            wsBinding.MaxReceivedMessageSize = Integer.MaxValue
        ElseIf TypeOf client.Endpoint.Binding Is CustomBinding Then
            Dim customBinding As CustomBinding = CType(client.Endpoint.Binding, CustomBinding)
            ' For a custom binding, the quota lives on its transport element, so that element is
            ' found and changed in place.
            Dim transport As TransportBindingElement = customBinding.Elements.Find(Of TransportBindingElement)()
            transport.MaxReceivedMessageSize = Integer.MaxValue
        Else
            ' Any other binding is wrapped in a new CustomBinding and the endpoint is switched to
            ' it, so the quota can be set on its transport element.
            Dim customBinding As CustomBinding = New CustomBinding(client.Endpoint.Binding)
            Dim transport As TransportBindingElement = customBinding.Elements.Find(Of TransportBindingElement)()
            transport.MaxReceivedMessageSize = Integer.MaxValue
            client.Endpoint.Binding = customBinding
        End If
    End Sub
    ''' <summary>
    ''' Worker-thread loop over d118. For each row it shows progress, queries the service, imports
    ''' the results and stamps Customers.LastQueryDate. Any exception ends the whole run with the
    ''' "Bağlantı Hatası" status.
    ''' </summary>
    Private Sub Do118()
        Try
            ' One-based progress counter. The third of ten rows shows "Sorgulanıyor 3/10".
            Dim x = 0
            For Each dr As DataRow In d118.Rows
                x += 1
                Update118Label("Sorgulanıyor " & x & "/" & d118.Rows.Count)
                Application.DoEvents()
                ' A new client is created for every row and its quota is raised before use.
                Dim service As New SorguService.SorguService2SoapClient("SorguService2Soap", "https://api.callturk.com.tr/Service.asmx")
                UpdateMaxReceivedMessageSize(service)
                Dim islemtipi As String = "PERSON"
                ' Only "Kurum" (case-insensitive under Option Compare Text) is queried as
                ' CORPORATION; every other value is queried as PERSON.
                If dr.Item("FileCompany") = "Kurum" Then
                    islemtipi = "CORPORATION"
                End If
                ' The surname is sent only for person queries. The city code string is converted
                ' with CInt, so "06" is sent as 6.
                Dim dt As DataTable = service.CheckNameDt(UserName118, Password118, dr("Name"), IIf(islemtipi = "PERSON", dr("SurName"), ""), CInt(dr("City")), islemtipi, "-Tümü-", True, "Yönetici Programı")
                ' The service reports failure as a table named "Error", with its message in
                ' ExtendedProperties("Error").
                If dt.TableName = "Error" Then
                    ' A message containing "Yetersiz Bakiye" or "Kullanıcı Bilgileri Hatalı" stops
                    ' the whole run without the final "Sorgulama Bitti" status. Any other error
                    ' skips just this row, and its LastQueryDate is then left unchanged.
                    If dt.ExtendedProperties("Error").ToString.Contains("Yetersiz Bakiye") Or dt.ExtendedProperties("Error").ToString.Contains("Kullanıcı Bilgileri Hatalı") Then
                        Exit Sub
                    Else
                        Continue For
                    End If
                Else
                    ' Computed column that joins the two parts with a space ("Ali" and "Yılmaz"
                    ' give "Ali Yılmaz"). Import118 reads it as the stored name.
                    dt.Columns.Add(New DataColumn("FullName"))
                    dt.Columns("FullName").Expression = "Name + ' ' + SurName"
                    Import118(dr("RecId"), dt)
                End If

                ' Settings are read again and a new connection is opened for every row.
                Dim s As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                Dim Constr As String = "server=" & s.ServerIp & ";user=asistan;database=phonebook;port=" & s.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5"

                Dim Con As New MySqlConnection(Constr)
                Dim SqlCom As String = "Update Customers Set LastQueryDate=NOW() Where RecId=@RecId"

                Dim cmd As New MySqlCommand(SqlCom, Con)
                cmd.Parameters.AddWithValue("@RecId", dr("RecId"))

                Con.Open()

                cmd.ExecuteNonQuery()
                Con.Close()
            Next
            ' Reached only when the loop finishes without the early Exit Sub.
            Update118Label("Sorgulama Bitti ")
            Application.DoEvents()
        Catch xx As Exception
            Update118Label("Bağlantı Hatası")
            Application.DoEvents()
            log.WriteLog("Do118", "", xx.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Stores each number returned for one customer in Customers118 and returns how many rows were
    ''' actually inserted. An empty table returns 0.
    ''' </summary>
    Private Function Import118(RecId As Integer, tbl As DataTable) As Integer
        Dim sonuc As Integer = 0
        If tbl.Rows.Count > 0 Then
            For Each dr As DataRow In tbl.Rows
                Dim phone As String = dr("Number")
                ' StartsWith(0) compares against the text "0", so a number without a leading zero
                ' gets one: "5321234567" becomes "05321234567".
                If Not phone.StartsWith(0) Then
                    phone = "0" & phone
                End If
                Dim s As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()

                Dim Constr As String = "server=" & s.ServerIp & ";user=asistan;database=phonebook;port=" & s.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5"
                Dim Con As New MySqlConnection(Constr)
                ' INSERT ... SELECT FROM DUAL WHERE NOT EXISTS inserts only when no row has the
                ' same CustomerId and Phone, so re-running a query adds no duplicates. Status
                ' always starts at 0.
                Dim SqlCom As String = "INSERT INTO Customers118(CustomerId,Name,Phone,Operator,City," &
                                       "State,Agent,AgentNumber,Address,Status) Select @CustomerId,@Name,@Phone,@Operator,@City,@State," &
                                       "@Agent,@AgentNumber,@Address,0 From DUAL Where NOT EXISTS(SELECT CustomerId FROM Customers118 " &
                                       "WHERE CustomerId=@CustomerId and Phone=@Phone) Limit 1"

                Dim cmd As New MySqlCommand(SqlCom, Con)
                cmd.Parameters.AddWithValue("@CustomerId", RecId)
                cmd.Parameters.AddWithValue("@Name", dr("FullName"))
                cmd.Parameters.AddWithValue("@Phone", phone)
                cmd.Parameters.AddWithValue("@Operator", dr("Operator"))
                cmd.Parameters.AddWithValue("@City", dr("City"))
                cmd.Parameters.AddWithValue("@State", dr("District"))
                ' Fixed agent name and number 0 mark rows created by this bulk import.
                cmd.Parameters.AddWithValue("@Agent", "Yönetici")
                cmd.Parameters.AddWithValue("@AgentNumber", 0)
                ' Reads the result column spelled "Addres". Null or empty values are stored as "".
                cmd.Parameters.AddWithValue("@Address", ChkNullEmptyString(dr("Addres"), ""))
                Con.Open()
                Dim Sonuc2 = cmd.ExecuteNonQuery()
                ' ExecuteNonQuery returns 0 when NOT EXISTS blocked the insert, so only real
                ' inserts are counted.
                If Sonuc2 > 0 Then
                    sonuc = sonuc + 1
                End If
                Con.Close()
            Next
        End If

        Return sonuc
    End Function

    ''' <summary>
    ''' Maps a city name to its two-digit code string, for example "Ankara" to "06". Anything not
    ''' listed, such as "Afyon" instead of "afyonkarahisar", returns "", and the caller then drops
    ''' the row.
    ''' </summary>
    Private Function getCityid(Cityname As String) As String
        Dim l As String = ""
        ' Lower-casing uses the current culture, and the = comparisons are also case-insensitive
        ' under Option Compare Text. The input must match a listed name exactly apart from case.
        Dim lowerCityName As String = Cityname.ToLower
        If lowerCityName = "adana" Then
            l = "01"
        ElseIf lowerCityName = "adıyaman" Then
            l = "02"
        ElseIf lowerCityName = "afyonkarahisar" Then
            l = "03"
        ElseIf lowerCityName = "ağrı" Then
            l = "04"
        ElseIf lowerCityName = "aksaray" Then
            l = "68"
        ElseIf lowerCityName = "amasya" Then
            l = "05"
        ElseIf lowerCityName = "ankara" Then
            l = "06"
        ElseIf lowerCityName = "antalya" Then
            l = "07"
        ElseIf lowerCityName = "ardahan" Then
            l = "75"
        ElseIf lowerCityName = "artvin" Then
            l = "08"
        ElseIf lowerCityName = "aydın" Then
            l = "09"
        ElseIf lowerCityName = "balıkesir" Then
            l = "10"
        ElseIf lowerCityName = "bartın" Then
            l = "74"
        ElseIf lowerCityName = "batman" Then
            l = "72"
        ElseIf lowerCityName = "bayburt" Then
            l = "69"
        ElseIf lowerCityName = "bilecik" Then
            l = "11"
        ElseIf lowerCityName = "bingöl" Then
            l = "12"
        ElseIf lowerCityName = "bitlis" Then
            l = "13"
        ElseIf lowerCityName = "bolu" Then
            l = "14"
        ElseIf lowerCityName = "burdur" Then
            l = "15"
        ElseIf lowerCityName = "bursa" Then
            l = "16"
        ElseIf lowerCityName = "çanakkale" Then
            l = "17"
        ElseIf lowerCityName = "çankırı" Then
            l = "18"
        ElseIf lowerCityName = "çorum" Then
            l = "19"
        ElseIf lowerCityName = "denizli" Then
            l = "20"
        ElseIf lowerCityName = "diyarbakır" Then
            l = "21"
        ElseIf lowerCityName = "düzce" Then
            l = "81"
        ElseIf lowerCityName = "edirne" Then
            l = "22"
        ElseIf lowerCityName = "elazığ" Then
            l = "23"
        ElseIf lowerCityName = "erzincan" Then
            l = "24"
        ElseIf lowerCityName = "erzurum" Then
            l = "25"
        ElseIf lowerCityName = "eskişehir" Then
            l = "26"
        ElseIf lowerCityName = "gaziantep" Then
            l = "27"
        ElseIf lowerCityName = "giresun" Then
            l = "28"
        ElseIf lowerCityName = "gümüşhane" Then
            l = "29"
        ElseIf lowerCityName = "hakkari" Then
            l = "30"
        ElseIf lowerCityName = "hatay" Then
            l = "31"
        ElseIf lowerCityName = "ığdır" Then
            l = "76"
        ElseIf lowerCityName = "ısparta" Then
            l = "32"
        ElseIf lowerCityName = "istanbul" Then
            l = "34"
        ElseIf lowerCityName = "izmir" Then
            l = "35"
        ElseIf lowerCityName = "kahramanmaraş" Then
            l = "46"
        ElseIf lowerCityName = "karabük" Then
            l = "78"
        ElseIf lowerCityName = "karaman" Then
            l = "70"
        ElseIf lowerCityName = "kars" Then
            l = "36"
        ElseIf lowerCityName = "kastamonu" Then
            l = "37"
        ElseIf lowerCityName = "kayseri" Then
            l = "38"
        ElseIf lowerCityName = "kırıkkale" Then
            l = "71"
        ElseIf lowerCityName = "kırklareli" Then
            l = "39"
        ElseIf lowerCityName = "kırşehir" Then
            l = "40"
        ElseIf lowerCityName = "kilis" Then
            l = "79"
        ElseIf lowerCityName = "kocaeli" Then
            l = "41"
        ElseIf lowerCityName = "konya" Then
            l = "42"
        ElseIf lowerCityName = "kütahya" Then
            l = "43"
        ElseIf lowerCityName = "malatya" Then
            l = "44"
        ElseIf lowerCityName = "manisa" Then
            l = "45"
        ElseIf lowerCityName = "mardin" Then
            l = "47"
        ElseIf lowerCityName = "mersin" Then
            l = "33"
        ElseIf lowerCityName = "muğla" Then
            l = "48"
        ElseIf lowerCityName = "muş" Then
            l = "49"
        ElseIf lowerCityName = "nevşehir" Then
            l = "50"
        ElseIf lowerCityName = "niğde" Then
            l = "51"
        ElseIf lowerCityName = "ordu" Then
            l = "52"
        ElseIf lowerCityName = "osmaniye" Then
            l = "80"
        ElseIf lowerCityName = "rize" Then
            l = "53"
        ElseIf lowerCityName = "sakarya" Then
            l = "54"
        ElseIf lowerCityName = "samsun" Then
            l = "55"
        ElseIf lowerCityName = "siirt" Then
            l = "56"
        ElseIf lowerCityName = "sinop" Then
            l = "57"
        ElseIf lowerCityName = "sivas" Then
            l = "58"
        ElseIf lowerCityName = "şanlıurfa" Then
            l = "63"
        ElseIf lowerCityName = "şırnak" Then
            l = "73"
        ElseIf lowerCityName = "tekirdağ" Then
            l = "59"
        ElseIf lowerCityName = "tokat" Then
            l = "60"
        ElseIf lowerCityName = "trabzon" Then
            l = "61"
        ElseIf lowerCityName = "tunceli" Then
            l = "62"
        ElseIf lowerCityName = "uşak" Then
            l = "64"
        ElseIf lowerCityName = "van" Then
            l = "65"
        ElseIf lowerCityName = "yalova" Then
            l = "77"
        ElseIf lowerCityName = "yozgat" Then
            l = "66"
        ElseIf lowerCityName = "zonguldak" Then
            l = "67"
        End If
        Return l
    End Function
    ''' <summary>
    ''' Changes only the text the grid displays, so sorting and filtering still use the raw values.
    ''' UyapChecked and SentSms show "Evet" or "Hayır". The Arac, SGK, BagKur, Emekli and KamuSgk
    ''' flags show a label when true and a blank cell when false.
    ''' </summary>
    Private Sub dgv118_CustomColumnDisplayText(sender As Object, e As CustomColumnDisplayTextEventArgs) Handles dgv118.CustomColumnDisplayText
        If e.Column.FieldName = "UyapChecked" Then
            If Convert.ToBoolean(e.Value) = True Then
                e.DisplayText = "Evet"
            Else
                e.DisplayText = "Hayır"
            End If
        End If
        If e.Column.FieldName = "AracAktif" Then
            If Convert.ToBoolean(e.Value) = True Then
                e.DisplayText = "Var"
            Else
                e.DisplayText = ""
            End If
        End If

        If e.Column.FieldName = "SgkAktif" Then
            If Convert.ToBoolean(e.Value) = True Then
                e.DisplayText = "Aktif"
            Else
                e.DisplayText = ""
            End If
        End If
        If e.Column.FieldName = "BagKurAktif" Then
            If Convert.ToBoolean(e.Value) = True Then
                e.DisplayText = "Aktif"
            Else
                e.DisplayText = ""
            End If
        End If
        If e.Column.FieldName = "EmekliAktif" Then
            If Convert.ToBoolean(e.Value) = True Then
                e.DisplayText = "Aktif"
            Else
                e.DisplayText = ""
            End If
        End If
        If e.Column.FieldName = "KamuSgkAktif" Then
            If Convert.ToBoolean(e.Value) = True Then
                e.DisplayText = "Aktif"
            Else
                e.DisplayText = ""
            End If
        End If
        If e.Column.FieldName = "SentSms" Then
            If Convert.ToBoolean(e.Value) = True Then
                e.DisplayText = "Evet"
            Else
                e.DisplayText = "Hayır"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the customer editor for the focused row, but only when the double click landed on a
    ''' row or cell and not on a header or empty space.
    ''' </summary>
    Private Sub dgv118_DoubleClick(sender As Object, e As EventArgs) Handles dgv118.DoubleClick
        Dim view As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        Dim rowHandle As Integer = view.FocusedRowHandle
        ' The id is read from the focused row before the hit test, which then decides whether the
        ' editor opens.
        Dim id As Integer = view.GetRowCellValue(rowHandle, "RecId")
        ' MousePosition is in screen coordinates, and CalcHitInfo needs coordinates relative to
        ' the grid control.
        Dim pt = view.GridControl.PointToClient(MousePosition)
        Dim info = view.CalcHitInfo(pt)
        If info.InRow OrElse info.InRowCell Then
            Dim frm As New EditCustomer1 With {.Id = id}
            frm.btnCancel.Text = "Kapat"
            ' The cancel button carries the customer id in its Tag.
            frm.btnCancel.Tag = id
            frm.Icon = Me.Icon
            frm.LoadCustomer()

            ' After a save, Fill118Customers reloads behind a wait form.
            If frm.ShowDialog = DialogResult.OK Then
                Dim wf As New WaitForm
                wf.Show()
                wf.lblmsg.Text = "Müşteriler Yükleniyor."
                Fill118Customers()
                wf.Close()
            End If
        End If

    End Sub

    Private Sub btn118Results_Click(sender As Object, e As EventArgs) Handles btn118Results.Click
        ' Turns the grid's active filter criteria into SQL WHERE text, so the report covers the
        ' same customers the grid shows.
        Dim whereSqlClause As String = CriteriaToWhereClauseHelper.GetDataSetWhere(CType(dgv118.ActiveFilterString, CriteriaOperator))
        Dim newform As New Report118 With {
            .Filter = whereSqlClause
        }

        newform.ShowDialog()
    End Sub

    Private Sub btnRefreshGsmByTc_Click(sender As Object, e As EventArgs) Handles btnRefreshGsmByTc.Click
        FillGsmByTcCustomers()
    End Sub

    ''' <summary>
    ''' Loads into dgGsmByTc every customer with a TcNo, together with its group name, and enables
    ''' the action button only when rows come back.
    ''' </summary>
    Private Sub FillGsmByTcCustomers()
        Try
            Dim s As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()

            ' Connection Timeout is in seconds here, so 60000 is far longer than the 60 used by
            ' the query code above.
            Dim Constr As String = "server=" & s.ServerIp & ";user=asistan;database=phonebook;port=" & s.SqlServerPort & ";Connection Timeout=60000;password=YOUR_DB_PASSWORD;Character Set=latin5"
            Dim Con As New MySqlConnection(Constr)
            ' The LEFT JOIN keeps customers with no matching group, whose GroupName is then null.
            ' IFNULL(TcNo,'')<>'' excludes both NULL and empty TcNo values.
            Dim Sql As String = "SELECT Customers.RecId,Customers.GroupId,Customers.FileNo,Customers.FileAccount,Customers.FileDate,Customers.FileType,Customers.FileStatus," &
            "Customers.FileStatus2,Customers.FileCloseDate,Customers.Phone0,Customers.Phone1,Customers.Phone2,Customers.Name0,Customers.SentSms,Customers.Phone3,Customers.Name3," &
            "Customers.Phone4,Customers.Name4,Customers.Phone5,Customers.Name5,Customers.CreatedDate,Customers.NextCallDate,Customers.LastCallDate,Customers.LastCallExt," &
            "Customers.Note,Customers.Note2,Customers.MessageCount,Customers.CallCount,Customers.PromiseDate,Customers.PromiseValue,Customers.PromiseAgent,Customers.Agent," &
            "Customers.Ssk,Customers.Total,Customers.City,Customers.Phone0Checked,Customers.UyapChecked,Customers.EsasNo,Customers.IcraDairesi,Customers.UyapCheckResult,Customers.UyapCheckedDate" &
            ",Groups.GroupName,Customers.TcNo,Customers.BirthDate,Customers.FatherName,Customers.MotherName,Customers.AracAktif ,Customers.SgkAktif ,Customers.BagKurAktif ,Customers.EmekliAktif ,Customers.KamuSgkAktif,Customers.RotatedDate,TebligatDurumu,TebligatTarihi,EkAlan1,EkAlan2,EkAlan3,FileCompany,LastGsmByTcQueryDate  " &
            "  FROM Customers Left Join Groups on Customers.GroupId=Groups.GroupId  where IFNULL(TcNo,'')<>'' "

            Dim da As New MySqlDataAdapter(Sql, Con)
            ' The string "6000" is converted to an integer number of seconds for the command
            ' timeout.
            da.SelectCommand.CommandTimeout = "6000"
            Dim ds As New DataSet()
            da.Fill(ds)


            dgGsmByTc.DataSource = ds.Tables(0)
            If dgGsmByTc.Views(0).RowCount > 0 Then
                btnDoGsmByTc.Enabled = True
            Else
                btnDoGsmByTc.Enabled = False
            End If


        Catch ex As Exception
            ' Any failure shows the full exception text and leaves the grid and button as they
            ' were.
            MessageBox.Show(ex.ToString, "Mesaj")
        End Try

    End Sub

End Class
