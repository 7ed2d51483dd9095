Option Compare Text

Imports System.IO
Imports System.Net
Imports System.Xml
Imports MySql.Data.MySqlClient

Partial Public Class frmMain
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Grid for the 118 list. Fill118Customers binds it, and the row count of its first view
    ''' decides whether btnDo118 is enabled.
    ''' </summary>
    Private WithEvents dg118 As DevExpress.XtraGrid.GridControl
    ''' <summary>
    ''' Status text for the TCKN send run. DoTckn writes to it only through UpdateTcknLabel, which
    ''' moves the write onto the UI thread when needed.
    ''' </summary>
    Friend WithEvents lblTcknStatus As Label

    ''' <summary>
    ''' Walks every row of dTckn, which must supply Message, TcNo, RecId and FileAccount columns,
    ''' and sends one message per row to up to three operators. It then writes a CustomerNotes row
    ''' and stamps LastTcknSmsDate when at least one operator returned a message id. Any exception
    ''' leaves the loop at once, logs the error and shows "Bağlantı Hatası". Rows handled before the
    ''' failure keep their notes.
    ''' </summary>
    Private Sub DoTckn()
        Try
            Dim row As DataRow
            Dim counter As Integer = 0
            ' Rows are taken in table order. Each row is sent, recorded and stamped before the
            ' next one starts.
            For Each row In dTckn.Rows
                counter += 1
                ' Progress counts from 1. The third row of ten shows "Gönderiliyor 3/10".
                UpdateTcknLabel("Gönderiliyor " & counter & "/" & dTckn.Rows.Count)
                Application.DoEvents()
                ' A provider id of 1 takes the HTTP XML path with its credit checks. Any other
                ' value takes the SOAP path in the Else branch, which never stops for credit.
                If publicItems.TcknProviderId = 1 Then
                    ' BARABUT OLAN YENİİİİ SERVİSİİİİİ.
                    Dim stcknMessageTurkcell = ""
                    ' A later operator out of credit still lets the note below record what was sent.
                    Dim krediBitti As Boolean = False
                    ' An empty header skips this operator. Its id then stays "" and does not count
                    ' toward writing a note.
                    If publicItems.TcknTurkcellHeader <> "" Then

                        Dim turkcellXml As String = String.Empty
                        ' The body is built by string concatenation. Header, message and TcNo go
                        ' through SecurityElement.Escape, so &, <, >, quotes and apostrophes
                        ' become XML entities.
                        turkcellXml += ("<Submit xmlns:i=""http://www.w3.org/2001/XMLSchema-instance"" xmlns=""TckApi"">")
                        turkcellXml += ("<Credential>")
                        ' Elements inside Submit appear in alphabetical order, matching the
                        ' default member order of DataContract serialization.
                        turkcellXml = turkcellXml & "<Password>" & publicItems.TcknSmsPassword & "</Password>"
                        turkcellXml = turkcellXml & "<Username>" & publicItems.TcknSmsUserName & "</Username>"
                        turkcellXml += ("</Credential>")
                        turkcellXml = turkcellXml & "<From>" & System.Security.SecurityElement.Escape(publicItems.TcknTurkcellHeader) & "</From>"
                        turkcellXml = turkcellXml & "<Message>" & System.Security.SecurityElement.Escape(CStr(row("Message"))) & "</Message>"
                        turkcellXml += ("<Note></Note>")
                        turkcellXml += ("<Operator>Turkcell</Operator>")
                        ' i:nil marks the schedule as a null value rather than an empty date.
                        turkcellXml += ("<ScheduledDeliveryTime i:nil=""true"" />")
                        ' To is a string array in the DataContract arrays namespace. Only one
                        ' entry is written, the row's TcNo.
                        turkcellXml += ("<To xmlns:d2p1=""http://schemas.microsoft.com/2003/10/Serialization/Arrays"">")
                        turkcellXml = turkcellXml & "<d2p1:string>" & System.Security.SecurityElement.Escape(CStr(row("TcNo"))) & "</d2p1:string>"
                        turkcellXml += ("</To>")
                        turkcellXml += ("</Submit>")
                        Dim sXmlRetun As String = ""
                        ' Each operator gets its own synchronous POST, so the calling thread
                        ' blocks until that operator replies.
                        Dim tcknrequest = CType(WebRequest.Create("https://tckn.barabut.com/xml/syncreply/Submit"), HttpWebRequest)
                        tcknrequest.Method = "POST"
                        tcknrequest.ContentType = "application/xml"
                        ' StreamWriter writes UTF-8 by default. Closing it ends the request body,
                        ' which must be complete before GetResponse is called.
                        Dim tw = New StreamWriter(tcknrequest.GetRequestStream())
                        tw.Write(turkcellXml)
                        tw.Flush()
                        tw.Close()
                        ' GetResponse throws a WebException for an HTTP error status. That jumps
                        ' to the outer Catch and ends the whole run.
                        Dim tresponse As HttpWebResponse = CType(tcknrequest.GetResponse(), HttpWebResponse)
                        Dim tr = New StreamReader(tresponse.GetResponseStream())
                        sXmlRetun += tr.ReadToEnd()
                        tresponse.Close()
                        ' Removing these exact namespace declarations lets plain XPath such as
                        ' //Status/Description match without a namespace manager. The match
                        ' depends on the reply using this exact attribute text and order.
                        sXmlRetun = sXmlRetun.Replace(" xmlns:i=""http://www.w3.org/2001/XMLSchema-instance"" xmlns=""TckApi""", "")
                        Dim TXmlRetunXmlDocument As New XmlDocument()
                        TXmlRetunXmlDocument.InnerXml = sXmlRetun
                        ' If the reply has no Status/Description node, SelectSingleNode returns
                        ' Nothing and reading InnerText throws, which ends the run in the outer
                        ' Catch.
                        Dim tXmlRetunStatusNode As XmlNode = TXmlRetunXmlDocument.SelectSingleNode("//Status/Description")
                        ' Under Option Compare Text this "=" ignores case, so "ok" also counts as
                        ' success. The Contains check below is still case-sensitive.
                        If tXmlRetunStatusNode.InnerText = "OK" Then
                            ' A non-empty MessageId marks this operator as sent for the note. It
                            ' is later stored in TmsgId.
                            stcknMessageTurkcell = TXmlRetunXmlDocument.SelectSingleNode("//Response/MessageId").InnerText
                        Else
                            ' Any other error description is passed over silently. The id stays ""
                            ' and the next operator is still tried.
                            If tXmlRetunStatusNode.InnerText.Contains("Payment Required") Then
                                UpdateTcknLabel("Yetersiz Kredi.")
                                ' Exit Sub skips the rest of the loop and the Clear below. This
                                ' row gets no note, later rows are not sent, and the label keeps
                                ' "Yetersiz Kredi.".
                                Exit Sub
                            End If
                        End If
                    End If
                    Dim stcknMessageVodafone = ""
                    ' Same request as the first operator except for From and Operator. The reply
                    ' is handled the same way except when credit runs out.
                    If publicItems.TcknVodafoneHeader <> "" Then

                        Dim vodafoneXml As String = String.Empty
                        vodafoneXml += ("<Submit xmlns:i=""http://www.w3.org/2001/XMLSchema-instance"" xmlns=""TckApi"">")
                        vodafoneXml += ("<Credential>")
                        vodafoneXml = vodafoneXml & "<Password>" & publicItems.TcknSmsPassword & "</Password>"
                        vodafoneXml = vodafoneXml & "<Username>" & publicItems.TcknSmsUserName & "</Username>"
                        vodafoneXml += ("</Credential>")
                        vodafoneXml = vodafoneXml & "<From>" & System.Security.SecurityElement.Escape(publicItems.TcknVodafoneHeader) & "</From>"
                        vodafoneXml = vodafoneXml & "<Message>" & System.Security.SecurityElement.Escape(CStr(row("Message"))) & "</Message>"
                        vodafoneXml += ("<Note></Note>")
                        vodafoneXml += ("<Operator>Vodafone</Operator>")
                        vodafoneXml += ("<ScheduledDeliveryTime i:nil=""true"" />")
                        vodafoneXml += ("<To xmlns:d2p1=""http://schemas.microsoft.com/2003/10/Serialization/Arrays"">")
                        vodafoneXml = vodafoneXml & "<d2p1:string>" & System.Security.SecurityElement.Escape(CStr(row("TcNo"))) & "</d2p1:string>"
                        vodafoneXml += ("</To>")
                        vodafoneXml += ("</Submit>")
                        Dim sXmlRetun As String = ""
                        Dim tcknrequest = CType(WebRequest.Create("https://tckn.barabut.com/xml/syncreply/Submit"), HttpWebRequest)
                        tcknrequest.Method = "POST"
                        tcknrequest.ContentType = "application/xml"
                        Dim tw = New StreamWriter(tcknrequest.GetRequestStream())
                        tw.Write(vodafoneXml)
                        tw.Flush()
                        tw.Close()
                        Dim tresponse As HttpWebResponse = CType(tcknrequest.GetResponse(), HttpWebResponse)
                        Dim tr = New StreamReader(tresponse.GetResponseStream())
                        sXmlRetun += tr.ReadToEnd()
                        tresponse.Close()
                        sXmlRetun = sXmlRetun.Replace(" xmlns:i=""http://www.w3.org/2001/XMLSchema-instance"" xmlns=""TckApi""", "")
                        Dim TXmlRetunXmlDocument As New XmlDocument()
                        TXmlRetunXmlDocument.InnerXml = sXmlRetun
                        Dim tXmlRetunStatusNode As XmlNode = TXmlRetunXmlDocument.SelectSingleNode("//Status/Description")
                        If tXmlRetunStatusNode.InnerText = "OK" Then
                            stcknMessageVodafone = TXmlRetunXmlDocument.SelectSingleNode("//Response/MessageId").InnerText
                        Else

                            ' Here running out of credit only sets krediBitti. The note block
                            ' still runs for this row, so an id already returned by the first
                            ' operator is recorded.
                            If tXmlRetunStatusNode.InnerText.Contains("Payment Required") Then
                                UpdateTcknLabel("Yetersiz Kredi.")
                                krediBitti = True
                            End If
                        End If
                    End If

                    Dim stcknMessageAvea = ""
                    ' When the second operator ran out of credit, the third is not tried for this
                    ' row.
                    If publicItems.TcknAveaHeader <> "" AndAlso Not krediBitti Then

                        Dim aveaXml As String = String.Empty
                        aveaXml += ("<Submit xmlns:i=""http://www.w3.org/2001/XMLSchema-instance"" xmlns=""TckApi"">")
                        aveaXml += ("<Credential>")
                        aveaXml = aveaXml & "<Password>" & publicItems.TcknSmsPassword & "</Password>"
                        aveaXml = aveaXml & "<Username>" & publicItems.TcknSmsUserName & "</Username>"
                        aveaXml += ("</Credential>")
                        aveaXml = aveaXml & "<From>" & System.Security.SecurityElement.Escape(publicItems.TcknAveaHeader) & "</From>"
                        aveaXml = aveaXml & "<Message>" & System.Security.SecurityElement.Escape(CStr(row("Message"))) & "</Message>"
                        aveaXml += ("<Note></Note>")
                        aveaXml += ("<Operator>Avea</Operator>")
                        aveaXml += ("<ScheduledDeliveryTime i:nil=""true"" />")
                        aveaXml += ("<To xmlns:d2p1=""http://schemas.microsoft.com/2003/10/Serialization/Arrays"">")
                        aveaXml = aveaXml & "<d2p1:string>" & System.Security.SecurityElement.Escape(CStr(row("TcNo"))) & "</d2p1:string>"
                        aveaXml += ("</To>")
                        aveaXml += ("</Submit>")
                        Dim sXmlRetun As String = ""
                        Dim tcknrequest = CType(WebRequest.Create("https://tckn.barabut.com/xml/syncreply/Submit"), HttpWebRequest)
                        tcknrequest.Method = "POST"
                        tcknrequest.ContentType = "application/xml"
                        Dim tw = New StreamWriter(tcknrequest.GetRequestStream())
                        tw.Write(aveaXml)
                        tw.Flush()
                        tw.Close()
                        Dim tresponse As HttpWebResponse = CType(tcknrequest.GetResponse(), HttpWebResponse)
                        Dim tr = New StreamReader(tresponse.GetResponseStream())
                        sXmlRetun += tr.ReadToEnd()
                        tresponse.Close()
                        sXmlRetun = sXmlRetun.Replace(" xmlns:i=""http://www.w3.org/2001/XMLSchema-instance"" xmlns=""TckApi""", "")
                        Dim TXmlRetunXmlDocument As New XmlDocument()
                        TXmlRetunXmlDocument.InnerXml = sXmlRetun
                        Dim tXmlRetunStatusNode As XmlNode = TXmlRetunXmlDocument.SelectSingleNode("//Status/Description")
                        If tXmlRetunStatusNode.InnerText = "OK" Then
                            stcknMessageAvea = TXmlRetunXmlDocument.SelectSingleNode("//Response/MessageId").InnerText
                        Else

                            If tXmlRetunStatusNode.InnerText.Contains("Payment Required") Then
                                UpdateTcknLabel("Yetersiz Kredi.")
                                krediBitti = True
                            End If
                        End If
                    End If
                    ' Or evaluates all three tests, and any non-empty id triggers the note. For
                    ' example, if the first operator returns an id, the second fails with a
                    ' non-credit error and the third header is empty, the note gets TmsgId=id,
                    ' VmsgId="" and AmsgId="".
                    If stcknMessageTurkcell <> "" Or stcknMessageVodafone <> "" Or stcknMessageAvea <> "" Then
                        'noteleri ekle.
                        Dim uygulamaAyar = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                        ' Settings are read and a new connection is built for every row that gets
                        ' a note. The connection uses a latin5 character set and a 60-second
                        ' connect timeout.
                        Dim mysqlconnection2 = New MySqlConnection("server=" & uygulamaAyar.ServerIp & ";user=asistan;database=phonebook;port=" & uygulamaAyar.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                        ' IsPhoneCall=1 and NoteType=3 are literal values in the SQL. TProviderId
                        ' stores which provider path sent the message.
                        Dim insertNoteCmd = New MySqlCommand("INSERT INTO CustomerNotes(CustomerId,FileAccount,Agent,AgentNumber,Note,Phone,IsPhoneCall,NoteType,TmsgId,VmsgId,AmsgId,TProviderId) Values(@CustomerId,@FileAccount,@Agent,@AgentNumber,@Note,@Phone,1,3,@TmsgId,@VmsgId,@AmsgId,@TProviderId)", mysqlconnection2)
                        insertNoteCmd.Parameters.AddWithValue("@CustomerId", row("RecId"))
                        insertNoteCmd.Parameters.AddWithValue("@FileAccount", row("FileAccount"))
                        insertNoteCmd.Parameters.AddWithValue("@Agent", publicItems.AgentName)
                        insertNoteCmd.Parameters.AddWithValue("@AgentNumber", publicItems.AgentNumber)
                        ' The note puts the TcNo and the message on separate lines. The log calls
                        ' below repeat the same text.
                        insertNoteCmd.Parameters.AddWithValue("@Note", "SMS Gönderildi - TCKN : " & row("TcNo") & " " & vbNewLine & row("Message"))
                        ' On this path the Phone column receives the TcNo, not a phone number.
                        insertNoteCmd.Parameters.AddWithValue("@Phone", row("TcNo"))
                        insertNoteCmd.Parameters.AddWithValue("@TmsgId", stcknMessageTurkcell)
                        insertNoteCmd.Parameters.AddWithValue("@VmsgId", stcknMessageVodafone)
                        insertNoteCmd.Parameters.AddWithValue("@AmsgId", stcknMessageAvea)
                        insertNoteCmd.Parameters.AddWithValue("@TProviderId", publicItems.TcknProviderId)
                        ' One log entry is written before the insert and one after it. A log with
                        ' only the first entry therefore points to an insert that did not finish.
                        Serilog.Log.Information("Tckn Sms gönderildi not ekleniyor  3009 {CustomerId} {FileAccount} {Agent} {AgentNumber} {Note} {Phone} {TmsgId} {VmsgId} {AmsgId} {TProviderId}", row("RecId"), row("FileAccount"), publicItems.AgentName, publicItems.AgentNumber, "SMS Gönderildi - TCKN : " & row("TcNo") & " " & vbNewLine & row("Message"), row("TcNo"), stcknMessageTurkcell, stcknMessageVodafone, stcknMessageAvea, publicItems.TcknProviderId)
                        ' The connection is opened and closed around each command. If the insert
                        ' throws, the SMS has already gone out but the row has no note, and the
                        ' outer Catch ends the run.
                        mysqlconnection2.Open()
                        insertNoteCmd.ExecuteNonQuery()
                        mysqlconnection2.Close()
                        Serilog.Log.Information("Tckn Sms gönderildi not eklendi  3009 {CustomerId} {FileAccount} {Agent} {AgentNumber} {Note} {Phone} {TmsgId} {VmsgId} {AmsgId} {TProviderId}", row("RecId"), row("FileAccount"), publicItems.AgentName, publicItems.AgentNumber, "SMS Gönderildi - TCKN : " & row("TcNo") & " " & vbNewLine & row("Message"), row("TcNo"), stcknMessageTurkcell, stcknMessageVodafone, stcknMessageAvea, publicItems.TcknProviderId)

                        ' NOW() uses the database server's clock. The stamp is written only after
                        ' the note insert has succeeded.
                        Dim updateSql = "Update Customers Set LastTcknSmsDate=NOW() Where RecId=@RecId"
                        Dim updateDateCmd = New MySqlCommand(updateSql, mysqlconnection2)
                        updateDateCmd.Parameters.AddWithValue("@RecId", row("RecId"))
                        mysqlconnection2.Open()
                        updateDateCmd.ExecuteNonQuery()
                        mysqlconnection2.Close()
                    End If
                    ' Once the loop has recorded what did go out, running out of credit on the
                    ' second or third operator stops the whole run. dTckn is left uncleared.
                    If krediBitti Then Exit Sub
                Else
                    ' A new SOAP client is made for every row. It uses the "ServiceSoap" endpoint
                    ' configuration with the address given here.
                    Dim ws As New Selviren.TcSms.ServiceSoapClient("ServiceSoap", "https://api2.smartmessage-engage.com/Service.asmx")
                    Dim stcknMessageId = ""
                    ' An empty JID skips this operator, just as an empty header does on the other
                    ' path.
                    If publicItems.TcknTurkcellJid <> "" Then


                        ' The text goes in RCPT/MSG while the top-level MSG stays empty.
                        ' Convert.ToString turns a DBNull cell into "", whereas CStr on the other
                        ' path throws on DBNull.
                        Dim stcknsms As String = "<SENDTCKNSMS><VERSION/><USR>" & publicItems.TcknSmsUserName & "</USR><PWD>" & publicItems.TcknSmsPassword & "</PWD><MSG></MSG><TID xmlns:p2=""http://www.w3.org/2001/XMLSchema-instance"" p2:nil=""true""/><JID>" & publicItems.TcknTurkcellJid & "</JID><CG>Standart</CG><RCPT_LIST><RCPT><MSG>" & System.Security.SecurityElement.Escape(Convert.ToString(row("Message"))) & "</MSG><TID xmlns:p4=""http://www.w3.org/2001/XMLSchema-instance"" p4:nil=""true""/><TA>" & System.Security.SecurityElement.Escape(Convert.ToString(row("TcNo"))) & "</TA><EID/><CG/><VAR/><PDATE/></RCPT></RCPT_LIST></SENDTCKNSMS>"
                        Dim smsSonuc As String = ws.SENDTCKNSMS(stcknsms)
                        Dim TXmlRetunXmlDocument As New XmlDocument()
                        TXmlRetunXmlDocument.InnerXml = smsSonuc
                        ' Only EXP equal to "OK" yields an id, with the case ignored under Option
                        ' Compare Text. Any other reply leaves the id "" and sending continues
                        ' with no credit check.
                        Dim tXmlRetunStatusNode As XmlNode = TXmlRetunXmlDocument.SelectSingleNode("//EXP")
                        If tXmlRetunStatusNode.InnerText = "OK" Then
                            stcknMessageId = TXmlRetunXmlDocument.SelectSingleNode("//MSGID").InnerText
                        End If
                    End If
                    ' Second operator on this path. The request is identical except for the JID.
                    Dim stcknMessageIdv = ""
                    If publicItems.TcknVodafoneJid <> "" Then

                        Dim stcknsmsv As String = "<SENDTCKNSMS><VERSION/><USR>" & publicItems.TcknSmsUserName & "</USR><PWD>" & publicItems.TcknSmsPassword & "</PWD><MSG></MSG><TID xmlns:p2=""http://www.w3.org/2001/XMLSchema-instance"" p2:nil=""true""/><JID>" & publicItems.TcknVodafoneJid & "</JID><CG>Standart</CG><RCPT_LIST><RCPT><MSG>" & System.Security.SecurityElement.Escape(Convert.ToString(row("Message"))) & "</MSG><TID xmlns:p4=""http://www.w3.org/2001/XMLSchema-instance"" p4:nil=""true""/><TA>" & System.Security.SecurityElement.Escape(Convert.ToString(row("TcNo"))) & "</TA><EID/><CG/><VAR/><PDATE/></RCPT></RCPT_LIST></SENDTCKNSMS>"
                        Dim smsSonucv As String = ws.SENDTCKNSMS(stcknsmsv)
                        Dim TXmlRetunXmlDocumentV As New XmlDocument()
                        TXmlRetunXmlDocumentV.InnerXml = smsSonucv
                        Dim tXmlRetunStatusNodeV As XmlNode = TXmlRetunXmlDocumentV.SelectSingleNode("//EXP")
                        If tXmlRetunStatusNodeV.InnerText = "OK" Then
                            stcknMessageIdv = TXmlRetunXmlDocumentV.SelectSingleNode("//MSGID").InnerText
                        End If
                    End If
                    Dim stcknMessageIda = ""


                    ' Third operator on this path. Unlike the other path, a credit failure earlier
                    ' in the row does not skip it.
                    If publicItems.TcknAveaJid <> "" Then

                        Dim stcknsmsa As String = "<SENDTCKNSMS><VERSION/><USR>" & publicItems.TcknSmsUserName & "</USR><PWD>" & publicItems.TcknSmsPassword & "</PWD><MSG></MSG><TID xmlns:p2=""http://www.w3.org/2001/XMLSchema-instance"" p2:nil=""true""/><JID>" & publicItems.TcknAveaJid & "</JID><CG>Standart</CG><RCPT_LIST><RCPT><MSG>" & System.Security.SecurityElement.Escape(Convert.ToString(row("Message"))) & "</MSG><TID xmlns:p4=""http://www.w3.org/2001/XMLSchema-instance"" p4:nil=""true""/><TA>" & System.Security.SecurityElement.Escape(Convert.ToString(row("TcNo"))) & "</TA><EID/><CG/><VAR/><PDATE/></RCPT></RCPT_LIST></SENDTCKNSMS>"
                        Dim smsSonuca As String = ws.SENDTCKNSMS(stcknsmsa)
                        Dim TXmlRetunXmlDocumentA As New XmlDocument()
                        TXmlRetunXmlDocumentA.InnerXml = smsSonuca
                        Dim tXmlRetunStatusNodeA As XmlNode = TXmlRetunXmlDocumentA.SelectSingleNode("//EXP")
                        If tXmlRetunStatusNodeA.InnerText = "OK" Then
                            stcknMessageIda = TXmlRetunXmlDocumentA.SelectSingleNode("//MSGID").InnerText
                        End If
                    End If
                    ' Same rule as the other path: any non-empty id writes the note.
                    If stcknMessageId <> "" Or stcknMessageIdv <> "" Or stcknMessageIda <> "" Then
                        'noteleri ekle.
                        Dim uygulamaAyar = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                        Dim mysqlconnection2 = New MySqlConnection("server=" & uygulamaAyar.ServerIp & ";user=asistan;database=phonebook;port=" & uygulamaAyar.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")
                        ' TProviderId is not in the column list, so these notes get whatever the
                        ' table gives an omitted column.
                        Dim insertNoteCmd = New MySqlCommand("INSERT INTO CustomerNotes(CustomerId,FileAccount,Agent,AgentNumber,Note,Phone,IsPhoneCall,NoteType,TmsgId,VmsgId,AmsgId) Values(@CustomerId,@FileAccount,@Agent,@AgentNumber,@Note,@Phone,1,3,@TmsgId,@VmsgId,@AmsgId)", mysqlconnection2)
                        insertNoteCmd.Parameters.AddWithValue("@CustomerId", row("RecId"))
                        insertNoteCmd.Parameters.AddWithValue("@FileAccount", row("FileAccount"))
                        insertNoteCmd.Parameters.AddWithValue("@Agent", publicItems.AgentName)
                        insertNoteCmd.Parameters.AddWithValue("@AgentNumber", publicItems.AgentNumber)
                        insertNoteCmd.Parameters.AddWithValue("@Note", "SMS Gönderildi - TCKN : " & row("TcNo") & " " & vbNewLine & row("Message"))
                        insertNoteCmd.Parameters.AddWithValue("@Phone", row("TcNo"))
                        insertNoteCmd.Parameters.AddWithValue("@TmsgId", stcknMessageId)
                        insertNoteCmd.Parameters.AddWithValue("@VmsgId", stcknMessageIdv)
                        insertNoteCmd.Parameters.AddWithValue("@AmsgId", stcknMessageIda)
                        ' This path logs once before and once after the insert, without the
                        ' provider id.
                        Serilog.Log.Information("Tckn Sms gönderildi not ekleniyor  3078 {CustomerId} {FileAccount} {Agent} {AgentNumber} {Note} {Phone} {TmsgId} {VmsgId} {AmsgId}", row("RecId"), row("FileAccount"), publicItems.AgentName, publicItems.AgentNumber, "SMS Gönderildi - TCKN : " & row("TcNo") & " " & vbNewLine & row("Message"), row("TcNo"), stcknMessageId, stcknMessageIdv, stcknMessageIda)

                        mysqlconnection2.Open()
                        insertNoteCmd.ExecuteNonQuery()
                        mysqlconnection2.Close()
                        Serilog.Log.Information("Tckn Sms gönderildi not eklendi  3078 {CustomerId} {FileAccount} {Agent} {AgentNumber} {Note} {Phone} {TmsgId} {VmsgId} {AmsgId}", row("RecId"), row("FileAccount"), publicItems.AgentName, publicItems.AgentNumber, "SMS Gönderildi - TCKN : " & row("TcNo") & " " & vbNewLine & row("Message"), row("TcNo"), stcknMessageId, stcknMessageIdv, stcknMessageIda)
                        ' Same date stamp as the other path, issued on the same connection after
                        ' the note.
                        Dim updateSql = "Update Customers Set LastTcknSmsDate=NOW() Where RecId=@RecId"
                        Dim updateDateCmd = New MySqlCommand(updateSql, mysqlconnection2)
                        updateDateCmd.Parameters.AddWithValue("@RecId", row("RecId"))
                        mysqlconnection2.Open()
                        updateDateCmd.ExecuteNonQuery()
                        mysqlconnection2.Close()
                    End If
                End If
            Next
            ' The table is cleared only when every row was processed. After an Exit Sub or an
            ' exception, all rows stay in dTckn, including rows already sent.
            dTckn.Clear()
            UpdateTcknLabel("Tckn Sms Gönderimi Bitti ")
            Application.DoEvents()
        Catch ex As Exception
            ' The user sees only a generic connection message. The full exception text goes to
            ' log.WriteLog under "DoTckn".
            UpdateTcknLabel("Bağlantı Hatası")
            Application.DoEvents()
            log.WriteLog("DoTckn", "", ex.ToString())

        End Try
    End Sub
    ''' <summary>
    ''' Off the UI thread, InvokeRequired is True and Invoke calls this method again on the UI
    ''' thread, waiting until it returns. That second call sets the text. UpdateLabelDelegate must
    ''' take a single String.
    ''' </summary>
    Private Sub UpdateTcknLabel(message As String)
        If InvokeRequired Then
            Invoke(New UpdateLabelDelegate(AddressOf UpdateTcknLabel), New Object() {message})
            Return
        End If
        lblTcknStatus.Text = message
    End Sub

    ''' <summary>
    ''' Reloads the grid on demand. Tab selection loads it only while it is empty.
    ''' </summary>
    Private Sub btnRefresh118_Click(sender As Object, e As EventArgs) Handles btnRefresh118.Click
        Fill118Customers()
    End Sub

    ''' <summary>
    ''' Loads customers whose City is neither NULL nor empty, because IFNULL turns NULL into ''. The
    ''' LEFT JOIN keeps customers without a group, with GroupName NULL. The settings are read twice
    ''' to build the connection string.
    ''' </summary>
    Private Sub Fill118Customers()
        Try
            Dim mysqlconnection = New MySqlConnection("server=" & Model.Servis.AyarServis.SelvirenAyarlarınıOku().ServerIp & ";user=asistan;database=phonebook;port=" & Model.Servis.AyarServis.SelvirenAyarlarınıOku().SqlServerPort & ";Connection Timeout=60000;password=YOUR_DB_PASSWORD;Character Set=latin5")
            Dim sql As String = "SELECT Customers.RecId,Customers.GroupId,Customers.FileNo,Customers.FileAccount,Customers.FileDate,Customers.FileType,Customers.FileStatus,Customers.FileStatus2,Customers.FileCloseDate,Customers.Phone0,Customers.Phone1,Customers.Phone2,Customers.Name0,Customers.SentSms,Customers.Phone3,Customers.Name3,Customers.Phone4,Customers.Name4,Customers.Phone5,Customers.Name5,Customers.CreatedDate,Customers.NextCallDate,Customers.LastCallDate,Customers.LastCallExt,Customers.Note,Customers.Note2,Customers.MessageCount,Customers.CallCount,Customers.PromiseDate,Customers.PromiseValue,Customers.PromiseAgent,Customers.Agent,Customers.Ssk,Customers.Total,Customers.City,Customers.Phone0Checked,Customers.UyapChecked,Customers.EsasNo,Customers.IcraDairesi,Customers.UyapCheckResult,Customers.UyapCheckedDate,Groups.GroupName,Customers.TcNo,Customers.BirthDate,Customers.FatherName,Customers.MotherName,Customers.AracAktif ,Customers.SgkAktif ,Customers.BagKurAktif ,Customers.EmekliAktif ,Customers.KamuSgkAktif,Customers.RotatedDate,LastQueryDate,TebligatDurumu,TebligatTarihi,EkAlan1,EkAlan2,EkAlan3,FileCompany    FROM Customers Left Join Groups on Customers.GroupId=Groups.GroupId  where IFNULL(City,'')<>'' "
            Dim myDbDataAdapter As New MySqlDataAdapter(sql, mysqlconnection)
            ' The string "6000" is converted implicitly to the integer command timeout in seconds.
            ' The connection string separately allows 60000 seconds for connecting.
            myDbDataAdapter.SelectCommand.CommandTimeout = ("6000")
            Dim ds As New DataSet
            myDbDataAdapter.Fill(ds)
            ' Only the first result table is bound. btnDo118 is enabled only when the view shows
            ' at least one row after its filter.
            dg118.DataSource = ds.Tables(0)
            If dg118.Views(0).RowCount > 0 Then
                btnDo118.Enabled = True
            Else
                btnDo118.Enabled = False
            End If

        Catch ex As Exception
            ' Any failure in the connection, query or binding shows the full exception text. The
            ' grid keeps its previous data.
            MessageBox.Show(ex.ToString, "Mesaj")
        End Try
    End Sub
    ''' <summary>
    ''' The dialog's result is not checked. Settings are reloaded after every close, saved or not.
    ''' </summary>
    Private Sub btn118Setting_Click(sender As Object, e As EventArgs) Handles btn118Setting.Click
        Dim frmAyar = New Edit118Settings
        frmAyar.ShowDialog()
        publicItems.LoadSettings()
    End Sub

    ''' <summary>
    ''' The balance is fetched over SOAP with the 118 credentials from publicItems. The returned
    ''' string is shown unchanged, and any failure shows the full exception.
    ''' </summary>
    Private Sub btnGet118Balance_Click(sender As Object, e As EventArgs) Handles btnGet118Balance.Click
        Try
            Dim ws = New Selviren.SorguService.SorguService2SoapClient("SorguService2Soap", "https://api.callturk.com.tr/Service.asmx")
            Dim kalanKredi As String = ws.GetBalance(publicItems.UserName118, publicItems.Password118)
            MessageBox.Show("Kalan Kredi : " & kalanKredi, "Bilgi", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show("Hata : " & ex.ToString, "Hata", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

End Class
