Option Compare Text
Imports System.Text
Imports MySql.Data.MySqlClient
Imports System.Linq
Imports System.IO
Imports System.Security
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports System.Globalization
Imports Serilog

''' <summary>
''' Dialog with tabs for sending a regular SMS, sending an SMS addressed by TCKN, and running name
''' or number lookups. Every action first reads the agent's remaining quota from CrmUsers, keyed by
''' AgentNumber. It then calls an external service and, on success, adds to the agent's used count
''' and to today's CrmUsersStatus row. Callers set the Friend fields before the form loads, because
''' Load fills the template lists and the first template's placeholders are substituted at that
''' moment.
''' </summary>
Public Class SendSms

    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Replaces the [Name] placeholder in both kinds of SMS template. It is read when a template is
    ''' selected, so it must be set before the form's Load event.
    ''' </summary>
    Friend xName As String = ""
    ''' <summary>
    ''' Replaces [FileNo] in templates, with the same timing rule as xName.
    ''' </summary>
    Friend xFileNo As String = ""
    ''' <summary>
    ''' Stored as FileAccount in every CustomerNotes row this form inserts; nothing else here reads
    ''' it.
    ''' </summary>
    Friend xFileAccount As String = ""
    ''' <summary>
    ''' Together with xId above zero, this turns on single-line number entry and the note insert
    ''' after a regular SMS succeeds. The TCKN path never reads this flag.
    ''' </summary>
    Friend LogSms As Boolean = False
    ''' <summary>
    ''' Customer whose notes receive records of sent messages. Only values above zero trigger an
    ''' insert, so the default 0 means no note is written.
    ''' </summary>
    Friend xId As Integer

    ''' <summary>
    ''' The city and type lists are filled in the constructor rather than in Load. As a result,
    ''' ddlType's selection handler runs before the form is shown and the surname fields start in
    ''' the person layout.
    ''' </summary>
    Public Sub New()

        ' Bu çağrı Windows Form Designer nesnesi için gereklidir.
        InitializeComponent()
        LoadCitys()
    End Sub
    Private Sub EditCustomer_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' When sends are logged against a customer, the number box becomes single-line.
        ' txtNumber.Lines then has one entry, and btnOk takes the single-recipient SendSms path.
        If xId > 0 And LogSms Then
            txtNumber.Multiline = False
        End If
        Me.TopMost = False

        ' Loading the templates selects the first entry of each list. That fires the selection
        ' handlers, which fill the message boxes with xName and xFileNo already substituted.
        ReadData()
        ReadTcknData()

        ' With column generation off, the result grids show only their designer-defined columns,
        ' bound by DataPropertyName. Extra columns in the service's table stay hidden.
        dgResult2.AutoGenerateColumns = False
        dgResult3.AutoGenerateColumns = False

    End Sub
    ''' <summary>
    ''' Each combo item pairs a display name with a code string. btnOk2 reads the code through
    ''' .Value and sends it as the city argument; an empty code would fail its validation.
    ''' </summary>
    Public Sub LoadCitys()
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
        ' The default city is chosen by position. Counting from Adana at index 0, index 39 is
        ' İstanbul in this insertion order, so inserting or reordering a city above it changes the
        ' default.
        ddlSehir.SelectedIndex = 39


        ' The Value strings are compared elsewhere against the literal "PERSON". Any other value
        ' is treated as an organisation that has no surname.
        ddlType.Items.Add(New CmbItem2("Kişi", "PERSON"))
        ddlType.Items.Add(New CmbItem2("Kurum", "CORPORATION"))
        ' Setting the index raises ddlType_SelectedIndexChanged, which shows the surname box and
        ' the person label.
        ddlType.SelectedIndex = 0


    End Sub

    ''' <summary>
    ''' Loads every row of SmsMessages, ordered by name, into ddlSms. Each item keeps its id, name,
    ''' fixed flag, sender header and message text for the selection handler to use.
    ''' </summary>
    Public Sub ReadData()
        Try
            Dim siteConfig As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
            ' Server address and port are read from the application settings on every call; the
            ' database and user name are fixed in the string.
            Using cn5 As New MySqlConnection("server=" & siteConfig.ServerIp & ";user=asistan;database=phonebook;port=" & siteConfig.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
            Dim sql As String = "Select * FROM SmsMessages Order By name "
            Dim cmd As New MySqlCommand(sql, cn5)
            cn5.Open()
            Using rd As MySqlDataReader = cmd.ExecuteReader()
            While rd.Read()
                ' CStr on a NULL column throws and jumps to the Catch, leaving the list with only
                ' the rows read before the failing one.
                ddlSms.Items.Add(New CmbSmsItem(CType(rd.Item("RecId"), Integer), CStr(rd.Item("name")), CStr(rd.Item("fixed")), CStr(rd.Item("header")), CStr(rd.Item("message"))))
            End While
            End Using
            cn5.Close()
            End Using

            ' Selecting index 0 fires ddlSms_SelectedIndexChanged, which copies the template into
            ' txtMessage and txtHeader. With an empty table nothing is selected and both boxes
            ' keep their designer values.
            If ddlSms.Items.Count > 0 Then
                ddlSms.SelectedIndex = 0
            End If
        Catch ex As Exception
            ' Load errors are shown but not rethrown, so the form still opens with whatever items
            ' were added.
            MessageBox.Show(ex.Message, "Hata")
        End Try

    End Sub

    ''' <summary>
    ''' Works like ReadData but reads TcknSmsMessages, whose rows carry no header column. The TCKN
    ''' send path takes its sender values from shared settings instead.
    ''' </summary>
    Public Sub ReadTcknData()
        Try
            Dim siteConfig As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
            Using cn5 As New MySqlConnection("server=" & siteConfig.ServerIp & ";user=asistan;database=phonebook;port=" & siteConfig.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
            Dim sql As String = "Select * FROM TcknSmsMessages Order By name "
            Dim cmd As New MySqlCommand(sql, cn5)
            cn5.Open()
            Using rd As MySqlDataReader = cmd.ExecuteReader()
            While rd.Read()
                ddlTcknSms.Items.Add(New CmbTcSmsItem(CType(rd.Item("RecId"), Integer), CStr(rd.Item("name")), CStr(rd.Item("fixed")), CStr(rd.Item("message"))))
            End While
            End Using
            cn5.Close()
            End Using

            ' Selecting index 0 fires ddlTcknSms_SelectedIndexChanged, which prefills
            ' txtTcknMessage.
            If ddlTcknSms.Items.Count > 0 Then
                ddlTcknSms.SelectedIndex = 0
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Hata")
        End Try

    End Sub
    ''' <summary>
    ''' Sends the typed message to one or more numbers through the gateway's SOAP client after
    ''' checking the agent's remaining quota. On success it adds the recipient count to the agent's
    ''' totals and, when enabled, writes a customer note holding the returned job id.
    ''' </summary>
    Private Sub btnOk_Click(sender As Object, e As System.EventArgs) Handles btnOk.Click
        Try
            Application.DoEvents()
            ' Both boxes must contain non-blank text; otherwise only a hint is shown and nothing
            ' is queried.
            If txtNumber.Text.Trim() <> "" And txtMessage.Text.Trim() <> "" Then
                ' Only the failure and error paths turn this button back on. After a successful
                ' send it stays disabled, so each opening of the dialog sends once.
                btnOk.Enabled = False
                Dim siteConfig As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                Dim cn As New MySqlConnection("server=" & siteConfig.ServerIp & ";user=asistan;database=phonebook;port=" & siteConfig.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                ' Remaining quota is computed in SQL as SmsLimit minus SmsCount for the row whose
                ' UserId equals AgentNumber.
                Dim smsLimitCmd As New MySqlCommand("SELECT SmsLimit-SmsCount FROM CrmUsers where UserId=@UserId", cn)
                smsLimitCmd.Parameters.AddWithValue("@UserId", AgentNumber)

                cn.Open()
                ' ExecuteScalar's result goes through ChkNullToNumber with 0 as the fallback
                ' argument. Only a result above zero lets the send continue.
                Dim RemainingSmsLimit As Integer = ChkNullToNumber(smsLimitCmd.ExecuteScalar, 0)
                cn.Close()

                If RemainingSmsLimit > 0 Then
                    Dim client As SmsService.SmsService2SoapClient = New SmsService.SmsService2SoapClient("SmsService2Soap", "https://api.sms-gateway.example/SmsService2.asmx")

                    ' The Replace removes only an LF followed by a CR. CleanInput then strips
                    ' every character except digits and LF, so "0 (500) 111-22-33\r\n0500 222 33
                    ' 44" becomes "05001112233\n05002223344" and Lines yields two numbers.
                    txtNumber.Text = CleanInput(Replace(txtNumber.Text, vbLf & vbCr, "").Trim)

                    ' The recipient count is checked against the remaining quota. With SmsLimit
                    ' 100 and SmsCount 97 the remainder is 3, so four lines are refused while
                    ' three would be sent.
                    If txtNumber.Lines.Count() > RemainingSmsLimit Then
                        MessageBox.Show("Günük Gönderim Limitini Aştınız.", "Hata")
                        btnOk.Enabled = True
                        Return
                    End If

                    Dim MsgResult As String = ""

                    ' More than one line goes through SendSmsOneToMany as an ArrayOfString; a
                    ' single line is passed as plain text to SendSms.
                    If txtNumber.Lines.Count() > 1 Then
                        ' The cap of 20 recipients per send is checked after the quota check, so
                        ' both limits must pass.
                        If txtNumber.Lines.Count > 20 Then
                            MessageBox.Show("Bir defada en fazla 20 numaraya Sms gönderebilirsiniz.", "Hata")
                            btnOk.Enabled = True
                            Return
                        Else
                            Dim numberList = New SmsService.ArrayOfString
                            For Each NewNum In txtNumber.Lines
                                numberList.Add(NewNum)
                            Next
                            ' The last argument tags the request with the agent's name and number
                            ' joined by a hyphen.
                            MsgResult = client.SendSmsOneToMany(SmsUserName, SmsPassword, txtHeader.Text, numberList, txtMessage.Text.Trim, AgentName & "-" & AgentNumber)
                        End If
                    Else
                        MsgResult = client.SendSms(SmsUserName, SmsPassword, txtHeader.Text, txtNumber.Text, txtMessage.Text.Trim, AgentName & "-" & AgentNumber)
                    End If

                    ' Contains is an ordinary .NET string method, so "OK" is matched
                    ' case-sensitively and anywhere in the reply. Any other reply is shown to the
                    ' user as the reason for the failure.
                    If MsgResult.Contains("OK") Then
                        btnOk.Text = "Gönderildi"
                        ' Both statements run in one command. The first adds the recipient count
                        ' to SmsCount, which feeds the quota check. The second adds it to today's
                        ' CrmUsersStatus row, matched by CURDATE(), and changes nothing if no such
                        ' row exists.
                        Dim cmd As New MySqlCommand("Update CrmUsers Set SmsCount=(SmsCount+@SmsCount) Where UserId=@UserId; Update phonebook.CrmUsersStatus Set SentSms=SentSms+@SmsCount Where UserId=@UserId and LogDate=CURDATE();", cn)
                        cmd.Parameters.AddWithValue("@UserId", AgentNumber)
                        ' The increment equals the number of lines, the same figure checked
                        ' against the quota; three recipients add 3.
                        cmd.Parameters.AddWithValue("@SmsCount", txtNumber.Lines.Count())
                        cn.Open()
                        cmd.ExecuteNonQuery()
                        cn.Close()

                        ' A note is written only when the dialog was opened for a customer, with
                        ' xId above zero and LogSms set.
                        If xId > 0 And LogSms Then
                            Dim cn2 As New MySqlConnection("server=" & siteConfig.ServerIp & ";user=asistan;database=phonebook;port=" & siteConfig.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                            ' IsPhoneCall and NoteType are fixed literals in the SQL, not
                            ' parameters.
                            Dim CmdInsertBilgi As New MySqlCommand("INSERT INTO CustomerNotes(CustomerId,FileAccount,Agent,AgentNumber,Note,Phone,IsPhoneCall,NoteType,JobId) Values(@CustomerId,@FileAccount,@Agent,@AgentNumber,@Note,@Phone,1,3,@JobId)", cn2)
                            CmdInsertBilgi.Parameters.AddWithValue("@CustomerId", xId)
                            CmdInsertBilgi.Parameters.AddWithValue("@FileAccount", xFileAccount)
                            CmdInsertBilgi.Parameters.AddWithValue("@Agent", AgentName)
                            CmdInsertBilgi.Parameters.AddWithValue("@AgentNumber", AgentNumber)
                            CmdInsertBilgi.Parameters.AddWithValue("@Note", "SMS Gönderildi - " & txtNumber.Text & " " & vbNewLine & txtMessage.Text)
                            CmdInsertBilgi.Parameters.AddWithValue("@Phone", txtNumber.Text)
                            ' The job id is the reply with the "OK:" prefix removed, so the reply
                            ' "OK:12345" stores "12345".
                            CmdInsertBilgi.Parameters.AddWithValue("@JobId", MsgResult.Replace("OK:", ""))
                            ' Entries are logged before and after the insert, so an insert that
                            ' throws leaves only the first entry in the log.
                            Log.Information("Sms gönderilirken not ekleniyor. CustomerId : {CustomerId} FileAccount : {FileAccount} Agent : {Agent} AgentNumber : {AgentNumber} Note : {Note} Phone : {Phone} JobId : {JobId}", xId, xFileAccount, AgentName, AgentNumber, "SMS Gönderildi - " & txtNumber.Text & " " & vbNewLine & txtMessage.Text, txtNumber.Text, MsgResult.Replace("OK:", ""))
                            cn2.Open()
                            CmdInsertBilgi.ExecuteNonQuery()
                            cn2.Close()
                            Log.Information("Sms gönderilirken not eklendi. CustomerId : {CustomerId} FileAccount : {FileAccount} Agent : {Agent} AgentNumber : {AgentNumber} Note : {Note} Phone : {Phone} JobId : {JobId}", xId, xFileAccount, AgentName, AgentNumber, "SMS Gönderildi - " & txtNumber.Text & " " & vbNewLine & txtMessage.Text, txtNumber.Text, MsgResult.Replace("OK:", ""))
                        End If
                    Else
                        ' On failure the gateway's reply text is shown and the button is enabled
                        ' again for another try.
                        MessageBox.Show(MsgResult, "Mesaj Gönderilemedi")
                        btnOk.Enabled = True
                    End If

                Else
                    ' Reached when the remaining quota is zero or negative.
                    MessageBox.Show("Günük Gönderim Limitini Aştınız.", "Hata")
                    Return
                End If

            Else
                MessageBox.Show("Lütfen geçerli bir telefon numarası ve mesaj yazınız.")

            End If
            Application.DoEvents()
        Catch ex As Exception
            ' Any exception, whether from the database or from the SOAP call, turns the button
            ' back on before the message is shown.
            btnOk.Enabled = True
            ' Failures are recognised by the exception's message text. A match shows the
            ' configured server address instead of the full exception.
            If ex.Message.Contains("Unable to connect") Then
                Dim siteConfig As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                MessageBox.Show("Sunucuya ile bağlantı kurulamadı. Sunucu Ip Adresi : " + siteConfig.ServerIp, "Bağlantı Başarısız")
            Else
                MessageBox.Show(ex.ToString, "Hata")
            End If

        End Try
    End Sub
    ''' <summary>
    ''' Sends a message addressed by the TCKN typed in txtTcknNumber, through one of two provider
    ''' routes chosen by TcknProviderId. Each route submits once per operator that has a sender
    ''' value configured and keeps that operator's message id. The click counts as one sent message
    ''' if at least one operator accepted it.
    ''' </summary>
    Private Sub btnOkTckn_Click(sender As Object, e As System.EventArgs) Handles btnOkTckn.Click
        Try
            Application.DoEvents()
            ' Provider id, user name and password all come from shared settings, and all three
            ' must be non-empty before any input is read.
            If TcknProviderId <> "" And TcknSmsUserName <> "" And TcknSmsPassword <> "" Then
                If txtTcknNumber.Text.Trim() <> "" And txtTcknMessage.Text.Trim() <> "" Then

                    ' Cleaned the same way as in the regular SMS path, leaving only digits and LF
                    ' characters.
                    txtTcknNumber.Text = CleanInput(Replace(txtTcknNumber.Text, vbLf & vbCr, "").Trim)

                    btnOkTckn.Enabled = False

                    Dim siteConfig As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                    Dim cn As New MySqlConnection("server=" & siteConfig.ServerIp & ";user=asistan;database=phonebook;port=" & siteConfig.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                    ' This route has its own quota columns, TcknSmsLimit and TcknSmsCount,
                    ' separate from the regular SMS quota.
                    Dim smsLimitCmd As New MySqlCommand("SELECT TcknSmsLimit-TcknSmsCount FROM CrmUsers where UserId=@UserId", cn)
                    smsLimitCmd.Parameters.AddWithValue("@UserId", AgentNumber)

                    cn.Open()
                    Dim RemainingSmsLimit As Integer = ChkNullToNumber(smsLimitCmd.ExecuteScalar, 0)
                    cn.Close()

                    ' Only a positive remainder is required, because each click counts as a single
                    ' message.
                    If RemainingSmsLimit > 0 Then
                        Application.DoEvents()

                        ' Provider id 1 uses the HTTP XML route below; any other non-empty id uses
                        ' the SOAP route in the Else branch.
                        If TcknProviderId = 1 Then
                            Dim TcknTurkcellJobId As String = ""
                            ' Each operator block runs only when its sender header setting is
                            ' non-empty, so a click makes zero to three submissions.
                            If TcknTurkcellHeader <> "" Then
                                Dim InputXml = String.Empty
                                ' The body is built by joining strings. SecurityElement.Escape
                                ' turns &, <, >, double quotes and apostrophes into XML entities,
                                ' so user text cannot alter the element structure.
                                InputXml = InputXml + "<Submit xmlns:i=""http://www.w3.org/2001/XMLSchema-instance"" xmlns=""TckApi"">"
                                InputXml = InputXml + "<Credential>"
                                InputXml = InputXml + "<Password>" & SecurityElement.Escape(TcknSmsPassword) & "</Password>"
                                InputXml = InputXml + "<Username>" & SecurityElement.Escape(TcknSmsUserName) & "</Username>"
                                InputXml = InputXml + "</Credential>"
                                InputXml = InputXml + "<From>" & SecurityElement.Escape(TcknTurkcellHeader) & "</From>"
                                InputXml = InputXml + "<Message>" & SecurityElement.Escape(txtTcknMessage.Text.Trim) & "</Message>"
                                InputXml = InputXml + "<Note></Note>"
                                InputXml = InputXml + "<Operator>Turkcell</Operator>"
                                ' The nil schedule and the single d2p1:string entry in To make
                                ' this an immediate submission to one recipient.
                                InputXml = InputXml + "<ScheduledDeliveryTime i:nil=""true"" />"
                                InputXml = InputXml + "<To xmlns:d2p1=""http://schemas.microsoft.com/2003/10/Serialization/Arrays"">"
                                InputXml = InputXml + "<d2p1:string>" & SecurityElement.Escape(txtTcknNumber.Text.Trim) & "</d2p1:string>"
                                InputXml = InputXml + "</To>"
                                InputXml = InputXml + "</Submit>"


                                Dim response As String = ""

                                ' The POST is synchronous: GetResponse blocks the UI thread until
                                ' the reply arrives. A non-success HTTP status raises a
                                ' WebException, which the outer Catch handles.
                                Dim request = System.Net.HttpWebRequest.Create("https://tckn.barabut.com/xml/syncreply/Submit")
                                request.Method = "POST"
                                request.ContentType = "application/xml"
                                ' Close flushes the writer and closes the request stream, which
                                ' must be done before GetResponse is called.
                                Dim c = New System.IO.StreamWriter(request.GetRequestStream())
                                c.Write(InputXml)
                                c.Flush()
                                c.Close()
                                Using result = CType(request.GetResponse(), System.Net.HttpWebResponse)
                                    Using sr As New IO.StreamReader(result.GetResponseStream)
                                        response = sr.ReadToEnd()
                                    End Using
                                End Using
                                ' Removing the default namespace declaration lets the unprefixed
                                ' XPath queries below match. With the declaration in place,
                                ' SelectSingleNode would need a namespace manager to find these
                                ' elements.
                                response = response.Replace(" xmlns:i=""http://www.w3.org/2001/XMLSchema-instance"" xmlns=""TckApi""", "")

                                Dim d = New System.Xml.XmlDocument With {
                        .InnerXml = response
                    }

                                ' Under Option Compare Text this string comparison ignores case. A
                                ' reply with no Status/Description element makes SelectSingleNode
                                ' return Nothing, and reading InnerText then throws into the outer
                                ' Catch.
                                If d.SelectSingleNode("//Status/Description").InnerText = "OK" Then
                                    ' Only an "OK" status stores the message id. Otherwise the id
                                    ' stays empty and this operator counts as not sent.
                                    TcknTurkcellJobId = d.SelectSingleNode("//Response/MessageId").InnerText
                                End If
                            End If

                            ' Same request as above, with TcknVodafoneHeader as the sender and the
                            ' matching operator value.
                            Dim TcknVodafoneJobId As String = ""
                            If TcknVodafoneHeader <> "" Then
                                Dim InputXml = String.Empty
                                InputXml = InputXml + "<Submit xmlns:i=""http://www.w3.org/2001/XMLSchema-instance"" xmlns=""TckApi"">"
                                InputXml = InputXml + "<Credential>"
                                InputXml = InputXml + "<Password>" & SecurityElement.Escape(TcknSmsPassword) & "</Password>"
                                InputXml = InputXml + "<Username>" & SecurityElement.Escape(TcknSmsUserName) & "</Username>"
                                InputXml = InputXml + "</Credential>"
                                InputXml = InputXml + "<From>" & SecurityElement.Escape(TcknVodafoneHeader) & "</From>"
                                InputXml = InputXml + "<Message>" & SecurityElement.Escape(txtTcknMessage.Text.Trim) & "</Message>"
                                InputXml = InputXml + "<Note></Note>"
                                InputXml = InputXml + "<Operator>Vodafone</Operator>"
                                InputXml = InputXml + "<ScheduledDeliveryTime i:nil=""true"" />"
                                InputXml = InputXml + "<To xmlns:d2p1=""http://schemas.microsoft.com/2003/10/Serialization/Arrays"">"
                                InputXml = InputXml + "<d2p1:string>" & SecurityElement.Escape(txtTcknNumber.Text.Trim) & "</d2p1:string>"
                                InputXml = InputXml + "</To>"
                                InputXml = InputXml + "</Submit>"


                                Dim response As String = ""

                                Dim request = System.Net.HttpWebRequest.Create("https://tckn.barabut.com/xml/syncreply/Submit")
                                request.Method = "POST"
                                request.ContentType = "application/xml"
                                Dim c = New System.IO.StreamWriter(request.GetRequestStream())
                                c.Write(InputXml)
                                c.Flush()
                                c.Close()
                                Using result = CType(request.GetResponse(), System.Net.HttpWebResponse)
                                    Using sr As New IO.StreamReader(result.GetResponseStream)
                                        response = sr.ReadToEnd()
                                    End Using
                                End Using
                                response = response.Replace(" xmlns:i=""http://www.w3.org/2001/XMLSchema-instance"" xmlns=""TckApi""", "")

                                Dim d = New System.Xml.XmlDocument With {
                        .InnerXml = response
                    }

                                If d.SelectSingleNode("//Status/Description").InnerText = "OK" Then
                                    TcknVodafoneJobId = d.SelectSingleNode("//Response/MessageId").InnerText
                                End If
                            End If

                            ' Same request again, with TcknAveaHeader as the sender and its
                            ' operator value.
                            Dim TcknAveaJobId As String = ""
                            If TcknAveaHeader <> "" Then
                                Dim InputXml = String.Empty
                                InputXml = InputXml + "<Submit xmlns:i=""http://www.w3.org/2001/XMLSchema-instance"" xmlns=""TckApi"">"
                                InputXml = InputXml + "<Credential>"
                                InputXml = InputXml + "<Password>" & SecurityElement.Escape(TcknSmsPassword) & "</Password>"
                                InputXml = InputXml + "<Username>" & SecurityElement.Escape(TcknSmsUserName) & "</Username>"
                                InputXml = InputXml + "</Credential>"
                                InputXml = InputXml + "<From>" & SecurityElement.Escape(TcknAveaHeader) & "</From>"
                                InputXml = InputXml + "<Message>" & SecurityElement.Escape(txtTcknMessage.Text.Trim) & "</Message>"
                                InputXml = InputXml + "<Note></Note>"
                                InputXml = InputXml + "<Operator>Avea</Operator>"
                                InputXml = InputXml + "<ScheduledDeliveryTime i:nil=""true"" />"
                                InputXml = InputXml + "<To xmlns:d2p1=""http://schemas.microsoft.com/2003/10/Serialization/Arrays"">"
                                InputXml = InputXml + "<d2p1:string>" & SecurityElement.Escape(txtTcknNumber.Text.Trim) & "</d2p1:string>"
                                InputXml = InputXml + "</To>"
                                InputXml = InputXml + "</Submit>"

                                Dim response As String = ""

                                Dim request = System.Net.HttpWebRequest.Create("https://tckn.barabut.com/xml/syncreply/Submit")
                                request.Method = "POST"
                                request.ContentType = "application/xml"
                                Dim c = New System.IO.StreamWriter(request.GetRequestStream())
                                c.Write(InputXml)
                                c.Flush()
                                c.Close()
                                Using result = CType(request.GetResponse(), System.Net.HttpWebResponse)
                                    Using sr As New IO.StreamReader(result.GetResponseStream)
                                        response = sr.ReadToEnd()
                                    End Using
                                End Using
                                response = response.Replace(" xmlns:i=""http://www.w3.org/2001/XMLSchema-instance"" xmlns=""TckApi""", "")

                                Dim d = New System.Xml.XmlDocument With {
                        .InnerXml = response
                    }

                                If d.SelectSingleNode("//Status/Description").InnerText = "OK" Then
                                    TcknAveaJobId = d.SelectSingleNode("//Response/MessageId").InnerText
                                End If
                            End If

                            ' Here a note depends only on xId and at least one returned id; unlike
                            ' the regular SMS path, LogSms is not consulted.
                            If xId > 0 And (TcknTurkcellJobId <> "" Or TcknVodafoneJobId <> "" Or TcknAveaJobId <> "") Then
                                Dim cn2 As New MySqlConnection("server=" & siteConfig.ServerIp & ";user=asistan;database=phonebook;port=" & siteConfig.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                                ' The three operator message ids go into separate columns, with an
                                ' empty string where an operator was skipped or refused, plus the
                                ' provider id used.
                                Dim CmdInsertBilgi As New MySqlCommand("INSERT INTO CustomerNotes(CustomerId,FileAccount,Agent,AgentNumber,Note,Phone,IsPhoneCall,NoteType,TmsgId,VmsgId,AmsgId,TProviderId) Values(@CustomerId,@FileAccount,@Agent,@AgentNumber,@Note,@Phone,1,3,@TmsgId,@VmsgId,@AmsgId,@TProviderId)", cn2)
                                CmdInsertBilgi.Parameters.AddWithValue("@CustomerId", xId)
                                CmdInsertBilgi.Parameters.AddWithValue("@FileAccount", xFileAccount)
                                CmdInsertBilgi.Parameters.AddWithValue("@Agent", AgentName)
                                CmdInsertBilgi.Parameters.AddWithValue("@AgentNumber", AgentNumber)
                                CmdInsertBilgi.Parameters.AddWithValue("@Note", "SMS Gönderildi - TCKN : " & txtTcknNumber.Text.Trim & " " & vbNewLine & txtTcknMessage.Text.Trim)
                                CmdInsertBilgi.Parameters.AddWithValue("@Phone", txtTcknNumber.Text.Trim)
                                CmdInsertBilgi.Parameters.AddWithValue("@TmsgId", TcknTurkcellJobId)
                                CmdInsertBilgi.Parameters.AddWithValue("@VmsgId", TcknVodafoneJobId)
                                CmdInsertBilgi.Parameters.AddWithValue("@AmsgId", TcknAveaJobId)
                                CmdInsertBilgi.Parameters.AddWithValue("@TProviderId", TcknProviderId)
                                Log.Information("Tckn Sms gönderilirken not ekleniyor. CustomerId : {CustomerId} FileAccount : {FileAccount} Agent : {Agent} AgentNumber : {AgentNumber} Note : {Note} Phone : {Phone} TmsgId : {TmsgId} VmsgId : {VmsgId} AmsgId : {AmsgId} TProviderId : {TProviderId}", xId, xFileAccount, AgentName, AgentNumber, "SMS Gönderildi - TCKN : " & txtTcknNumber.Text.Trim & " " & vbNewLine & txtTcknMessage.Text.Trim, txtTcknNumber.Text.Trim, TcknTurkcellJobId, TcknVodafoneJobId, TcknAveaJobId, TcknProviderId)

                                cn2.Open()
                                CmdInsertBilgi.ExecuteNonQuery()
                                cn2.Close()
                                Log.Information("Tckn Sms gönderilirken not eklendi. CustomerId : {CustomerId} FileAccount : {FileAccount} Agent : {Agent} AgentNumber : {AgentNumber} Note : {Note} Phone : {Phone} TmsgId : {TmsgId} VmsgId : {VmsgId} AmsgId : {AmsgId} TProviderId : {TProviderId}", xId, xFileAccount, AgentName, AgentNumber, "SMS Gönderildi - TCKN : " & txtTcknNumber.Text.Trim & " " & vbNewLine & txtTcknMessage.Text.Trim, txtTcknNumber.Text.Trim, TcknTurkcellJobId, TcknVodafoneJobId, TcknAveaJobId, TcknProviderId)

                            End If
                            ' One accepted operator is enough to mark the send as done. The button
                            ' stays disabled in both outcomes; only the Catch turns it back on.
                            If TcknTurkcellJobId <> "" Or TcknVodafoneJobId <> "" Or TcknAveaJobId <> "" Then
                                btnOkTckn.Text = "Gönderildi"
                                Dim cn2 As New MySqlConnection("server=" & siteConfig.ServerIp & ";user=asistan;database=phonebook;port=" & siteConfig.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                                Dim cmd As New MySqlCommand("Update CrmUsers Set TcknSmsCount=(TcknSmsCount+@TcknSmsCount) Where UserId=@UserId; Update phonebook.CrmUsersStatus Set TcknSentSms=TcknSentSms+@TcknSmsCount Where UserId=@UserId and LogDate=CURDATE();", cn2)
                                cmd.Parameters.AddWithValue("@UserId", AgentNumber)
                                ' The counter grows by 1 per click even when two or three
                                ' operators accepted the message.
                                cmd.Parameters.AddWithValue("@TcknSmsCount", 1)
                                cn2.Open()
                                cmd.ExecuteNonQuery()
                                cn2.Close()

                            Else
                                ' When no operator returns an id, nothing is counted and no note
                                ' is written.
                                btnOkTckn.Text = "Gönderilemedi"
                            End If
                        Else
                            ' Any other provider id uses this SOAP client, with one SENDTCKNSMS
                            ' call per operator whose JID setting is non-empty.
                            Dim svcclientTcknSms = New TcSms.ServiceSoapClient("ServiceSoap", "https://api2.smartmessage-engage.com/Service.asmx")


                            Dim TcknTurkcellJobId As String = ""
                            If TcknTurkcellJid <> "" Then
                                ' Values are escaped the same way as in the HTTP route. The
                                ' operator is chosen by the JID inside the request, and the
                                ' message and recipient sit in a single RCPT entry.
                                Dim InputXml As String = "<SENDTCKNSMS><VERSION/><USR>" & SecurityElement.Escape(TcknSmsUserName) & "</USR><PWD>" & SecurityElement.Escape(TcknSmsPassword) & "</PWD><MSG></MSG><TID xmlns:p2=""http://www.w3.org/2001/XMLSchema-instance"" p2:nil=""true""/><JID>" & SecurityElement.Escape(TcknTurkcellJid) & "</JID><CG>Standart</CG><RCPT_LIST><RCPT><MSG>" & SecurityElement.Escape(txtTcknMessage.Text.Trim) & "</MSG><TID xmlns:p4=""http://www.w3.org/2001/XMLSchema-instance"" p4:nil=""true""/><TA>" & SecurityElement.Escape(txtTcknNumber.Text.Trim) & "</TA><EID/><CG/><VAR/><PDATE/></RCPT></RCPT_LIST></SENDTCKNSMS>"
                                Dim sendTcknSmsResult = svcclientTcknSms.SENDTCKNSMS(InputXml)
                                Dim d = New System.Xml.XmlDocument With {
                        .InnerXml = sendTcknSmsResult
                    }
                                ' Success is read from EXP, and the id from MSGID, anywhere in the
                                ' reply. The comparison ignores case, and a missing element throws
                                ' into the outer Catch.
                                If d.SelectSingleNode("//EXP").InnerText = "OK" Then
                                    TcknTurkcellJobId = d.SelectSingleNode("//MSGID").InnerText
                                End If
                            End If

                            Dim TcknVodafoneJobId As String = ""
                            ' Same call as above, with TcknVodafoneJid.
                            If TcknVodafoneJid <> "" Then
                                Dim InputXml As String = "<SENDTCKNSMS><VERSION/><USR>" & SecurityElement.Escape(TcknSmsUserName) & "</USR><PWD>" & SecurityElement.Escape(TcknSmsPassword) & "</PWD><MSG></MSG><TID xmlns:p2=""http://www.w3.org/2001/XMLSchema-instance"" p2:nil=""true""/><JID>" & SecurityElement.Escape(TcknVodafoneJid) & "</JID><CG>Standart</CG><RCPT_LIST><RCPT><MSG>" & SecurityElement.Escape(txtTcknMessage.Text.Trim) & "</MSG><TID xmlns:p4=""http://www.w3.org/2001/XMLSchema-instance"" p4:nil=""true""/><TA>" & SecurityElement.Escape(txtTcknNumber.Text.Trim) & "</TA><EID/><CG/><VAR/><PDATE/></RCPT></RCPT_LIST></SENDTCKNSMS>"
                                Dim sendTcknSmsResult = svcclientTcknSms.SENDTCKNSMS(InputXml)
                                Dim d = New System.Xml.XmlDocument With {
                                    .InnerXml = sendTcknSmsResult
                                }
                                If d.SelectSingleNode("//EXP").InnerText = "OK" Then
                                    TcknVodafoneJobId = d.SelectSingleNode("//MSGID").InnerText
                                End If
                            End If

                            Dim TcknAveaJobId As String = ""
                            ' Same call again, with TcknAveaJid.
                            If TcknAveaJid <> "" Then
                                Dim InputXml As String = "<SENDTCKNSMS><VERSION/><USR>" & SecurityElement.Escape(TcknSmsUserName) & "</USR><PWD>" & SecurityElement.Escape(TcknSmsPassword) & "</PWD><MSG></MSG><TID xmlns:p2=""http://www.w3.org/2001/XMLSchema-instance"" p2:nil=""true""/><JID>" & SecurityElement.Escape(TcknAveaJid) & "</JID><CG>Standart</CG><RCPT_LIST><RCPT><MSG>" & SecurityElement.Escape(txtTcknMessage.Text.Trim) & "</MSG><TID xmlns:p4=""http://www.w3.org/2001/XMLSchema-instance"" p4:nil=""true""/><TA>" & SecurityElement.Escape(txtTcknNumber.Text.Trim) & "</TA><EID/><CG/><VAR/><PDATE/></RCPT></RCPT_LIST></SENDTCKNSMS>"
                                Dim sendTcknSmsResult = svcclientTcknSms.SENDTCKNSMS(InputXml)
                                Dim d = New System.Xml.XmlDocument With {
                                    .InnerXml = sendTcknSmsResult
                                }
                                If d.SelectSingleNode("//EXP").InnerText = "OK" Then
                                    TcknAveaJobId = d.SelectSingleNode("//MSGID").InnerText
                                End If
                            End If

                            ' Same note insert as in the provider 1 route.
                            If xId > 0 And (TcknTurkcellJobId <> "" Or TcknVodafoneJobId <> "" Or TcknAveaJobId <> "") Then
                                Dim cn2 As New MySqlConnection("server=" & siteConfig.ServerIp & ";user=asistan;database=phonebook;port=" & siteConfig.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                                Dim CmdInsertBilgi As New MySqlCommand("INSERT INTO CustomerNotes(CustomerId,FileAccount,Agent,AgentNumber,Note,Phone,IsPhoneCall,NoteType,TmsgId,VmsgId,AmsgId,TProviderId) Values(@CustomerId,@FileAccount,@Agent,@AgentNumber,@Note,@Phone,1,3,@TmsgId,@VmsgId,@AmsgId,@TProviderId)", cn2)
                                CmdInsertBilgi.Parameters.AddWithValue("@CustomerId", xId)
                                CmdInsertBilgi.Parameters.AddWithValue("@FileAccount", xFileAccount)
                                CmdInsertBilgi.Parameters.AddWithValue("@Agent", AgentName)
                                CmdInsertBilgi.Parameters.AddWithValue("@AgentNumber", AgentNumber)
                                CmdInsertBilgi.Parameters.AddWithValue("@Note", "SMS Gönderildi - TCKN : " & txtTcknNumber.Text.Trim & " " & vbNewLine & txtTcknMessage.Text.Trim)
                                CmdInsertBilgi.Parameters.AddWithValue("@Phone", txtTcknNumber.Text.Trim)
                                CmdInsertBilgi.Parameters.AddWithValue("@TmsgId", TcknTurkcellJobId)
                                CmdInsertBilgi.Parameters.AddWithValue("@VmsgId", TcknVodafoneJobId)
                                CmdInsertBilgi.Parameters.AddWithValue("@AmsgId", TcknAveaJobId)
                                CmdInsertBilgi.Parameters.AddWithValue("@TProviderId", TcknProviderId)
                                Log.Information("Tckn Sms gönderilirken not ekleniyor. CustomerId : {CustomerId} FileAccount : {FileAccount} Agent : {Agent} AgentNumber : {AgentNumber} Note : {Note} Phone : {Phone} TmsgId : {TmsgId} VmsgId : {VmsgId} AmsgId : {AmsgId} TProviderId : {TProviderId}", xId, xFileAccount, AgentName, AgentNumber, "SMS Gönderildi - TCKN : " & txtTcknNumber.Text.Trim & " " & vbNewLine & txtTcknMessage.Text.Trim, txtTcknNumber.Text.Trim, TcknTurkcellJobId, TcknVodafoneJobId, TcknAveaJobId, TcknProviderId)
                                cn2.Open()
                                CmdInsertBilgi.ExecuteNonQuery()
                                cn2.Close()
                                Log.Information("Tckn Sms gönderilirken not eklendi. CustomerId : {CustomerId} FileAccount : {FileAccount} Agent : {Agent} AgentNumber : {AgentNumber} Note : {Note} Phone : {Phone} TmsgId : {TmsgId} VmsgId : {VmsgId} AmsgId : {AmsgId} TProviderId : {TProviderId}", xId, xFileAccount, AgentName, AgentNumber, "SMS Gönderildi - TCKN : " & txtTcknNumber.Text.Trim & " " & vbNewLine & txtTcknMessage.Text.Trim, txtTcknNumber.Text.Trim, TcknTurkcellJobId, TcknVodafoneJobId, TcknAveaJobId, TcknProviderId)
                            End If

                            ' Same counting rule as the other route: one increment per click if
                            ' any operator returned an id.
                            If TcknTurkcellJobId <> "" Or TcknVodafoneJobId <> "" Or TcknAveaJobId <> "" Then
                                btnOkTckn.Text = "Gönderildi"
                                Dim cn2 As New MySqlConnection("server=" & siteConfig.ServerIp & ";user=asistan;database=phonebook;port=" & siteConfig.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                                Dim cmd As New MySqlCommand("Update CrmUsers Set TcknSmsCount=(TcknSmsCount+@TcknSmsCount) Where UserId=@UserId; Update phonebook.CrmUsersStatus Set TcknSentSms=TcknSentSms+@TcknSmsCount Where UserId=@UserId and LogDate=CURDATE();", cn2)
                                cmd.Parameters.AddWithValue("@UserId", AgentNumber)
                                cmd.Parameters.AddWithValue("@TcknSmsCount", 1)
                                cn2.Open()
                                cmd.ExecuteNonQuery()
                                cn2.Close()
                            Else
                                btnOkTckn.Text = "Gönderilemedi"
                            End If
                        End If
                    Else
                        ' Reached when no TCKN quota remains.
                        MessageBox.Show("Günük Gönderim Limitini Aştınız.", "Hata")
                        Return
                    End If

                Else
                    MessageBox.Show("Lütfen geçerli bir Tckn numarası ve mesaj yazınız.")
                End If
            Else
                ' Shown when any of the three shared settings checked above is empty.
                MessageBox.Show("Tckn sms gönderimi yapabilmeniz için gerekli ayarlar bulunamadı.")
            End If
            Application.DoEvents()
        Catch ex As Exception
            ' Turns the button back on so a failed attempt can be retried.
            btnOkTckn.Enabled = True
            If ex.Message.Contains("Unable to connect") Then
                Dim siteConfig As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                MessageBox.Show("Sunucuya ile bağlantı kurulamadı. Sunucu Ip Adresi : " + siteConfig.ServerIp, "Bağlantı Başarısız")
            Else
                MessageBox.Show(ex.ToString, "Hata")
            End If

        End Try
    End Sub
    ''' <summary>
    ''' Replaces each Turkish-specific letter with its closest ASCII letter and apostrophes with
    ''' spaces, so "Çağrı'ya" becomes "Cagri ya". Upper and lower forms are mapped separately, so
    ''' case is kept.
    ''' </summary>
    Private Function turkce(ByVal str As String) As String
        str = str.Replace("ı", "i")
        str = str.Replace("İ", "I")
        str = str.Replace("ğ", "g")
        str = str.Replace("Ğ", "G")
        str = str.Replace("ü", "u")
        str = str.Replace("Ü", "U")
        str = str.Replace("ş", "s")
        str = str.Replace("Ş", "S")
        str = str.Replace("ö", "o")
        str = str.Replace("Ö", "O")
        str = str.Replace("ç", "c")
        str = str.Replace("Ç", "C")
        str = str.Replace("'", " ")
        Return str
    End Function

    ''' <summary>
    ''' One handler for the cancel buttons on all four tabs. It sets DialogResult to Cancel so a
    ''' ShowDialog caller sees the cancellation, then closes and disposes the form.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As System.EventArgs) Handles btnCancel.Click, btnCancel2.Click, btnCancel3.Click, btnCancel4.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Fills the regular message and sender header from the selected template, substituting
    ''' [FileNo] and [Name] with the caller's values. For example, "Dosya [FileNo]" with xFileNo
    ''' "A-12" becomes "Dosya A-12".
    ''' </summary>
    Private Sub ddlSms_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ddlSms.SelectedIndexChanged
        Dim sms As CmbSmsItem = CType(ddlSms.SelectedItem, CmbSmsItem)
        txtMessage.Text = Replace(Replace(sms._message, "[FileNo]", xFileNo), "[Name]", xName)
        txtHeader.Text = sms._header
        ' Option Compare Text makes this comparison ignore case, so "false" or "False" unlocks
        ' editing. Any other value, including an empty one, locks the text to the template.
        If sms._fixed = "false" Then
            txtMessage.Enabled = True
        Else
            txtMessage.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' TCKN counterpart of the handler above; it fills only the message text, since these templates
    ''' carry no header.
    ''' </summary>
    Private Sub ddlTcknSms_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ddlTcknSms.SelectedIndexChanged
        Dim sms As CmbTcSmsItem = CType(ddlTcknSms.SelectedItem, CmbTcSmsItem)
        txtTcknMessage.Text = Replace(Replace(sms._message, "[FileNo]", xFileNo), "[Name]", xName)
        ' Same case-insensitive lock rule as for the regular templates.
        If sms._fixed = "false" Then
            txtTcknMessage.Enabled = True
        Else
            txtTcknMessage.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Raises the largest reply size the lookup client accepts to Integer.MaxValue, whatever
    ''' binding type the endpoint uses. btnOk2 calls it before each name lookup; the number lookup
    ''' in btnOk3 does not.
    ''' </summary>
    Public Shared Sub UpdateMaxReceivedMessageSize(client As SorguService.SorguService2SoapClient)
        If TypeOf client.Endpoint.Binding Is BasicHttpBinding Then
            CType(client.Endpoint.Binding, BasicHttpBinding).MaxReceivedMessageSize = Integer.MaxValue
        ElseIf TypeOf client.Endpoint.Binding Is WSHttpBindingBase Then
            CType(client.Endpoint.Binding, WSHttpBindingBase).MaxReceivedMessageSize = Integer.MaxValue
        ElseIf TypeOf client.Endpoint.Binding Is CustomBinding Then
            Dim ce = CType(client.Endpoint.Binding, CustomBinding)
            Dim te = ce.Elements.Find(Of TransportBindingElement)()
            te.MaxReceivedMessageSize = Integer.MaxValue
        Else
            ' Any other binding is copied into a CustomBinding so its transport element can be
            ' changed, and the copy replaces the endpoint's binding.
            Dim newBinding = New CustomBinding(client.Endpoint.Binding)
            Dim ct = newBinding.Elements.Find(Of TransportBindingElement)()
            ct.MaxReceivedMessageSize = Integer.MaxValue
            client.Endpoint.Binding = newBinding
        End If
    End Sub
    ''' <summary>
    ''' Looks up directory entries by name, type and city through the lookup service, with a
    ''' per-agent query quota. Only a fresh result costs quota; an earlier result may be shown again
    ''' without a prompt, depending on ByPassDays.
    ''' </summary>
    Private Sub btnOk2_Click(sender As Object, e As System.EventArgs) Handles btnOk2.Click
        Try
            Application.DoEvents()
            ' Clearing first keeps stale rows from showing if this lookup fails.
            dgResult2.DataSource = Nothing
            lblResult2.Text = ""
            ' A surname is required only for the PERSON type, and the selected city's code must be
            ' non-empty.
            If txtName.Text.Trim <> "" And (txtSurname.Text.Trim() <> "" Or ddlType.SelectedItem.Value.ToString <> "PERSON") And ddlSehir.SelectedItem.Value.ToString <> "" Then
                btnOk2.Enabled = False
                Dim siteConfig As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                Dim cn As New MySqlConnection("server=" & siteConfig.ServerIp & ";user=asistan;database=phonebook;port=" & siteConfig.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                ' Uses the same QueryLimit and QueryCount as the number lookup on the other tab,
                ' so both draw from one quota.
                Dim queryLimitCmd As New MySqlCommand("SELECT QueryLimit-QueryCount FROM CrmUsers where UserId=@UserId", cn)
                queryLimitCmd.Parameters.AddWithValue("@UserId", AgentNumber)

                cn.Open()
                Dim RemainingQueryLimit As Integer = ChkNullToNumber(queryLimitCmd.ExecuteScalar, 0)
                cn.Close()

                If RemainingQueryLimit > 0 Then
                    ' False on the first pass. It becomes True only when the user confirms
                    ' repeating an earlier lookup, and the GoTo then re-enters at RePT.
                    Dim reQuery As Boolean = False
' Each repeat jumps back to this label, building a fresh client and raising its reply size limit
' again.
RePT:               Dim Query118S As New SorguService.SorguService2SoapClient("SorguService2Soap", "https://api.sms-gateway.example/Service.asmx")
                    UpdateMaxReceivedMessageSize(Query118S)
                    ' Organisations send an empty surname. The reQuery flag tells the service
                    ' whether the user asked to repeat an earlier lookup.
                    Dim dtNum As DataTable = Query118S.CheckNameDt(UserName118, Password118, txtName.Text.Trim(), IIf(ddlType.SelectedItem.Value.ToString = "PERSON", txtSurname.Text.Trim(), ""), ddlSehir.SelectedItem.Value.ToString, ddlType.SelectedItem.Value.ToString, "-Tümü-", reQuery, AgentName & "-" & AgentNumber)
                    ' The service reports the outcome through the returned table's name. Any name
                    ' other than the three listed falls to Case Else and shows nothing.
                    Select Case dtNum.TableName
                        Case "Error"
                            ' On error, the message comes in the table's ExtendedProperties under
                            ' "Error".
                            MessageBox.Show(dtNum.ExtendedProperties("Error"))
                        Case "NewRecords"
                            ' FullName is a computed column that joins Name, a space and SurName.
                            dtNum.Columns.Add(New DataColumn("FullName"))
                            dtNum.Columns("FullName").Expression = "Name + ' ' + SurName"
                            ' The grid binds to the table's DefaultView, so this sort order is
                            ' what the user sees.
                            dtNum.DefaultView.Sort = "Operator,City,District,Number"
                            dgResult2.DataSource = dtNum
                            lblResult2.Text = dtNum.Rows.Count & " Sonuç Bulundu"

                            ' Only fresh results reach this update, which adds one to QueryCount
                            ' and to today's Query118 counter. Showing an earlier result costs
                            ' nothing.
                            Dim cmd As New MySqlCommand("Update CrmUsers Set QueryCount=(QueryCount+1) Where UserId=@UserId; Update phonebook.CrmUsersStatus Set Query118=Query118+1 Where UserId=@UserId and LogDate=CURDATE();", cn)
                            cmd.Parameters.AddWithValue("@UserId", AgentNumber)
                            cn.Open()
                            cmd.ExecuteNonQuery()
                            cn.Close()

                        Case "OldRecords"
                            ' ByPassDays is a shared setting string; when it is empty, every
                            ' earlier result leads to the confirmation prompt.
                            If ByPassDays <> "" Then
                                ' LastQueryDate must be in "dd.MM.yyyy" form, or ParseExact throws
                                ' into the Catch; the parsed date falls at midnight. With
                                ' ByPassDays "7", a lookup made five days ago is still inside the
                                ' window and shows directly, while one made eight days ago leads
                                ' to the prompt.
                                If DateTime.ParseExact(CStr(dtNum.ExtendedProperties("LastQueryDate")), "dd.MM.yyyy", CultureInfo.InvariantCulture).AddDays(CType(ByPassDays, Double)) >= DateTime.Now Then
                                    dtNum.Columns.Add(New DataColumn("FullName"))
                                    dtNum.Columns("FullName").Expression = "Name + ' ' + SurName"
                                    dtNum.DefaultView.Sort = "Operator,City,District,Number"
                                    dgResult2.DataSource = dtNum
                                    lblResult2.Text = dtNum.Rows.Count & " Sonuç Bulundu"
                                Else
                                    ' A Yes answer repeats the request with reQuery True; No shows
                                    ' the earlier result unchanged.
                                    If MessageBox.Show("Daha önce bu sorguyu " & dtNum.ExtendedProperties("LastQueryDate") & " tarihinde yaptınız. Yeniden sorgulamak istermisiniz?", "Tekrar Sorgulama Onayı", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                                        reQuery = True
                                        GoTo RePT
                                    Else
                                        dtNum.Columns.Add(New DataColumn("FullName"))
                                        dtNum.Columns("FullName").Expression = "Name + ' ' + SurName"
                                        dtNum.DefaultView.Sort = "Operator,City,District,Number"
                                        dgResult2.DataSource = dtNum
                                        lblResult2.Text = dtNum.Rows.Count & " Sonuç Bulundu"
                                    End If
                                End If

                            Else
                                If MessageBox.Show("Daha önce bu sorguyu " & dtNum.ExtendedProperties("LastQueryDate") & " tarihinde yaptınız. Yeniden sorgulamak istermisiniz?", "Tekrar Sorgulama Onayı", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                                    reQuery = True
                                    GoTo RePT
                                Else
                                    dtNum.Columns.Add(New DataColumn("FullName"))
                                    dtNum.Columns("FullName").Expression = "Name + ' ' + SurName"
                                    dtNum.DefaultView.Sort = "Operator,City,District,Number"
                                    dgResult2.DataSource = dtNum
                                    lblResult2.Text = dtNum.Rows.Count & " Sonuç Bulundu"

                                End If
                            End If
                        ' Table names other than the three above are ignored.
                        Case Else
                    End Select
                Else
                    ' Reached when the remaining query quota is zero or negative.
                    MessageBox.Show("Günük Sorgulama Limitini Aştınız.", "Hata")
                    Return
                End If
                ' Reached after every handled outcome, including Error, so the user can search
                ' again.
                btnOk2.Enabled = True
            Else
                MessageBox.Show("Lütfen tüm alanları doldurunuz.")
            End If
            Application.DoEvents()
        Catch ex As Exception
            ' Connection failures are recognised by the message text and reported with the
            ' configured server address.
            If ex.Message.Contains("Unable to connect") Then
                Dim siteConfig As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                MessageBox.Show("Sunucuya ile bağlantı kurulamadı. Sunucu Ip Adresi : " + siteConfig.ServerIp, "Bağlantı Başarısız")
            Else
                MessageBox.Show(ex.ToString, "Hata")
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Writes every grid column and row to a new tab-separated UTF-8 text file in the data folder
    ''' beside the executable, then passes its path to Process.Start.
    ''' </summary>
    Private Sub btnExport2_Click(sender As Object, e As System.EventArgs) Handles btnExport2.Click
        ' DoEvents lets pending UI messages run before the export begins. The file name uses
        ' Now.Ticks, so each call gets a new file even though the writer opens in append mode.
        ' Headers cover every column, hidden ones included, which matches the cell arrays. The
        ' data folder must already exist, because StreamWriter does not create directories.
        Application.DoEvents()

        ' Dosya adını oluştur
        Dim filePath As String = $"Sorgu-{Now.Ticks}.txt"

        ' Başlıkları al
        Dim headers As String() = dgResult2.Columns.Cast(Of DataGridViewColumn)().Select(Function(header) header.HeaderText).ToArray()

        ' Tüm satırları al
        Dim rows As IEnumerable(Of String()) = dgResult2.Rows.Cast(Of DataGridViewRow)() _
    .Where(Function(row) Not row.IsNewRow) _
    .[Select](Function(row) Array.ConvertAll(row.Cells.Cast(Of DataGridViewCell)().ToArray(), Function(c) If(c.Value IsNot Nothing, c.Value.ToString(), "")))

        ' Dosyaya yaz
        Using writer As New StreamWriter(Application.StartupPath & "\data\" & filePath, True, Encoding.UTF8)
            ' Başlıkları yaz
            writer.WriteLine(String.Join(vbTab, headers))

            ' Her bir satırı yaz
            For Each row As String() In rows
                ' Each data row becomes one line of cell text joined by tabs, in column order. The
                ' new-row placeholder is skipped, and empty cells are written as empty strings.
                writer.WriteLine(String.Join(vbTab, row))
            Next
        End Using

        ' Dosyayı aç
        Process.Start(Application.StartupPath & "\data\" & filePath)

    End Sub
    ''' <summary>
    ''' Same export as btnExport2, but it writes a semicolon-separated .csv file in the windows-1254
    ''' code page instead of tab-separated UTF-8.
    ''' </summary>
    Private Sub btnExportE2_Click(sender As Object, e As EventArgs) Handles btnExportE2.Click
        ' As with btnExport2, the data folder beside the executable must already exist, and no Try
        ' surrounds the write.
        Application.DoEvents()

        ' Dosya adını oluştur
        Dim filePath As String = $"Sorgu-{Now.Ticks}.csv"

        ' Başlıkları al
        Dim headers As String() = dgResult2.Columns.Cast(Of DataGridViewColumn)().Select(Function(header) header.HeaderText).ToArray()

        ' Tüm satırları al
        Dim rows As IEnumerable(Of String()) = dgResult2.Rows.Cast(Of DataGridViewRow)() _
    .Where(Function(row) Not row.IsNewRow) _
    .[Select](Function(row) Array.ConvertAll(row.Cells.Cast(Of DataGridViewCell)().ToArray(), Function(c) If(c.Value IsNot Nothing, c.Value.ToString(), "")))

        ' Dosyaya yaz
        Using writer As New StreamWriter(Application.StartupPath & "\data\" & filePath, True, Encoding.GetEncoding("windows-1254"))
            ' Başlıkları yaz
            writer.WriteLine(String.Join(";", headers))

            ' Her bir satırı yaz
            For Each row As String() In rows
                ' Cell text is joined with semicolons as it is, with no quoting.
                writer.WriteLine(String.Join(";", row))
            Next
        End Using

        ' Dosyayı aç
        Process.Start(Application.StartupPath & "\data\" & filePath)

    End Sub

    ''' <summary>
    ''' Looks up directory entries by phone number through CheckNumberDt. It follows the same quota,
    ''' earlier-result and repeat-prompt rules as the name lookup, but does not resize the client's
    ''' reply limit.
    ''' </summary>
    Private Sub btnOk3_Click(sender As Object, e As System.EventArgs) Handles btnOk3.Click
        Try
            Application.DoEvents()
            dgResult3.DataSource = Nothing
            lblResult3.Text = ""
            ' Any non-blank text is accepted. Unlike the SMS path, the number is only trimmed, not
            ' cleaned.
            If txtNumber3.Text.Trim() <> "" Then
                btnOk3.Enabled = False
                Dim siteConfig As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                Dim cn As New MySqlConnection("server=" & siteConfig.ServerIp & ";user=asistan;database=phonebook;port=" & siteConfig.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                Dim queryLimitCmd As New MySqlCommand("SELECT QueryLimit-QueryCount FROM CrmUsers where UserId=@UserId", cn)
                queryLimitCmd.Parameters.AddWithValue("@UserId", AgentNumber)

                cn.Open()
                Dim RemainingQueryLimit As Integer = ChkNullToNumber(queryLimitCmd.ExecuteScalar, 0)
                cn.Close()

                If RemainingQueryLimit > 0 Then
                    Dim reQuery As Boolean = False
' Repeats jump back to this label with reQuery True and build a new client.
RePT:               Dim Query118S As New SorguService.SorguService2SoapClient("SorguService2Soap", "https://api.sms-gateway.example/Service.asmx")
                    Dim dtNum As DataTable = Query118S.CheckNumberDt(UserName118, Password118, txtNumber3.Text.Trim(), reQuery, AgentName & "-" & AgentNumber)
                    ' Uses the same table-name outcomes as the name lookup: Error, NewRecords or
                    ' OldRecords.
                    Select Case dtNum.TableName
                        Case "Error"
                            MessageBox.Show(dtNum.ExtendedProperties("Error"))
                        Case "NewRecords"
                            dtNum.Columns.Add(New DataColumn("FullName"))
                            ' ISNULL turns a missing Name or SurName into an empty string, so an
                            ' entry with only one of them still gets a FullName.
                            dtNum.Columns("FullName").Expression = "ISNULL(Name,'') + ' ' + ISNULL(SurName,'')"
                            dtNum.DefaultView.Sort = "Operator,City,District,Number"
                            dgResult3.DataSource = dtNum
                            lblResult3.Text = dtNum.Rows.Count & " Sonuç Bulundu"

                            ' Counts against the same QueryCount as name lookups, and only for
                            ' fresh results.
                            Dim cmd As New MySqlCommand("Update CrmUsers Set QueryCount=(QueryCount+1) Where UserId=@UserId; Update phonebook.CrmUsersStatus Set Query118=Query118+1 Where UserId=@UserId and LogDate=CURDATE();", cn)
                            cmd.Parameters.AddWithValue("@UserId", AgentNumber)
                            cn.Open()
                            cmd.ExecuteNonQuery()
                            cn.Close()

                        Case "OldRecords"
                            If ByPassDays <> "" Then
                                ' Same ByPassDays window as the name lookup; for example, "3"
                                ' shows results up to three days after LastQueryDate without
                                ' asking.
                                If DateTime.ParseExact(CStr(dtNum.ExtendedProperties("LastQueryDate")), "dd.MM.yyyy", CultureInfo.InvariantCulture).AddDays(CType(ByPassDays, Double)) >= DateTime.Now Then
                                    dtNum.Columns.Add(New DataColumn("FullName"))
                                    dtNum.Columns("FullName").Expression = "ISNULL(Name,'') + ' ' + ISNULL(SurName,'')"
                                    dtNum.DefaultView.Sort = "Operator,City,District,Number"
                                    dgResult3.DataSource = dtNum
                                    lblResult3.Text = dtNum.Rows.Count & " Sonuç Bulundu"
                                Else
                                    ' Yes repeats the lookup with reQuery True; No shows the
                                    ' earlier rows.
                                    If MessageBox.Show("Daha önce bu sorguyu " & dtNum.ExtendedProperties("LastQueryDate") & " tarihinde yaptınız. Yeniden sorgulamak istermisiniz?", "Tekrar Sorgulama Onayı", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                                        reQuery = True
                                        GoTo RePT
                                    Else
                                        dtNum.Columns.Add(New DataColumn("FullName"))
                                        dtNum.Columns("FullName").Expression = "ISNULL(Name,'') + ' ' + ISNULL(SurName,'')"
                                        dtNum.DefaultView.Sort = "Operator,City,District,Number"
                                        dgResult3.DataSource = dtNum
                                        lblResult3.Text = dtNum.Rows.Count & " Sonuç Bulundu"
                                    End If
                                End If

                            Else
                                If MessageBox.Show("Daha önce bu sorguyu " & dtNum.ExtendedProperties("LastQueryDate") & " tarihinde yaptınız. Yeniden sorgulamak istermisiniz?", "Tekrar Sorgulama Onayı", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                                    reQuery = True
                                    GoTo RePT
                                Else
                                    dtNum.Columns.Add(New DataColumn("FullName"))
                                    dtNum.Columns("FullName").Expression = "ISNULL(Name,'') + ' ' + ISNULL(SurName,'')"
                                    dtNum.DefaultView.Sort = "Operator,City,District,Number"
                                    dgResult3.DataSource = dtNum
                                    lblResult3.Text = dtNum.Rows.Count & " Sonuç Bulundu"

                                End If
                            End If
                        ' Other table names produce no output.
                        Case Else
                    End Select
                Else
                    MessageBox.Show("Günük Sorgulama Limitini Aştınız.", "Hata")
                    Return
                End If
                ' Turned back on after any of the handled outcomes.
                btnOk3.Enabled = True
            Else
                MessageBox.Show("Lütfen geçerli bir telefon numarası giriniz.")
            End If
            Application.DoEvents()
        Catch ex As Exception
            ' Same connection-failure message as in the other handlers.
            If ex.Message.Contains("Unable to connect") Then
                Dim siteConfig As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                MessageBox.Show("Sunucuya ile bağlantı kurulamadı. Sunucu Ip Adresi : " + siteConfig.ServerIp, "Bağlantı Başarısız")
            Else
                MessageBox.Show(ex.ToString, "Hata")
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Tab-separated UTF-8 export of the number-lookup grid, with the same layout as btnExport2.
    ''' </summary>
    Private Sub btnExport3_Click(sender As Object, e As System.EventArgs) Handles btnExport3.Click
        ' The data folder under the startup path must exist before this runs.
        Application.DoEvents()

        ' Dosya adını oluştur
        Dim filePath As String = $"Sorgu-{Now.Ticks}.txt"

        ' Başlıkları al
        Dim headers As String() = dgResult3.Columns.Cast(Of DataGridViewColumn)().Select(Function(header) header.HeaderText).ToArray()

        ' Tüm satırları al
        Dim rows As IEnumerable(Of String()) = dgResult3.Rows.Cast(Of DataGridViewRow)() _
    .Where(Function(row) Not row.IsNewRow) _
    .[Select](Function(row) Array.ConvertAll(row.Cells.Cast(Of DataGridViewCell)().ToArray(), Function(c) If(c.Value IsNot Nothing, c.Value.ToString(), "")))

        ' Dosyaya yaz
        Using writer As New StreamWriter(Application.StartupPath & "\data\" & filePath, True, Encoding.UTF8)
            ' Başlıkları yaz
            writer.WriteLine(String.Join(vbTab, headers))

            ' Her bir satırı yaz
            For Each row As String() In rows
                ' One line per data row, with cells joined by tabs.
                writer.WriteLine(String.Join(vbTab, row))
            Next
        End Using

        ' Dosyayı aç
        Process.Start(Application.StartupPath & "\data\" & filePath)


    End Sub

    ''' <summary>
    ''' Semicolon-separated windows-1254 export of the number-lookup grid, mirroring btnExportE2.
    ''' </summary>
    Private Sub btnExportE3_Click(sender As Object, e As EventArgs) Handles btnExportE3.Click
        Application.DoEvents()

        ' Dosya adını oluştur
        Dim filePath As String = $"Sorgu-{Now.Ticks}.csv"

        ' Başlıkları al
        Dim headers As String() = dgResult3.Columns.Cast(Of DataGridViewColumn)().Select(Function(header) header.HeaderText).ToArray()

        ' Tüm satırları al
        Dim rows As IEnumerable(Of String()) = dgResult3.Rows.Cast(Of DataGridViewRow)() _
    .Where(Function(row) Not row.IsNewRow) _
    .[Select](Function(row) Array.ConvertAll(row.Cells.Cast(Of DataGridViewCell)().ToArray(), Function(c) If(c.Value IsNot Nothing, c.Value.ToString(), "")))

        ' Dosyaya yaz
        Using writer As New StreamWriter(Application.StartupPath & "\data\" & filePath, True, Encoding.GetEncoding("windows-1254"))
            ' Başlıkları yaz
            writer.WriteLine(String.Join(";", headers))

            ' Her bir satırı yaz
            For Each row As String() In rows
                ' Cell text is joined with semicolons as it is, with no quoting.
                writer.WriteLine(String.Join(";", row))
            Next
        End Using

        ' Dosyayı aç
        Process.Start(Application.StartupPath & "\data\" & filePath)


    End Sub

    ''' <summary>
    ''' Keeps the window title equal to the active tab's caption.
    ''' </summary>
    Private Sub CustomTabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CustomTabControl1.SelectedIndexChanged
        Me.Text = CustomTabControl1.SelectedTab.Text
    End Sub
    ''' <summary>
    ''' Keeps only digits and LF characters, then trims, so "0 (500) 111-22-33" becomes
    ''' "05001112233". CR characters are removed as well, so CRLF-separated input ends up
    ''' LF-separated, which TextBox.Lines still splits into separate numbers.
    ''' </summary>
    Public Function CleanInput(strIn As String) As String
        ' Replace invalid characters with empty string.
        Try
            ' A Nothing argument makes Regex.Replace throw ArgumentNullException, which the Catch
            ' turns into an empty string.
            Return System.Text.RegularExpressions.Regex.Replace(strIn, "[^\d\n]", "").Trim()
        Catch
            Return String.Empty
        End Try
    End Function
    ''' <summary>
    ''' Switches the name tab between the person and organisation layouts. btnOk2 reads the same
    ''' Value to decide whether a surname is required and sent.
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
End Class
