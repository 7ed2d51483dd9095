Option Compare Text

Imports System.IO
Imports System.Net
Imports MySql.Data.MySqlClient
Imports Model
Imports Model.Servis

Partial Public Class EditCustomer1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs a name-based phone lookup for the customer loaded in this form. It checks the inputs
    ''' and then reads the agent's remaining quota. It calls the CheckNameDt web service and
    ''' branches on the TableName of the table that comes back. NewRecords and OldRecords can both
    ''' import rows into Customers118, and only NewRecords adds to the quota counters. Bind118 then
    ''' refreshes the grid.
    ''' </summary>
    Private Sub btnOk2_Click(sender As System.Object, e As EventArgs) Handles btnOkIsimden118Sorgula.Click
        Try
            Application.DoEvents()
            lblResult2.Text = "Sorgulanıyor..."
            ' VB And/Or do not short-circuit, so every operand is evaluated. The name is always
            ' required, the surname only when the type value is PERSON, and the city value must be
            ' non-empty.
            If txtName.Text.Trim <> "" And (txtSurname.Text.Trim <> "" Or (ddlType.SelectedItem.Value.ToString() <> "PERSON")) And ddlSehir.SelectedItem.Value.ToString() <> "" Then

                ' The button stays disabled while the query runs. The Finally block enables it
                ' again on every way out, including Exit Sub and exceptions.
                btnOkIsimden118Sorgula.Enabled = False

                Dim configObj As Dto.Config.UygulamaConfig
                configObj = AyarServis.SelvirenAyarlarınıOku()
                ' Each method builds its own connection from the settings read at call time, so a
                ' changed server IP or port takes effect on the next click.
                Dim Connection As MySqlConnection = New MySqlConnection("server=" & configObj.ServerIp & ";user=asistan;database=phonebook;port=" & configObj.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                ' The scalar is QueryLimit minus QueryCount for this agent. For example, a limit
                ' of 50 with a count of 50 gives 0, so the limit message appears instead of a
                ' query.
                Dim selComm As MySqlCommand = New MySqlCommand("SELECT QueryLimit-QueryCount FROM CrmUsers where UserId=@UserId", Connection)
                selComm.Parameters.AddWithValue("@UserId", AgentNumber)
                Connection.Open()
                Dim remainingQueries As Integer = ChkNullToNumber(selComm.ExecuteScalar(), 0)
                Connection.Close()

                If remainingQueries > 0 Then
                    Dim GoNext As Boolean = False
' The OldRecords branch jumps back to this label (GoTo tekrar matches it because VB labels ignore
' case) with GoNext set to True. Each pass creates a fresh service client.
Tekrar:
                    Application.DoEvents()
                    ' The client is built from the named endpoint configuration with an explicit
                    ' address. UpdateMaxReceivedMessageSize is applied to it before any call is
                    ' made.
                    Dim webservice As New SorguService.SorguService2SoapClient("SorguService2Soap", "https://api.phonebook-service.example/Service.asmx")
                    UpdateMaxReceivedMessageSize(webservice)
                    ' The surname is sent only for the PERSON type, and an empty string otherwise.
                    ' CInt on the city value throws for non-numeric text, which lands in the
                    ' Catch. GoNext is False on the first pass and True after a confirmed
                    ' re-query. The last argument joins agent name and number; for example, name A
                    ' with number 7 gives "A-7".
                    Dim dt = webservice.CheckNameDt(UserName118, Password118, txtName.Text.Trim, IIf(ddlType.SelectedItem.Value.ToString() = "PERSON", txtSurname.Text.Trim, ""), CInt(ddlSehir.SelectedItem.Value.ToString()), ddlType.SelectedItem.Value.ToString(), "-Tümü-", GoNext, AgentName & "-" & AgentNumber)
                    Application.DoEvents()
                    ' The service signals the kind of result through the table name. A name other
                    ' than these three matches no case, and Bind118 still runs afterwards.
                    Select Case dt.TableName
                        Case "Error"
                            MessageBox.Show(dt.ExtendedProperties.Item("Error"))
                        Case "NewRecords"

                            ' Import118 reads the FullName column, so this expression column must
                            ' exist before it is called. The sort applies only to DefaultView, so
                            ' Import118 still walks dt.Rows in the order the service returned
                            ' them.
                            dt.Columns.Add(New DataColumn("FullName"))
                            dt.Columns("FullName").Expression = "Name + ' ' + SurName"
                            dt.DefaultView.Sort = "Operator,City,District,Number"

                            ' Both statements run in one command. The first raises the agent's
                            ' total count and the second raises today's Query118 counter. If
                            ' CrmUsersStatus has no row for CURDATE, the second statement changes
                            ' nothing.
                            Dim countCmd As MySqlCommand = New MySqlCommand("Update CrmUsers Set QueryCount=(QueryCount+1) Where UserId=@UserId; Update phonebook.CrmUsersStatus Set Query118=Query118+1 Where UserId=@UserId and LogDate=CURDATE();", Connection)
                            countCmd.Parameters.AddWithValue("@UserId", AgentNumber)
                            Connection.Open()
                            countCmd.ExecuteNonQuery()
                            Connection.Close()

                            ' LastQueryDate is stamped here, and Import118 stamps it again before
                            ' inserting.
                            Dim updatecomm As MySqlCommand = New MySqlCommand("Update Customers Set LastQueryDate=NOW() Where RecId=@RecId", Connection)
                            updatecomm.Parameters.AddWithValue("@RecId", Id)
                            Connection.Open()
                            updatecomm.ExecuteNonQuery()
                            Connection.Close()

                            ' Import118 returns the number of rows it actually inserted. For
                            ' example, 5 results where 2 phones already exist for this customer
                            ' show "5 Sonuç Bulundu 3 Kayıt Eklendi".
                            Dim RowsCount = Import118(dt)
                            lblResult2.Text = dt.Rows.Count & " Sonuç Bulundu " & RowsCount & " Kayıt Eklendi"

                        Case "OldRecords"

                            ' When ByPassDays is set, the stored LastQueryDate is parsed as
                            ' dd.MM.yyyy. If that date plus ByPassDays is still on or after now,
                            ' the old rows are imported without asking and no quota is charged.
                            ' For example, a query 3 days ago with ByPassDays 7 imports silently,
                            ' while one 10 days ago asks the user. Non-numeric ByPassDays text
                            ' throws when converted for AddDays.
                            If ByPassDays <> "" Then

                                If DateTime.ParseExact(dt.ExtendedProperties.Item("LastQueryDate"), "dd.MM.yyyy", System.Globalization.CultureInfo.InvariantCulture).AddDays(ByPassDays) >= Now() Then
                                    dt.Columns.Add(New DataColumn("FullName"))
                                    dt.Columns("FullName").Expression = "Name + ' ' + SurName"
                                    dt.DefaultView.Sort = "Operator,City,District,Number"
                                    Dim RowsCount = Import118(dt)
                                    lblResult2.Text = dt.Rows.Count & " Sonuç Bulundu " & RowsCount & " Kayıt Eklendi"
                                    Exit Select
                                Else
                                    Dim message As String
                                    message = "Daha önce bu sorguyu " & dt.ExtendedProperties.Item("LastQueryDate") & " tarihinde yaptınız. Yeniden sorgulamak istermisiniz?"

                                    ' Yes repeats the service call with GoNext True, and that call
                                    ' can come back as NewRecords and charge the quota. No only
                                    ' shows the count; in this branch nothing is imported.
                                    If MessageBox.Show(message, "Tekrar Sorgulama Onayı", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                                        GoNext = True
                                        GoTo tekrar
                                    Else
                                        dt.Columns.Add(New DataColumn("FullName"))
                                        dt.Columns("FullName").Expression = "Name + ' ' + SurName"
                                        dt.DefaultView.Sort = "Operator,City,District,Number"
                                        lblResult2.Text = dt.Rows.Count & " Sonuç Bulundu"
                                        Exit Select
                                    End If
                                End If

                            End If

                            ' This is reached only when ByPassDays is empty, because the inner
                            ' branches all leave through Exit Select or GoTo. Here, declining the
                            ' re-query still imports the old rows.
                            Dim message4 As String
                            message4 = "Daha önce bu sorguyu " & dt.ExtendedProperties.Item("LastQueryDate") & " tarihinde yaptınız. Yeniden sorgulamak istermisiniz?"

                            If MessageBox.Show(message4, "Tekrar Sorgulama Onayı", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                                GoNext = True
                                GoTo tekrar
                            Else
                                dt.Columns.Add(New DataColumn("FullName"))
                                dt.Columns("FullName").Expression = "Name + ' ' + SurName"
                                dt.DefaultView.Sort = "Operator,City,District,Number"
                                Dim RowsCount = Import118(dt)
                                lblResult2.Text = dt.Rows.Count & " Sonuç Bulundu " & RowsCount & " Kayıt Eklendi"
                            End If

                    End Select
                    ' The grid is reloaded after every case of the Select, including Error.
                    Bind118()
                Else
                    ' Exit Sub skips the line that enables the button, but the Finally block still
                    ' enables it.
                    lblResult2.Text = ""
                    MessageBox.Show("Günük Sorgulama Limitini Aştınız.", "Hata")
                    Exit Sub
                End If

                btnOkIsimden118Sorgula.Enabled = True
            Else
                lblResult2.Text = ""
                MessageBox.Show("Lütfen tüm alanları doldurunuz.")
            End If
            Application.DoEvents()
        Catch ex As Exception
            lblResult2.Text = ""
            ' Errors are classified by message text. "Unable to connect" shows the configured
            ' server IP, "timed out" asks for a retry, and anything else shows the full exception.
            If ex.Message.Contains("Unable to connect") Then
                Dim configObj As Dto.Config.UygulamaConfig
                configObj = AyarServis.SelvirenAyarlarınıOku()
                MessageBox.Show("Sunucu ile bağlantı kurulamadı. Sunucu Ip Adresi : " & configObj.ServerIp, "Bağlantı Başarısız")
            ElseIf ex.Message.Contains("timed out") Then
                MessageBox.Show("İstek zaman aşımına uğradı. Tekrar deneyiniz.", "Bağlantı Başarısız")
            Else
                MessageBox.Show(ex.ToString(), "Hata")
            End If
        Finally
            btnOkIsimden118Sorgula.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Loads every Customers118 row for the current Id, newest first. The CASE maps Status 0 to 4
    ''' onto display labels in Status2, and any other value gives NULL. Fill opens and closes the
    ''' connection itself, so no explicit Open is needed.
    ''' </summary>
    Private Sub Bind118()
        Try
            Dim configObj As Dto.Config.UygulamaConfig
            configObj = AyarServis.SelvirenAyarlarınıOku()
            Dim Connection As MySqlConnection = New MySqlConnection("server=" & configObj.ServerIp & ";user=asistan;database=phonebook;port=" & configObj.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")

            Dim query As String = "Select *,Case When Status=0 Then 'Görüşülmedi'  When Status=1 Then 'Kendisi'  When Status=2 Then 'İsim Benzerliği' When Status=3 Then 'Aranmayacak' When Status=4 Then 'Yakını' End as Status2 from Customers118 Where CustomerId=@RecId Order by CreatedDate Desc"
            Dim Adapter As MySqlDataAdapter = New MySqlDataAdapter(query, Connection)
            Adapter.SelectCommand.Parameters.AddWithValue("@RecId", Id)
            Dim ds As DataSet = New DataSet()
            Adapter.Fill(ds)
            dg118.DataSource = ds.Tables(0)

        Catch ex As Exception
            If ex.Message.Contains("Unable to connect") Then
                Dim configObj As Dto.Config.UygulamaConfig
                configObj = AyarServis.SelvirenAyarlarınıOku()
                MessageBox.Show("Sunucuya ile bağlantı kurulamadı. Sunucu Ip Adresi : " & configObj.ServerIp, "Bağlantı Başarısız")
            Else
                MessageBox.Show(ex.ToString(), "Hata")
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Stamps the customer's LastQueryDate, then inserts each result row that is not already stored
    ''' for this customer. It returns the number of rows inserted. On an exception it shows a
    ''' message and returns the count reached so far.
    ''' </summary>
    Private Function Import118(tbl As DataTable) As Integer
        Dim ReturnVal = 0
        Try
            Dim configObj As Dto.Config.UygulamaConfig
            configObj = AyarServis.SelvirenAyarlarınıOku()
            Dim Connection As MySqlConnection = New MySqlConnection("server=" & configObj.ServerIp & ";user=asistan;database=phonebook;port=" & configObj.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
            Dim query As String = "Update Customers Set LastQueryDate=NOW() Where RecId=@RecId"
            Dim Command As New MySqlCommand(query, Connection)
            Command.Parameters.AddWithValue("@RecId", Id)
            Connection.Open()
            Command.ExecuteNonQuery()
            Connection.Close()
            If tbl.Rows.Count > 0 Then

                For Each rowData As DataRow In tbl.Rows

                    Dim phone As String
                    phone = rowData("Number")
                    ' StartsWith(0) converts the integer 0 to the string "0". A number without a
                    ' leading zero gets one, so "123" is stored as "0123".
                    If Not phone.StartsWith(0) Then
                        phone = "0" & phone
                    End If
                    ' The INSERT...SELECT FROM DUAL with NOT EXISTS inserts only when this
                    ' CustomerId and Phone pair is absent. A duplicate affects 0 rows and is not
                    ' counted. New rows start at Status 0, which Bind118 shows as Görüşülmedi. The
                    ' District column goes into State and the Addres column into Address.
                    Dim insertQueryString1 As String = "INSERT INTO Customers118(CustomerId,Name,Phone,Operator,City,State,Agent,AgentNumber,Address,Status) Select @CustomerId,@Name,@Phone,@Operator,@City,@State,@Agent,@AgentNumber,@Address,0 From DUAL Where NOT EXISTS(SELECT CustomerId FROM Customers118 WHERE CustomerId=@CustomerId and Phone=@Phone) Limit 1"
                    Dim insertCommand1 As MySqlCommand = New MySqlCommand(insertQueryString1, Connection)
                    insertCommand1.Parameters.AddWithValue("@CustomerId", Id)
                    insertCommand1.Parameters.AddWithValue("@Name", rowData("FullName"))
                    insertCommand1.Parameters.AddWithValue("@Phone", phone)
                    insertCommand1.Parameters.AddWithValue("@Operator", rowData("Operator"))
                    insertCommand1.Parameters.AddWithValue("@City", rowData("City"))
                    insertCommand1.Parameters.AddWithValue("@State", rowData("District"))
                    insertCommand1.Parameters.AddWithValue("@Agent", AgentName)
                    insertCommand1.Parameters.AddWithValue("@AgentNumber", AgentNumber)
                    insertCommand1.Parameters.AddWithValue("@Address", ChkNullEmptyString(rowData("Addres"), ""))
                    ' The connection is opened and closed around each row's insert.
                    Connection.Open()
                    If insertCommand1.ExecuteNonQuery() > 0 Then
                        ReturnVal += 1
                    End If
                    Connection.Close()

                Next

            End If
        Catch ex As Exception
            If ex.Message.Contains("Unable to connect") Then
                Dim configObj As Dto.Config.UygulamaConfig
                configObj = AyarServis.SelvirenAyarlarınıOku()
                MessageBox.Show("Sunucuya ile bağlantı kurulamadı. Sunucu Ip Adresi : " & configObj.ServerIp, "Bağlantı Başarısız")
            Else
                MessageBox.Show(ex.ToString(), "Hata")
            End If

        End Try

        Return ReturnVal

    End Function

    Private Sub btnEdit118_Click(sender As System.Object, e As EventArgs) Handles btnEdit118.Click


    End Sub

    ''' <summary>
    ''' The record id comes from the sender's EditValue, and the focused row handle is captured
    ''' before the dialog opens. LogDb runs before Bind118, so the grid still holds the deleted
    ''' row's Phone when the log text is built.
    ''' </summary>
    Private Sub btnDelete118_Click(sender As Object, e As EventArgs) Handles btnDelete118.Click
        Dim id118 As Integer = sender.EditValue
        Dim SelectedRowIndex As Integer = dgv118.FocusedRowHandle
        Try
            Dim dialog2
            dialog2 = MessageBox.Show("Bu kaydı silmek istediğinizden eminmisiniz.?", "Silme Onayı", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If dialog2 = DialogResult.Yes Then
                Dim configObj As Dto.Config.UygulamaConfig
                configObj = AyarServis.SelvirenAyarlarınıOku()
                Dim Connection As MySqlConnection = New MySqlConnection("server=" & configObj.ServerIp & ";user=asistan;database=phonebook;port=" & configObj.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                Dim query As String = "Delete from Customers118 Where RecId=@RecId"
                Dim Command As New MySqlCommand(query, Connection)
                Command.Parameters.AddWithValue("@RecId", id118)
                Connection.Open()
                Command.ExecuteNonQuery()
                Connection.Close()
                LogDb("Kayıt Silme", "118 Kaydı Silindi Föy No : " & txtFileNo.Text & " Telefon :" & dgv118.GetRowCellValue(SelectedRowIndex, "Phone"))
                Bind118()
            End If
        Catch ex As Exception
            If ex.Message.Contains("Unable to connect") Then
                Dim configObj As Dto.Config.UygulamaConfig
                configObj = AyarServis.SelvirenAyarlarınıOku()
                MessageBox.Show("Sunucuya ile bağlantı kurulamadı. Sunucu Ip Adresi : " & configObj.ServerIp, "Bağlantı Başarısız")
            Else
                MessageBox.Show(ex.ToString(), "Hata")
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Looks up GSM numbers by the TC number for each checked operator. It needs the TC text and at
    ''' least one operator ticked, and it uses the separate GsmByTckn quota. Each checked operator
    ''' gets its own request and import. The quota is charged at most once per click, and the
    ''' customer's LastGsmByTcQueryDate is stamped whenever the quota allowed the query to run.
    ''' </summary>
    Private Sub btnOk3_Click(sender As System.Object, e As EventArgs) Handles btnOkTcKndenGsmSorgula.Click
        Try
            Application.DoEvents()
            Dim addedCount As Integer = 0

            ' VB initialises these Integers to 0.
            Dim foundCount As Integer
            Dim RowsCount As Integer

            lblResult3.Text = ""
            If txtGsmByTc.Text.Trim() <> "" And (chkTurkcell.Checked Or chkVodafone.Checked Or chkAvea.Checked) Then

                btnOkTcKndenGsmSorgula.Enabled = False
                Dim configObj As Dto.Config.UygulamaConfig
                configObj = AyarServis.SelvirenAyarlarınıOku()
                Dim Connection As MySqlConnection = New MySqlConnection("server=" & configObj.ServerIp & ";user=asistan;database=phonebook;port=" & configObj.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                Dim selComm As MySqlCommand = New MySqlCommand("SELECT GsmByTcknLimit-GsmByTcknCount FROM CrmUsers where UserId=@UserId", Connection)
                selComm.Parameters.AddWithValue("@UserId", AgentNumber)
                Connection.Open()
                Dim limitCount As Integer = ChkNullToNumber(selComm.ExecuteScalar(), 0)
                Connection.Close()
                ' As in the name query, only a remaining value above zero allows the query.
                If limitCount > 0 Then

                    Dim query As String
                    If chkTurkcell.Checked Then
                        Dim path As String = "https://gsm-query.example/xml/syncreply/QueryMsisdnByTck"
                        Dim xmloutput As String = String.Empty
                        ' The request body is built by string concatenation.
                        ' SecurityElement.Escape replaces XML special characters in the
                        ' credentials and the TC text. TckNo carries a single string item in the
                        ' serialization Arrays namespace.
                        xmloutput += "<QueryMsisdnByTck xmlns:i=""http://www.w3.org/2001/XMLSchema-instance"" xmlns=""TckApi"">"
                        xmloutput += "<Credential><Password>" & System.Security.SecurityElement.Escape(GsmByTcPassword) & "</Password><Username>" & System.Security.SecurityElement.Escape(GsmByTcUserName) & "</Username>"
                        xmloutput += "</Credential>"
                        xmloutput += "<Operator>Turkcell</Operator>"
                        xmloutput += "<TckNo xmlns:d2p1=""http://schemas.microsoft.com/2003/10/Serialization/Arrays"">"
                        xmloutput += "<d2p1:string>" & System.Security.SecurityElement.Escape(txtGsmByTc.Text.Trim()) & "</d2p1:string>"
                        xmloutput += "</TckNo>"
                        xmloutput += "</QueryMsisdnByTck>"
                        Dim resp As String = ""
                        Dim request As HttpWebRequest = WebRequest.Create(path)
                        request.Method = "POST"
                        request.ContentType = "application/xml"
                        Dim writer As New StreamWriter(request.GetRequestStream())
                        writer.Write(xmloutput)
                        writer.Flush()
                        writer.Close()
                        Dim response As System.Net.HttpWebResponse = request.GetResponse()
                        Dim sr As New StreamReader(response.GetResponseStream())
                        resp = sr.ReadToEnd()
                        response.Close()
                        ' Removing the root namespace declarations and the i: prefixes lets plain
                        ' XPath such as //Status/Description match without a namespace manager.
                        resp = resp.Replace(" xmlns:i=""http://www.w3.org/2001/XMLSchema-instance"" xmlns=""TckApi""", "").Replace("i:", "")
                        Dim xmlDoc As Xml.XmlDocument = New Xml.XmlDocument With {
                            .InnerXml = resp
                        }

                        ' Rows are imported only when the status description is exactly OK. If a
                        ' node is missing, SelectSingleNode returns Nothing and the InnerText
                        ' access throws into the Catch.
                        If xmlDoc.SelectSingleNode("//Status/Description").InnerText = "OK" Then
                            Dim msisdn As String = xmlDoc.SelectSingleNode("//ReportDetailMsisdnItem/Msisdn").InnerText
                            ' Msisdn holds comma-separated numbers. For example, "a,b,c" adds 3 to
                            ' foundCount, and an empty string still counts as 1 because Split
                            ' returns one element.
                            foundCount += msisdn.Split(",").Count

                            RowsCount = ImportGsmByTc(Id, "Turkcell", msisdn)
                            addedCount += RowsCount

                        End If
                    End If


                    ' This is the same request as the Turkcell block with Vodafone as the
                    ' operator. The checked operators are queried in the order Turkcell, Vodafone,
                    ' Avea, each one independently.
                    If chkVodafone.Checked Then
                        Dim path As String = "https://gsm-query.example/xml/syncreply/QueryMsisdnByTck"
                        Dim xmloutput As String = String.Empty
                        xmloutput += "<QueryMsisdnByTck xmlns:i=""http://www.w3.org/2001/XMLSchema-instance"" xmlns=""TckApi"">"
                        xmloutput += "<Credential><Password>" & System.Security.SecurityElement.Escape(GsmByTcPassword) & "</Password><Username>" & System.Security.SecurityElement.Escape(GsmByTcUserName) & "</Username>"
                        xmloutput += "</Credential>"
                        xmloutput += "<Operator>Vodafone</Operator>"
                        xmloutput += "<TckNo xmlns:d2p1=""http://schemas.microsoft.com/2003/10/Serialization/Arrays"">"
                        xmloutput += "<d2p1:string>" & System.Security.SecurityElement.Escape(txtGsmByTc.Text.Trim()) & "</d2p1:string>"
                        xmloutput += "</TckNo>"
                        xmloutput += "</QueryMsisdnByTck>"
                        Dim resp As String = ""
                        Dim request As HttpWebRequest = WebRequest.Create(path)
                        request.Method = "POST"
                        request.ContentType = "application/xml"
                        Dim writer As New StreamWriter(request.GetRequestStream())
                        writer.Write(xmloutput)
                        writer.Flush()
                        writer.Close()
                        Dim response As System.Net.HttpWebResponse = request.GetResponse()
                        Dim sr As New StreamReader(response.GetResponseStream())
                        resp = sr.ReadToEnd()
                        response.Close()
                        resp = resp.Replace(" xmlns:i=""http://www.w3.org/2001/XMLSchema-instance"" xmlns=""TckApi""", "").Replace("i:", "")
                        Dim xmlDoc As Xml.XmlDocument = New Xml.XmlDocument With {
                            .InnerXml = resp
                        }

                        If xmlDoc.SelectSingleNode("//Status/Description").InnerText = "OK" Then
                            Dim msisdn As String = xmlDoc.SelectSingleNode("//ReportDetailMsisdnItem/Msisdn").InnerText
                            foundCount += msisdn.Split(",").Count

                            RowsCount = ImportGsmByTc(Id, "Vodafone", msisdn)
                            addedCount += RowsCount

                        End If
                    End If
                    ' This is the same request again with Avea as the operator.
                    If chkAvea.Checked Then
                        Dim path As String = "https://gsm-query.example/xml/syncreply/QueryMsisdnByTck"
                        Dim xmloutput As String = String.Empty
                        xmloutput += "<QueryMsisdnByTck xmlns:i=""http://www.w3.org/2001/XMLSchema-instance"" xmlns=""TckApi"">"
                        xmloutput += "<Credential><Password>" & System.Security.SecurityElement.Escape(GsmByTcPassword) & "</Password><Username>" & System.Security.SecurityElement.Escape(GsmByTcUserName) & "</Username>"
                        xmloutput += "</Credential>"
                        xmloutput += "<Operator>Avea</Operator>"
                        xmloutput += "<TckNo xmlns:d2p1=""http://schemas.microsoft.com/2003/10/Serialization/Arrays"">"
                        xmloutput += "<d2p1:string>" & System.Security.SecurityElement.Escape(txtGsmByTc.Text.Trim()) & "</d2p1:string>"
                        xmloutput += "</TckNo>"
                        xmloutput += "</QueryMsisdnByTck>"
                        Dim resp As String = ""
                        Dim request As HttpWebRequest = WebRequest.Create(path)
                        request.Method = "POST"
                        request.ContentType = "application/xml"
                        Dim writer As New StreamWriter(request.GetRequestStream())
                        writer.Write(xmloutput)
                        writer.Flush()
                        writer.Close()
                        Dim response As System.Net.HttpWebResponse = request.GetResponse()
                        Dim sr As New StreamReader(response.GetResponseStream())
                        resp = sr.ReadToEnd()
                        response.Close()
                        resp = resp.Replace(" xmlns:i=""http://www.w3.org/2001/XMLSchema-instance"" xmlns=""TckApi""", "").Replace("i:", "")
                        Dim xmlDoc As Xml.XmlDocument = New Xml.XmlDocument With {
                            .InnerXml = resp
                        }

                        If xmlDoc.SelectSingleNode("//Status/Description").InnerText = "OK" Then
                            Dim msisdn As String = xmlDoc.SelectSingleNode("//ReportDetailMsisdnItem/Msisdn").InnerText
                            foundCount += msisdn.Split(",").Count

                            RowsCount = ImportGsmByTc(Id, "Avea", msisdn)
                            addedCount += RowsCount

                        End If
                    End If
                    ' The quota is charged once per click and only when at least one number was
                    ' added. If every operator returns only numbers that add nothing, addedCount
                    ' stays 0 and the counters are untouched.
                    If addedCount > 0 Then
                        Dim countCmd As MySqlCommand = New MySqlCommand("Update CrmUsers Set GsmByTcknCount=(GsmByTcknCount+1) Where UserId=@UserId; Update phonebook.CrmUsersStatus Set QueryByTckn=QueryByTckn+1 Where UserId=@UserId and LogDate=CURDATE();", Connection)
                        countCmd.Parameters.AddWithValue("@UserId", AgentNumber)
                        Connection.Open()
                        countCmd.ExecuteNonQuery()
                        Connection.Close()
                    End If

                    If foundCount > 0 Then
                        lblResult3.Text = foundCount & " Sonuç Bulundu " & addedCount & " Kayıt Eklendi"
                    Else
                        lblResult3.Text = foundCount & " Sonuç Bulundu "
                    End If

                    ' The query date is stamped even when no numbers were found.
                    query = "Update Customers Set LastGsmByTcQueryDate=NOW() Where RecId=@RecId"
                    Dim updatecomm2 As MySqlCommand = New MySqlCommand(query, Connection)
                    updatecomm2.Parameters.AddWithValue("@RecId", Id)
                    Connection.Open()
                    updatecomm2.ExecuteNonQuery()
                    Connection.Close()

                    BindGsmByTc()

                Else
                    MessageBox.Show("Günük Sorgulama Limitini Aştınız.", "Hata")
                    Exit Sub
                End If

                btnOkTcKndenGsmSorgula.Enabled = True

            Else
                MessageBox.Show("Lütfen tüm alanları doldurunuz.")
            End If
            Application.DoEvents()
        Catch ex As Exception
            If ex.Message.Contains("Unable to connect") Then
                Dim configObj As Dto.Config.UygulamaConfig
                configObj = AyarServis.SelvirenAyarlarınıOku()
                MessageBox.Show("Sunucuya ile bağlantı kurulamadı. Sunucu Ip Adresi : " & configObj.ServerIp, "Bağlantı Başarısız")
            Else
                MessageBox.Show(ex.ToString(), "Hata")
            End If
        Finally
            btnOkTcKndenGsmSorgula.Enabled = True
        End Try
    End Sub

End Class
