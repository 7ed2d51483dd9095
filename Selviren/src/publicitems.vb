Option Compare Text
Option Infer On

Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Net.Security
Imports System.Reflection
Imports System.Security.Cryptography.X509Certificates
Imports System.Text
Imports System.Text.RegularExpressions
Imports Model.Dto.Config
Imports Model.Servis
Imports MySql.Data.MySqlClient
Imports Serilog

''' <summary>
''' Module fields act as process-wide settings, filled by LoadSettings and read everywhere. Option
''' Compare Text makes every = and &lt;&gt; between strings in this file case-insensitive, for
''' example SmsEncoding = "TR" also matches "tr".
''' </summary>
Module publicitems

    Public _Version As String = Assembly.GetExecutingAssembly().GetName().Version.Major & "." _
     & Assembly.GetExecutingAssembly().GetName().Version.Minor & "." _
     & Assembly.GetExecutingAssembly().GetName().Version.Build

    Public ComputerName As String = ""
    ''' <summary>
    ''' Declared without a type, so the field is Object; it starts out holding the Boolean False.
    ''' </summary>
    Public IsPhoneActive = False

    Public CrmCompanyName As String = "Anonim"
    Public SmsHeader As String = ""
    Public SmsPassword As String = ""
    Public SmsUserName As String = ""
    Public SmsEncoding As String = "TR"

    Public Password118 As String = ""
    Public UserName118 As String = ""

    '-----------------------------------------------------------------------------------------------
    Public TcknProviderId As String = ""
    Public TcknSmsUserName As String = ""
    Public TcknSmsPassword As String = ""
    Public TcknTurkcellCid As String = ""
    Public TcknTurkcellJid As String = ""
    Public TcknVodafoneCid As String = ""
    Public TcknVodafoneJid As String = ""
    Public TcknAveaCid As String = ""
    Public TcknAveaJid As String = ""
    Public TcknTurkcellHeader As String = ""
    Public TcknVodafoneHeader As String = ""
    Public TcknAveaHeader As String = ""
    '-----------------------------------------------------------------------------------------------
    Public GsmByTcPassword As String = ""
    Public GsmByTcUserName As String = ""
    '-----------------------------------------------------------------------------------------------
    Public FormVersion As String = "1"
    Public AgentName As String = ""
    Public AgentNumber As String = ""
    Public AgentPassword As String = ""
    Public AdminTabs As String = ""
    '-----------------------------------------------------------------------------------------------
    Public FileStatusDb As String = ""
    '-----------------------------------------------------------------------------------------------
    Public CrmApplicationPath As String = ""

    ''' <summary>
    ''' These flags are strings "True"/"False", not Booleans, and are compared as text. By default
    ''' only the Start events are on.
    ''' </summary>
    Public CrmIncomingBusyEvent As String = "False"
    Public CrmIncomingCanceledEvent As String = "False"
    Public CrmIncomingEndEvent As String = "False"
    Public CrmIncomingErrorEvent As String = "False"
    Public CrmIncomingRingingEvent As String = "False"
    Public CrmIncomingStartEvent As String = "True"

    Public CrmOutgoingBusyEvent As String = "False"
    Public CrmOutgoingCanceledEvent As String = "False"
    Public CrmOutgoingEndEvent As String = "False"
    Public CrmOutgoingErrorEvent As String = "False"
    Public CrmOutgoingRingingEvent As String = "False"
    Public CrmOutgoingStartEvent As String = "True"
    Public ForceNotes As String = "False"
    Public IsEditor As String = "True"
    Public PromiseAgent As String = "False"
    Public ByPassDays As String = ""
    ''' <summary>
    ''' A module's Sub New runs once, before the first use of any member, so ComputerName is set
    ''' before LogDb reads it.
    ''' </summary>
    Sub New()
        GetIPv4Address()
    End Sub

    ''' <summary>
    ''' When the host has several IPv4 addresses, the last one in the list wins. With none, the
    ''' result is "Ip:(host)". Any failure leaves ComputerName as "".
    ''' </summary>
    Private Sub GetIPv4Address()
        Try
            Dim strIp As String = ""
            Dim strHostName As String = Dns.GetHostName()
            Dim ipEntry As IPHostEntry = Dns.GetHostEntry(strHostName)
            Dim addr As IPAddress() = ipEntry.AddressList
            For Each ip As IPAddress In addr
                If ip.AddressFamily = Sockets.AddressFamily.InterNetwork Then
                    strIp = ip.ToString()
                End If
            Next
            ComputerName = "Ip:" & strIp + "(" + strHostName + ")"
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Only the first row of CrmSettings is read. With no row, or on any error, the fields keep
    ''' their current values. A missing column throws at that read, so the fields before it are
    ''' updated and the ones after it are not.
    ''' </summary>
    Public Sub LoadSettings()
        Try
            Dim uygulamaAyarları As UygulamaConfig = AyarServis.SelvirenAyarlarınıOku()
            Dim cnnDataBase As New MySqlConnection("server=" & uygulamaAyarları.ServerIp & ";user=asistan;database=phonebook;port=" & uygulamaAyarları.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
            Dim sql As String = "SELECT * FROM CrmSettings"
            Dim cmd As New MySqlCommand(sql, cnnDataBase)
            cnnDataBase.Open()
            Dim reader As MySqlDataReader = cmd.ExecuteReader
            If reader.Read = True Then
                ' ChkNullString turns only Nothing/DBNull into the default. An empty string in the
                ' database stays empty.
                CrmCompanyName = ChkNullString(reader("CompanyName"), "Anonim")
                SmsHeader = ChkNullString(reader("SmsHeader"), "")
                SmsPassword = ChkNullString(reader("SmsPassword"), "")
                SmsUserName = ChkNullString(reader("SmsUserName"), "")
                SmsEncoding = ChkNullString(reader("SmsEncoding"), "TR")
                Password118 = ChkNullString(reader("118Password"))
                UserName118 = ChkNullString(reader("118UserName"))
                TcknProviderId = ChkNullString(reader("TcknProviderId"))
                TcknSmsUserName = ChkNullString(reader("TcknSmsUserName"))
                TcknSmsPassword = ChkNullString(reader("TcknSmsPassword"))
                TcknTurkcellCid = ChkNullString(reader("TcknTurkcellCid"))
                TcknTurkcellJid = ChkNullString(reader("TcknTurkcellJid"))
                TcknVodafoneCid = ChkNullString(reader("TcknVodafoneCid"))
                TcknVodafoneJid = ChkNullString(reader("TcknVodafoneJid"))
                TcknAveaCid = ChkNullString(reader("TcknAveaCid"))
                TcknAveaJid = ChkNullString(reader("TcknAveaJid"))
                TcknTurkcellHeader = ChkNullString(reader("TcknTurkcellHeader"))
                TcknVodafoneHeader = ChkNullString(reader("TcknVodafoneHeader"))
                TcknAveaHeader = ChkNullString(reader("TcknAveaHeader"))
                GsmByTcPassword = ChkNullString(reader("GsmByTcPassword"))
                GsmByTcUserName = ChkNullString(reader("GsmByTcUserName"))
                ForceNotes = ChkNullString(reader("ForceNotes"), "False")
            End If
            cnnDataBase.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Serilog is written first, so the entry still reaches Serilog when the database insert fails;
    ''' that failure is swallowed.
    ''' </summary>
    Public Sub LogDb(ByVal LogTitle As String, ByVal LogDetails As String)
        Try
            Log.Information("{LogTitle} {LogDetails}", LogTitle, LogDetails)
            Dim uygulamaAyarları As UygulamaConfig = AyarServis.SelvirenAyarlarınıOku()
            Dim cnnDataBase As New MySqlConnection("server=" & uygulamaAyarları.ServerIp & ";user=asistan;database=phonebook;port=" & uygulamaAyarları.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
            Dim cmd As New MySqlCommand("Insert Into phonebook.Log(LogUser,LogComputer,LogTitle,LogDetails) Values(@LogUser,@LogComputer,@LogTitle,@LogDetails);", cnnDataBase)
            cmd.Parameters.AddWithValue("@LogUser", publicitems.AgentNumber)
            cmd.Parameters.AddWithValue("@LogComputer", publicitems.ComputerName)
            cmd.Parameters.AddWithValue("@LogTitle", LogTitle)
            cmd.Parameters.AddWithValue("@LogDetails", LogDetails)
            cnnDataBase.Open()
            cmd.ExecuteNonQuery()
            cnnDataBase.Close()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Nothing or "" becomes DBNull for use as a query parameter. Any other value goes through
    ''' Convert.ToDateTime with the current culture and throws if it cannot be parsed.
    ''' </summary>
    Public Function ConvertDate(ByVal tarih) As Object
        If tarih Is Nothing Then
            ConvertDate = DBNull.Value
        ElseIf tarih.ToString = "" Then
            ConvertDate = DBNull.Value
        Else
            ConvertDate = Convert.ToDateTime(tarih).ToString("yyyy-MM-dd HH:mm:ss")
        End If
    End Function

    ''' <summary>
    ''' str must not be Nothing. Formats are tried in order and the first match wins. A provider of
    ''' Nothing means the current culture, which also decides the month names for dd-MMM-yyyy and
    ''' the century for dd.MM.yy.
    ''' </summary>
    Public Function ParseDate(str As Object, Optional def As Object = "") As Object
        Dim dateval As DateTime
        If str.ToString.Trim <> "" Then
            ' One Replace only halves runs of spaces, so three spaces become two.
            str = str.ToString.Trim.Replace("  ", " ")
            If DateTime.TryParseExact(str, "dd.MM.yyyy HH:mm:ss", Nothing, DateTimeStyles.None, dateval) Then
                Return dateval.ToString("yyyy-MM-dd HH:mm:ss")
            ElseIf DateTime.TryParseExact(str, "dd.MM.yyyy", Nothing, DateTimeStyles.None, dateval) Then
                Return dateval.ToString("yyyy-MM-dd HH:mm:ss")
            ElseIf DateTime.TryParseExact(str, "d.MM.yyyy", Nothing, DateTimeStyles.None, dateval) Then
                Return dateval.ToString("yyyy-MM-dd HH:mm:ss")
            ElseIf DateTime.TryParseExact(str, "dd.MM.yy", Nothing, DateTimeStyles.None, dateval) Then
                Return dateval.ToString("yyyy-MM-dd HH:mm:ss")
            ElseIf DateTime.TryParseExact(str, "dd-MMM-yyyy", Nothing, DateTimeStyles.None, dateval) Then
                Return dateval.ToString("yyyy-MM-dd HH:mm:ss")
            ElseIf DateTime.TryParseExact(str, "yyyy.MM.dd HH:mm", Nothing, DateTimeStyles.None, dateval) Then
                Return dateval.ToString("yyyy-MM-dd HH:mm:ss")
            Else
                Try
                    ' Last resort for OLE Automation serial numbers such as "45000". This path
                    ' returns a DateTime, not a formatted string, so callers can get either type.
                    Return DateTime.FromOADate(str)
                Catch ex As Exception
                    Return def
                End Try
            End If
        End If
        Return def
    End Function

    Public Function ChkNullString(ByVal obj As Object, Optional ByVal [default] As String = "") As String
        Try
            If obj Is Nothing Then
                Return [default]
            End If

            If IsDBNull(obj) = True Then
                Return [default]
            End If

            Return obj.ToString
        Catch ex As Exception
            Return [default]
        End Try
    End Function

    Public Function ChkOnlyNumbers(ByVal expr As String, Optional ByVal [default] As String = "") As String
        Try
            If expr Is Nothing Then
                Return [default]
            End If

            ' Splitting on non-digits and joining drops every non-digit, e.g. "a1-b2 3" gives
            ' "123".
            Return String.Join(Nothing, Regex.Split(expr, "[^\d]"))
        Catch ex As Exception
            Return [default]
        End Try
    End Function

    ''' <summary>
    ''' Unlike ChkNullString, an empty string also yields the default.
    ''' </summary>
    Public Function ChkNullEmptyString(ByVal obj As Object, Optional ByVal [default] As String = "") As String
        Try
            If obj Is Nothing Then
                Return [default]
            End If

            If IsDBNull(obj) = True Then
                Return [default]
            End If

            If obj.ToString = "" Then
                Return [default]
            End If

            Return obj.ToString
        Catch ex As Exception
            Return [default]
        End Try
    End Function

    ''' <summary>
    ''' DBNull cannot convert to String, so it ends in the Catch and yields the default.
    ''' </summary>
    Public Function ChkEmptyString(ByVal obj As Object, Optional ByVal [default] As String = "") As String
        Try
            If obj Is Nothing Then
                Return [default]
            End If


            Return obj
        Catch ex As Exception
            Return [default]
        End Try
    End Function

    ''' <summary>
    ''' Nothing gives False whatever the default is. Only "true" in any case, or "1", gives True;
    ''' any other value gives False, not the default.
    ''' </summary>
    Public Function ChkNullBoolean(ByVal obj As Object, Optional ByVal [default] As Boolean = False) As Boolean
        Try
            If IsDBNull(obj) = True Then
                Return [default]
            End If

            If obj IsNot Nothing Then
                If obj.ToString.ToLower = "true" Or obj.ToString = "1" Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If
        Catch ex As Exception
            Return [default]
        End Try
    End Function

    Public Function ChkNullDate(ByVal obj As Object, ByVal [default] As Object) As Date
        Try
            If IsDate(obj) = True Then
                ' This matches Date.MinValue only when the current culture formats dates as
                ' dd.MM.yyyy HH:mm:ss.
                If obj.ToString = "01.01.0001 00:00:00" = False Then
                    Return obj
                Else
                    Return [default]
                End If
            Else
                Return [default]
            End If
        Catch ex As Exception
            Return [default]
        End Try
    End Function

    ''' <summary>
    ''' Nothing for a Date is Date.MinValue, so callers get MinValue for every missing, invalid or
    ''' minimum input.
    ''' </summary>
    Public Function ChkNullDate(ByVal obj As Object) As Date
        Try
            If IsDate(obj) = True Then
                If obj.ToString = "01.01.0001 00:00:00" = False Then
                    Return obj
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' The value is returned unconverted: "12" stays a String and a Long stays a Long. Assigning it
    ''' to an Integer narrows it and throws when it exceeds Int32.
    ''' </summary>
    Public Function ChkNullToNumber(ByVal obj As Object, Optional ByVal [default] As Object = 0) As Object
        Try
            If obj Is Nothing Then
                Return [default]
            End If

            If IsNumeric(obj) = True Then
                Return obj
            Else
                Return [default]
            End If
        Catch ex As Exception
            Return [default]
        End Try
    End Function
    Public Function ChkNullToDecimal(ByVal obj As Object, Optional ByVal [default] As Decimal = 0) As Decimal
        Try
            If obj Is Nothing Then
                Return [default]
            End If

            If IsNumeric(obj) = True Then
                Return obj
            Else
                Return [default]
            End If
        Catch ex As Exception
            Return [default]
        End Try
    End Function

    Public Function ChkNothingAndDbnull(ByVal obj As Object, Optional ByVal [default] As String = "") As String
        Try
            If Not obj Is Nothing Then
                If obj IsNot DBNull.Value Then
                    ' CR-LF and tabs are removed, not replaced, so "ab" & vbCrLf & "cd" becomes
                    ' "abcd". ChkNothing puts a space there instead.
                    Return obj.ToString.Replace(vbCrLf, "").Replace(vbTab, "").Trim
                Else
                    Return [default]
                End If
            Else
                Return [default]
            End If
        Catch ex As Exception
            Return [default]
        End Try
    End Function
    Public Function ChkNothing(ByVal obj As Object, ByVal [default] As Object) As Object
        Try
            If Not obj Is Nothing Then
                ' DBNull.ToString is "", so DBNull gives "" here, not the default.
                Return obj.ToString.Replace(vbCrLf, " ").Replace(vbTab, " ").Trim
            Else
                Return [default]
            End If
        Catch ex As Exception
            Return [default]
        End Try
    End Function
    Public Function ChkNothingString(ByVal obj As Object, ByVal [default] As Object) As Object
        Try
            If Not obj Is Nothing Then
                ' DBNull passes through unchanged.
                Return obj
            Else
                Return [default]
            End If
        Catch ex As Exception
            Return [default]
        End Try
    End Function
    ''' <summary>
    ''' Order: exact dd.MM.yyyy in the current culture, then an OLE Automation serial, then CDate's
    ''' general parsing. The first success wins.
    ''' </summary>
    Public Function ChkNothingDatex(ByVal obj As Object, ByVal [default] As Object) As Object
        Try
            If Not obj Is Nothing Then
                If IsDBNull(obj) = False Then
                    Try
                        Return DateTime.ParseExact(obj, "dd.MM.yyyy", CultureInfo.CurrentCulture, DateTimeStyles.None)
                    Catch ex As Exception
                        Try
                            Return DateTime.FromOADate(obj)
                        Catch ex2 As Exception
                            Try
                                If obj IsNot Nothing Then
                                    If obj.ToString <> "" Then
                                        Return CDate(obj.ToString)
                                    Else
                                        Return [default]
                                    End If
                                Else
                                    Return [default]
                                End If
                            Catch ex3 As Exception
                                Return [default]
                            End Try
                        End Try
                    End Try
                Else
                    Return [default]
                End If
            Else
                Return [default]
            End If
        Catch ex As Exception
            Return [default]
        End Try
    End Function
    ''' <summary>
    ''' Encoding.Default is the system ANSI code page. Every line ends in CR-LF, plus one extra for
    ''' the final Nothing read, so "a" LF "b" becomes "a" CrLf "b" CrLf CrLf. An empty file gives
    ''' one CrLf, and a read failure gives "".
    ''' </summary>
    Public Function ReadFile(ByVal location As String) As String
        Try
            Dim objReader As New StreamReader(location, Encoding.Default)
            Dim sLine As String
            Dim EndLine As New StringBuilder
            Do
                sLine = objReader.ReadLine()
                EndLine.Append(sLine)
                EndLine.Append(vbCrLf)
            Loop Until sLine Is Nothing
            objReader.Close()

            Return EndLine.ToString
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Unlike ReadFile, line endings are kept as stored and nothing is appended.
    ''' </summary>
    Public Function ReadFile2(ByVal location As String) As String
        Try
            Dim objReader As New StreamReader(location, Encoding.Default)
            Dim Text = objReader.ReadToEnd()
            objReader.Close()

            Return Text
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Exceptions reach the caller. A missing group is created, so a non-empty result is always an
    ''' existing or new id.
    ''' </summary>
    Public Function GetGroupId(ByVal GroupName As String) As Integer
        Dim uygulamaAyarları As UygulamaConfig = AyarServis.SelvirenAyarlarınıOku()
        Dim cnnDataBase As New MySqlConnection("server=" & uygulamaAyarları.ServerIp & ";user=asistan;database=phonebook;port=" & uygulamaAyarları.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
        Dim cmd As New MySqlCommand("Select GroupId From Groups Where GroupName=@GroupName", cnnDataBase)
        ' The cut applies to both the lookup and the insert, so a longer name finds the group
        ' created from its first 45 characters.
        If GroupName.Length > 45 Then
            GroupName = GroupName.Substring(0, 45)
        End If
        cmd.Parameters.AddWithValue("@GroupName", GroupName)
        cnnDataBase.Open()
        Dim GroupId As Integer = ChkNullToNumber(cmd.ExecuteScalar, 0)
        If GroupId = 0 Then
            ' LAST_INSERT_ID is per connection in MySQL, so it must run on the same connection as
            ' the insert.
            Dim insertCmd As New MySqlCommand("Insert Into Groups(GroupName) Values(@GroupName); Select LAST_INSERT_ID();", cnnDataBase)
            insertCmd.Parameters.AddWithValue("@GroupName", GroupName)
            GroupId = ChkNullToNumber(insertCmd.ExecuteScalar, 0)
        End If
        cnnDataBase.Close()
        Return GroupId
    End Function

    ''' <summary>
    ''' Returns 0 when no customer matches; no record is created here. Exceptions reach the caller.
    ''' </summary>
    Public Function GetRecordId(ByVal GroupId As Integer, ByVal FileNo As String) As Integer
        Dim uygulamaAyarları As UygulamaConfig = AyarServis.SelvirenAyarlarınıOku()
        Dim cnnDataBase As New MySqlConnection("server=" & uygulamaAyarları.ServerIp & ";user=asistan;database=phonebook;port=" & uygulamaAyarları.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
        Dim cmd As New MySqlCommand("Select RecId From Customers Where GroupId=@GroupId and FileNo=@FileNo", cnnDataBase)
        cmd.Parameters.AddWithValue("@GroupId", GroupId)
        cmd.Parameters.AddWithValue("@FileNo", FileNo)
        cnnDataBase.Open()
        Dim RecordId As Integer = ChkNullToNumber(cmd.ExecuteScalar, 0)
        cnnDataBase.Close()
        Return RecordId
    End Function
    Public Function ReadWebPage(ByVal url As String) As String
        ' ServicePointManager settings are process-wide and apply to every later HTTPS request.
        ServicePointManager.ServerCertificateValidationCallback = New RemoteCertificateValidationCallback(AddressOf ValidateCertificate)
        Try
            Dim request As HttpWebRequest = DirectCast(WebRequest.Create(url), HttpWebRequest)

            Using response As HttpWebResponse = DirectCast(request.GetResponse(), HttpWebResponse)
            Dim sr As StreamReader = New StreamReader(response.GetResponseStream())
            Return sr.ReadToEnd()
            End Using
        Catch ex As Exception
            ' Any failure gives "", whereas the overload with credentials returns "error".
            Return ""
        End Try
    End Function
    Public Function ReadWebPage(ByVal url As String, username As String, password As String) As String
        ' Process-wide: from here on, requests in this process may use TLS 1.0, 1.1 or 1.2.
        System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12 Or
            System.Net.SecurityProtocolType.Tls11 Or
            System.Net.SecurityProtocolType.Tls
        ServicePointManager.ServerCertificateValidationCallback = New RemoteCertificateValidationCallback(AddressOf ValidateCertificate)
        Try
            Dim request As HttpWebRequest = DirectCast(WebRequest.Create(url), HttpWebRequest)

            ' Setting the header directly sends credentials on the first request instead of
            ' waiting for a 401 challenge, as request.Credentials would.
            SetBasicAuthHeader(request, username, password)

            Using response As HttpWebResponse = DirectCast(request.GetResponse(), HttpWebResponse)
            Dim sr As StreamReader = New StreamReader(response.GetResponseStream())
            Dim cevap = sr.ReadToEnd()
            ' The full response body is logged.
            Log.Information("ReadWebPage {url} {cevap}", url, cevap)
            Return cevap
            End Using
        Catch ex As Exception
            Log.Error(ex, "ReadWebPage")
            Return "error"
        End Try
    End Function
    Private Sub SetBasicAuthHeader(ByVal request As WebRequest,
                                   ByVal userName As String,
                                   ByVal userPassword As String)
        ' Convert.ToString(Nothing) is "", so a missing name or password is sent empty. Example:
        ' "u:p" encodes to "dTpw". Non-ASCII characters use the ANSI code page.
        Dim authInfo As String = Convert.ToString(userName) & ":" & Convert.ToString(userPassword)
        authInfo = Convert.ToBase64String(Encoding.Default.GetBytes(authInfo))
        request.Headers("Authorization") = "Basic " + authInfo
    End Sub


    Private Function ValidateCertificate(sender As Object, certificate As X509Certificate, chain As X509Chain, sslPolicyErrors As SslPolicyErrors) As Boolean
        ' Accepts a certificate only when there are no policy errors at all.
        Return sslPolicyErrors = SslPolicyErrors.None
    End Function

    ''' <summary>
    ''' String.Replace is ordinal, so each case is listed separately. Dotless ı becomes i and dotted
    ''' İ becomes I.
    ''' </summary>
    Public Function Turkce(ByVal str As String) As String
        str = str.Replace("Ğ", "G")
        str = str.Replace("Ü", "U")
        str = str.Replace("Ş", "S")
        str = str.Replace("İ", "I")
        str = str.Replace("Ö", "O")
        str = str.Replace("Ç", "C")

        str = str.Replace("ğ", "g")
        str = str.Replace("ü", "u")
        str = str.Replace("ş", "s")
        str = str.Replace("ı", "i")
        str = str.Replace("ö", "o")
        str = str.Replace("ç", "c")
        Return str
    End Function

    ''' <summary>
    ''' DBNull passes through, and Nothing gives "". Only word characters, whitespace, parentheses
    ''' and hyphens survive, then whitespace runs collapse, e.g. "A.B  (C)" becomes "AB (C)".
    ''' </summary>
    Public Function CleanNameInput(ByVal obj) As Object
        If obj IsNot DBNull.Value Then
            Try
                Return Regex.Replace(
                    Regex.Replace(obj.ToString.Trim().Replace(vbCrLf, " ").Replace(vbCrLf, " ").Replace(vbLf, " "), "[^\w\s( )-]", ""),
                     "\s{2,}",
                     " ").Trim()
            Catch ex As Exception
                Return String.Empty
            End Try
        Else
            Return DBNull.Value
        End If
    End Function
    Public Function CleanPhoneInput(ByVal obj As Object) As Object
        If obj IsNot DBNull.Value Then
            Try
                Dim newPhoneNumber As String
                newPhoneNumber = Regex.Replace(obj.ToString, "[^\d]", "").Trim()
                ' The loop order matters. "09012" loses one char per pass to "9012", then the 90
                ' loop gives "012". A leading 90 country code thus ends up as a leading 0.
                While newPhoneNumber.StartsWith("09")
                    newPhoneNumber = newPhoneNumber.Remove(0, 1)
                End While
                While newPhoneNumber.StartsWith("90")
                    newPhoneNumber = newPhoneNumber.Remove(0, 1)
                End While
                While newPhoneNumber.StartsWith("00")
                    newPhoneNumber = newPhoneNumber.Remove(0, 1)
                End While
                Return newPhoneNumber
            Catch ex As Exception
                Return String.Empty
            End Try
        Else
            Return DBNull.Value
        End If
    End Function

    Public Function CleanPhoneString(ByVal obj As String) As String
        ' Under VB rules Nothing equals "", so Nothing returns "". Unlike CleanPhoneInput, no
        ' prefixes are stripped.
        If obj <> "" Then
            Try
                Return Regex.Replace(obj.ToString, "[^\d]", "").Trim()
            Catch ex As Exception
                Return ""
            End Try
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Message must not be Nothing. In TR mode ğ, ş and ç in either case, plus ı and İ, count
    ''' twice; ü and ö count once. Example: 148 chars including 3 ş gives 151, and 151/150 rounds up
    ''' to 2 credits. An empty message costs 0.
    ''' </summary>
    Public Function CountMessageCredit(Message As String) As Integer
        If SmsEncoding = "TR" Then
            Dim trchars = CountChars(Message.ToLower, "ğ") + CountChars(Message.ToLower, "ş") + CountChars(Message.ToLower, "ç") + CountChars(Message, "ı") + CountChars(Message, "İ")
            Return CInt(Math.Ceiling((Message.Length + trchars) / 150))
        Else
            Return CInt(Math.Ceiling(Message.Length / 155))
        End If
    End Function

    ''' <summary>
    ''' Uses the same weighting as CountMessageCredit, so change both together.
    ''' </summary>
    Public Function CountMessageLen(Message As String) As Integer
        If SmsEncoding = "TR" Then
            Dim trchars = CountChars(Message.ToLower, "ğ") + CountChars(Message.ToLower, "ş") + CountChars(Message.ToLower, "ç") + CountChars(Message, "ı") + CountChars(Message, "İ")
            Return Message.Length + trchars
        Else
            Return Message.Length
        End If
    End Function

    ''' <summary>
    ''' Counts occurrences only for a one-character delim, e.g. "aşş" with "ş" gives 3 - 1 = 2.
    ''' The match is exact, so under Option Compare Text a plain i or I is not taken for İ or ı.
    ''' </summary>
    Private Function CountChars(ByVal value As String, ByVal delim As String) As Integer
        Return Len(value) - Len(Replace(value, delim, "", 1, -1, CompareMethod.Binary))
    End Function

End Module
