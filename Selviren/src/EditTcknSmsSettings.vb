Option Compare Text

Imports System.Xml
Imports Model
Imports MySql.Data.MySqlClient

Public Class EditTcknSmsSettings
    ''' <summary>
    ''' Runs once when the form loads. It fills the provider list first, because bind and
    ''' CheckDisplay both read ddlProvider.SelectedItem and would fail if nothing were selected.
    ''' </summary>
    Private Sub EditCustomer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Each CmbItem2 pairs a display text with the value string stored in
        ' CrmSettings.TcknProviderId. "1" is the value that CheckDisplay treats as the mode where
        ' all campaign-creation buttons are disabled.
        ddlProvider.Properties.Items.Add(New CmbItem2("POLYSMS", "1"))
        ddlProvider.Properties.Items.Add(New CmbItem2("Odc", "0"))
        ' Index 0 is a default for when the row is missing or its provider id matches neither
        ' item. bind may replace the selection afterwards.
        ddlProvider.SelectedIndex = 0
        ' Loading from the database happens after the list exists, so the stored provider id has
        ' items to match against.
        bind()
    End Sub
    ''' <summary>
    ''' Loads the single CrmSettings row into the text boxes and the shared publicitems fields, then
    ''' refreshes which controls are enabled. It also runs after each successful campaign creation,
    ''' so newly stored campaign and job ids take effect at once.
    ''' </summary>
    Private Sub bind()
        ' Settings are read again on every call rather than cached, so a changed server address or
        ' port is picked up the next time the form loads or saves.
        Dim _ayar As Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
        With _ayar
            Dim cnx As New MySqlConnection("server=" & _ayar.ServerIp & ";user=asistan;database=phonebook;port=" & _ayar.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")

            ' All settings for this form live in the row with RecId=1. Every save and campaign
            ' handler in this class updates that same row.
            Dim Sql As String = "Select * from CrmSettings Where RecId=1"
            Dim cmd As New MySqlCommand(Sql, cnx)
            Dim reader As MySqlDataReader = Nothing

            ' Any failure while opening, reading or matching is shown with its full exception
            ' text. Nothing is rethrown, so the form still opens with its controls empty.
            Try
            cnx.Open()
            reader = cmd.ExecuteReader()
            ' If the row does not exist, nothing is filled and CheckDisplay is skipped. The
            ' controls keep their designer state and the index-0 provider selection.
            If reader.Read Then
                ' Null columns become empty strings through ChkNullString with a "" fallback, so
                ' the text boxes and the later <> "" checks never see DBNull.
                txtTcknSmsUserName.Text = publicitems.ChkNullString(reader("TcknSmsUserName"), "")
                txtTcknSmsPassword.Text = publicitems.ChkNullString(reader("TcknSmsPassword"), "")
                txtTurkcellHeader.Text = publicitems.ChkNullString(reader("TcknTurkcellHeader"), "")
                txtVodafoneHeader.Text = publicitems.ChkNullString(reader("TcknVodafoneHeader"), "")
                txtAveaHeader.Text = publicitems.ChkNullString(reader("TcknAveaHeader"), "")
                ' The campaign (Cid) and job (Jid) ids are never shown in a text box. They are
                ' kept only in publicitems, where CheckDisplay reads them to decide whether an
                ' operator's campaign already exists.
                publicitems.TcknSmsUserName = publicitems.ChkNullString(reader("TcknSmsUserName"), "")
                publicitems.TcknSmsPassword = publicitems.ChkNullString(reader("TcknSmsPassword"), "")
                publicitems.TcknTurkcellCid = publicitems.ChkNullString(reader("TcknTurkcellCid"), "")
                publicitems.TcknTurkcellJid = publicitems.ChkNullString(reader("TcknTurkcellJid"), "")
                publicitems.TcknVodafoneCid = publicitems.ChkNullString(reader("TcknVodafoneCid"), "")
                publicitems.TcknVodafoneJid = publicitems.ChkNullString(reader("TcknVodafoneJid"), "")
                publicitems.TcknAveaCid = publicitems.ChkNullString(reader("TcknAveaCid"), "")
                publicitems.TcknAveaJid = publicitems.ChkNullString(reader("TcknAveaJid"), "")

                ' Picks the list item whose Value equals the stored provider id. A null id falls
                ' back to "0". Under Option Compare Text the match ignores case, and if no item
                ' matches, the previous selection is kept.
                For Each item As CmbItem2 In ddlProvider.Properties.Items
                    If item.Value = publicitems.ChkNullString(reader("TcknProviderId"), "0") Then
                        ddlProvider.SelectedItem = item
                        Exit For
                    End If
                Next
                ' Runs last, because it depends on both the header text boxes and the publicitems
                ' ids filled above.
                CheckDisplay()
            End If
            Catch ex As Exception
                MessageBox.Show(ex.ToString, "Hata")
            Finally
                ' The reader is closed before the connection. The Nothing check covers the case
                ' where Open or ExecuteReader threw before the reader was assigned.
                If reader IsNot Nothing Then reader.Close()
                cnx.Close()
            End Try

        End With

    End Sub
    ''' <summary>
    ''' Enables or disables each operator's header box and create button. It uses the selected
    ''' provider, the header text and the stored campaign/job ids, and expects
    ''' ddlProvider.SelectedItem to be set.
    ''' </summary>
    Private Sub CheckDisplay()
        ' For provider "1", no campaign is created from this form. All three headers stay editable
        ' and all three create buttons are off, whatever ids are stored.
        If ddlProvider.SelectedItem.Value = "1" Then
            btnCreateTurkcell.Enabled = False
            txtTurkcellHeader.Enabled = True
            btnCreateVodafone.Enabled = False
            txtVodafoneHeader.Enabled = True
            btnCreateAvea.Enabled = False
            txtAveaHeader.Enabled = True
        Else
            ' Each operator follows the same three cases. An empty header disables the button and
            ' leaves the box's Enabled state as it was. A header with both ids stored locks both
            ' box and button. A header missing either id enables both. Example: header "ABC", Cid
            ' "123", Jid "" gives an enabled button.
            If txtTurkcellHeader.Text <> "" Then
                ' Both ids must be non-empty to count as created. The And evaluates both sides,
                ' which is harmless here because both are plain string comparisons.
                If publicitems.TcknTurkcellCid <> "" And publicitems.TcknTurkcellJid <> "" Then
                    btnCreateTurkcell.Enabled = False
                    txtTurkcellHeader.Enabled = False
                Else
                    btnCreateTurkcell.Enabled = True
                    txtTurkcellHeader.Enabled = True
                End If
            Else
                ' This is only re-evaluated on load, after a campaign is created, and on provider
                ' change. Typing a header into an empty box does not enable the button until one
                ' of those happens.
                btnCreateTurkcell.Enabled = False
            End If
            '----
            If txtVodafoneHeader.Text <> "" Then
                ' Same rule as Turkcell, using the Vodafone header and ids.
                If publicitems.TcknVodafoneCid <> "" And publicitems.TcknVodafoneJid <> "" Then
                    btnCreateVodafone.Enabled = False
                    txtVodafoneHeader.Enabled = False
                Else
                    btnCreateVodafone.Enabled = True
                    txtVodafoneHeader.Enabled = True
                End If
            Else
                btnCreateVodafone.Enabled = False
            End If
            '----
            If txtAveaHeader.Text <> "" Then
                ' Same rule as Turkcell, using the Avea header and ids.
                If publicitems.TcknAveaCid <> "" And publicitems.TcknAveaJid <> "" Then
                    btnCreateAvea.Enabled = False
                    txtAveaHeader.Enabled = False
                Else
                    btnCreateAvea.Enabled = True
                    txtAveaHeader.Enabled = True
                End If
            Else
                btnCreateAvea.Enabled = False
            End If

        End If
    End Sub
    ''' <summary>
    ''' Saves the provider, credentials and the three headers to row 1. The campaign and job ids are
    ''' left untouched, so saving never clears an existing campaign.
    ''' </summary>
    Private Sub btnOk2_Click(sender As Object, e As EventArgs) Handles btnOk2.Click
        Dim _ayar As Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
        With _ayar
            Dim cnx As New MySqlConnection("server=" & _ayar.ServerIp & ";user=asistan;database=phonebook;port=" & _ayar.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")

            ' Values go in as parameters, so quotes or other special characters in the password or
            ' headers are stored literally instead of changing the SQL.
            Dim Sql = "Update CrmSettings set TcknProviderId=@TcknProviderId,TcknSmsUserName=@TcknSmsUserName,TcknSmsPassword=@TcknSmsPassword,TcknTurkcellHeader=@TcknTurkcellHeader,TcknVodafoneHeader=@TcknVodafoneHeader,TcknAveaHeader=@TcknAveaHeader  Where RecId=1 "
            Dim cmd As New MySqlCommand(Sql, cnx)

            ' SelectedItem is set from Load onward, so its Value ("1" or "0") is always available
            ' here.
            cmd.Parameters.AddWithValue("@TcknProviderId", ddlProvider.SelectedItem.Value)
            cmd.Parameters.AddWithValue("@TcknSmsUserName", txtTcknSmsUserName.Text)
            cmd.Parameters.AddWithValue("@TcknSmsPassword", txtTcknSmsPassword.Text)
            cmd.Parameters.AddWithValue("@TcknTurkcellHeader", txtTurkcellHeader.Text)
            cmd.Parameters.AddWithValue("@TcknVodafoneHeader", txtVodafoneHeader.Text)
            cmd.Parameters.AddWithValue("@TcknAveaHeader", txtAveaHeader.Text)
            Try
                cnx.Open()
                cmd.ExecuteNonQuery()
                ' The connection is closed before LoadSettings runs. The Finally closes it again,
                ' which is allowed on an already closed ADO.NET connection.
                cnx.Close()
                ' Only reached when the update succeeds. If it fails, LoadSettings and the success
                ' message are skipped and the exception text is shown instead.
                publicitems.LoadSettings()
                MessageBox.Show("Bilgiler Kaydedildi", "Bilgi", MessageBoxButtons.OK)
            Catch ex As Exception
                MessageBox.Show(ex.ToString, "Hata")
            Finally
                cnx.Close()
            End Try

        End With
    End Sub
    ''' <summary>
    ''' Creates the Turkcell campaign with the remote SMS service, then stores its campaign id, job
    ''' id and header in row 1. bind then reloads the form, and CheckDisplay locks the Turkcell
    ''' header and button.
    ''' </summary>
    Private Sub btnCreateTurkcell_Click(sender As Object, e As EventArgs) Handles btnCreateTurkcell.Click
        Try

            ' Lets pending window messages run before the blocking remote call, so the form can
            ' repaint after the click.
            Application.DoEvents()
            ' The first argument names an endpoint entry in the application configuration. The
            ' second argument replaces that entry's address.
            Dim Service_ As New TcSms.ServiceSoapClient("ServiceSoap", "https://api2.smartmessage-engage.com/Service.asmx")
            ' The request is built as a string. SecurityElement.Escape turns <, >, &, " and ' in
            ' the user name, password and header into entities, so user text cannot break the XML.
            ' The campaign name and MESSAGEFROMNAME are the only parts that differ between the
            ' three operator handlers.
            Dim reqMessage As String = "<CREATECAMPAIGN><VERSION>2.2</VERSION><TOKEN></TOKEN>" &
                                       "<USR>" & System.Security.SecurityElement.Escape(txtTcknSmsUserName.Text) & "</USR>" &
                                       "<PWD>" & System.Security.SecurityElement.Escape(txtTcknSmsPassword.Text) & "</PWD>" &
                                       "<CAMPAIGNTYPE>TCKNSMS</CAMPAIGNTYPE>" &
                                       "<MESSAGESECURITY>0</MESSAGESECURITY>" &
                                       "<NAME>Tckn Sms Api TURKCELL(Silmeyiniz)</NAME>" &
                                       "<BODY></BODY>" &
                                       "<STARTDATETIME></STARTDATETIME>" &
                                       "<EXPIREDATETIME></EXPIREDATETIME>" &
                                       "<STARTTIMELIMIT></STARTTIMELIMIT>" &
                                       "<STOPTIMELIMIT></STOPTIMELIMIT>" &
                                       "<MESSAGEFROMNAME>TURKCELL</MESSAGEFROMNAME>" &
                                       "<MESSAGEFROMADDRESS>" & System.Security.SecurityElement.Escape(txtTurkcellHeader.Text) & "</MESSAGEFROMADDRESS>" &
                                       "<CAMPAIGNGROUPNAME></CAMPAIGNGROUPNAME>" &
                                       "<PROVIDERGROUPNAME></PROVIDERGROUPNAME>" &
                                       "<ISCONCATENABLE>true</ISCONCATENABLE>" &
                                       "<ISCANCELABLE>false</ISCANCELABLE>" &
                                       "<PCEN>false</PCEN>" &
                                       "<REPLYTOADDRESS></REPLYTOADDRESS>" &
                                       "<SUBJECT></SUBJECT>" &
                                       "<TAG>api</TAG>" &
                                       "<ATTACHMENTLIST><ATT><FN></FN><DATA></DATA></ATT></ATTACHMENTLIST>" &
                                       "</CREATECAMPAIGN>"

            Dim responseMessage As String = ""
            responseMessage = Service_.CREATECAMPAIGN(reqMessage)
            ' Parsing the reply throws if it is not well-formed XML. The outer Catch then shows
            ' the exception text.
            Dim xmlData As New XmlDocument() With {.InnerXml = responseMessage}
            ' If the reply has no EXP element, ec is Nothing and reading InnerText throws. The
            ' outer Catch reports that too.
            Dim ec As XmlNode = xmlData.SelectSingleNode("/CCRESPONSE/EXP")
            ' Option Compare Text makes this check case-insensitive, so "ok" also counts as
            ' success. Any other EXP text is shown to the user as the error.
            If (ec.InnerText = "OK") Then
                ' Both ids are read before touching the database. If either node is missing,
                ' nothing is written and the exception goes to the outer Catch.
                Dim campaignId As String = xmlData.SelectSingleNode("/CCRESPONSE/CAMPAIGNID").InnerText
                Dim messageJobId As String = xmlData.SelectSingleNode("/CCRESPONSE/MESSAGEJOBID").InnerText

                Dim _ayar As Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                With _ayar
                    Dim cnx As New MySqlConnection("server=" & _ayar.ServerIp & ";user=asistan;database=phonebook;port=" & _ayar.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")

                    ' Only the Turkcell columns are written. The header is saved together with the
                    ' ids, so the stored header always matches the one the campaign was created
                    ' with.
                    Dim Sql = "Update CrmSettings set TcknTurkcellCid=@TcknTurkcellCid,TcknTurkcellJid=@TcknTurkcellJid,TcknTurkcellHeader=@TcknTurkcellHeader  Where RecId=1 "
                    Dim cmd As New MySqlCommand(Sql, cnx)

                    cmd.Parameters.AddWithValue("@TcknTurkcellCid", campaignId)
                    cmd.Parameters.AddWithValue("@TcknTurkcellJid", messageJobId)
                    cmd.Parameters.AddWithValue("@TcknTurkcellHeader", txtTurkcellHeader.Text)

                    ' There is no Catch here. A database error closes the connection and then
                    ' reaches the outer handler, so the campaign already exists remotely but its
                    ' ids are not stored.
                    Try
                        cnx.Open()
                        cmd.ExecuteNonQuery()
                    Finally
                        cnx.Close()
                    End Try
                    ' Runs only after the row is written, so the shared settings include the new
                    ' ids.
                    publicitems.LoadSettings()
                    MessageBox.Show("Kampanya Oluşturuldu.", "Bilgi")
                    ' Rebinding rereads row 1 and reruns CheckDisplay with the new ids.
                    bind()
                End With
            Else
                MessageBox.Show(ec.InnerText, "Hata")
            End If
            Application.DoEvents()
        Catch ex As Exception
            ' Any exception whose message contains this phrase takes the connection branch. The
            ' address shown is the ServerIp from settings.
            If ex.Message.Contains("Unable to connect") Then
                Dim _ayar As Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                MessageBox.Show("Sunucuya ile bağlantı kurulamadı. Sunucu Ip Adresi : " & _ayar.ServerIp, "Bağlantı Başarısız")
            Else
                MessageBox.Show(ex.ToString, "Hata")
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the Turkcell handler, for Vodafone: build the escaped request, read EXP, store
    ''' the ids and header in the Vodafone columns, then reload.
    ''' </summary>
    Private Sub btnCreateVodafone_Click(sender As Object, e As EventArgs) Handles btnCreateVodafone.Click
        Try

            Application.DoEvents()
            Dim Service_ As New TcSms.ServiceSoapClient("ServiceSoap", "https://api2.smartmessage-engage.com/Service.asmx")
            ' Only the campaign name, MESSAGEFROMNAME and the header box differ from the Turkcell
            ' request.
            Dim reqMessage As String = "<CREATECAMPAIGN><VERSION>2.2</VERSION><TOKEN></TOKEN>" &
                                       "<USR>" & System.Security.SecurityElement.Escape(txtTcknSmsUserName.Text) & "</USR>" &
                                       "<PWD>" & System.Security.SecurityElement.Escape(txtTcknSmsPassword.Text) & "</PWD>" &
                                       "<CAMPAIGNTYPE>TCKNSMS</CAMPAIGNTYPE>" &
                                       "<MESSAGESECURITY>0</MESSAGESECURITY>" &
                                       "<NAME>Tckn Sms Api VODAFONE(Silmeyiniz)</NAME>" &
                                       "<BODY></BODY>" &
                                       "<STARTDATETIME></STARTDATETIME>" &
                                       "<EXPIREDATETIME></EXPIREDATETIME>" &
                                       "<STARTTIMELIMIT></STARTTIMELIMIT>" &
                                       "<STOPTIMELIMIT></STOPTIMELIMIT>" &
                                       "<MESSAGEFROMNAME>VODAFONE</MESSAGEFROMNAME>" &
                                       "<MESSAGEFROMADDRESS>" & System.Security.SecurityElement.Escape(txtVodafoneHeader.Text) & "</MESSAGEFROMADDRESS>" &
                                       "<CAMPAIGNGROUPNAME></CAMPAIGNGROUPNAME>" &
                                       "<PROVIDERGROUPNAME></PROVIDERGROUPNAME>" &
                                       "<ISCONCATENABLE>true</ISCONCATENABLE>" &
                                       "<ISCANCELABLE>false</ISCANCELABLE>" &
                                       "<PCEN>false</PCEN>" &
                                       "<REPLYTOADDRESS></REPLYTOADDRESS>" &
                                       "<SUBJECT></SUBJECT>" &
                                       "<TAG>api</TAG>" &
                                       "<ATTACHMENTLIST><ATT><FN></FN><DATA></DATA></ATT></ATTACHMENTLIST>" &
                                       "</CREATECAMPAIGN>"

            Dim responseMessage As String = ""
            responseMessage = Service_.CREATECAMPAIGN(reqMessage)
            Dim xmlData As New XmlDocument() With {.InnerXml = responseMessage}
            Dim ec As XmlNode = xmlData.SelectSingleNode("/CCRESPONSE/EXP")
            ' Case-insensitive under Option Compare Text. A missing EXP node throws and is
            ' reported by the outer Catch.
            If (ec.InnerText = "OK") Then
                Dim campaignId As String = xmlData.SelectSingleNode("/CCRESPONSE/CAMPAIGNID").InnerText
                Dim messageJobId As String = xmlData.SelectSingleNode("/CCRESPONSE/MESSAGEJOBID").InnerText

                Dim _ayar As Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                With _ayar
                    Dim cnx As New MySqlConnection("server=" & _ayar.ServerIp & ";user=asistan;database=phonebook;port=" & _ayar.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")

                    ' Writes the Vodafone columns only. The other operators' ids in row 1 are
                    ' unaffected.
                    Dim Sql = "Update CrmSettings set TcknVodafoneCid=@TcknVodafoneCid,TcknVodafoneJid=@TcknVodafoneJid,TcknVodafoneHeader=@TcknVodafoneHeader  Where RecId=1 "
                    Dim cmd As New MySqlCommand(Sql, cnx)

                    cmd.Parameters.AddWithValue("@TcknVodafoneCid", campaignId)
                    cmd.Parameters.AddWithValue("@TcknVodafoneJid", messageJobId)
                    cmd.Parameters.AddWithValue("@TcknVodafoneHeader", txtVodafoneHeader.Text)

                    Try
                        cnx.Open()
                        cmd.ExecuteNonQuery()
                    Finally
                        cnx.Close()
                    End Try
                    publicitems.LoadSettings()
                    MessageBox.Show("Kampanya Oluşturuldu.", "Bilgi")
                    ' The reload makes CheckDisplay lock the Vodafone header once both ids are
                    ' non-empty.
                    bind()
                End With
            Else
                MessageBox.Show(ec.InnerText, "Hata")
            End If
            Application.DoEvents()

        Catch ex As Exception
            ' Same connection-failure text check as the other create handlers, reporting the
            ' database ServerIp.
            If ex.Message.Contains("Unable to connect") Then
                Dim _ayar As Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                MessageBox.Show("Sunucuya ile bağlantı kurulamadı. Sunucu Ip Adresi : " & _ayar.ServerIp, "Bağlantı Başarısız")
            Else
                MessageBox.Show(ex.ToString, "Hata")
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the Turkcell handler, for Avea, writing the Avea columns of row 1.
    ''' </summary>
    Private Sub btnCreateAvea_Click(sender As Object, e As EventArgs) Handles btnCreateAvea.Click
        Try

            Application.DoEvents()
            Dim Service_ As New TcSms.ServiceSoapClient("ServiceSoap", "https://api2.smartmessage-engage.com/Service.asmx")
            ' Only the campaign name, MESSAGEFROMNAME and the escaped Avea header differ from the
            ' other two requests.
            Dim reqMessage As String = "<CREATECAMPAIGN><VERSION>2.2</VERSION><TOKEN></TOKEN>" &
                                       "<USR>" & System.Security.SecurityElement.Escape(txtTcknSmsUserName.Text) & "</USR>" &
                                       "<PWD>" & System.Security.SecurityElement.Escape(txtTcknSmsPassword.Text) & "</PWD>" &
                                       "<CAMPAIGNTYPE>TCKNSMS</CAMPAIGNTYPE>" &
                                       "<MESSAGESECURITY>0</MESSAGESECURITY>" &
                                       "<NAME>Tckn Sms Api AVEA(Silmeyiniz)</NAME>" &
                                       "<BODY></BODY>" &
                                       "<STARTDATETIME></STARTDATETIME>" &
                                       "<EXPIREDATETIME></EXPIREDATETIME>" &
                                       "<STARTTIMELIMIT></STARTTIMELIMIT>" &
                                       "<STOPTIMELIMIT></STOPTIMELIMIT>" &
                                       "<MESSAGEFROMNAME>AVEA</MESSAGEFROMNAME>" &
                                       "<MESSAGEFROMADDRESS>" & System.Security.SecurityElement.Escape(txtAveaHeader.Text) & "</MESSAGEFROMADDRESS>" &
                                       "<CAMPAIGNGROUPNAME></CAMPAIGNGROUPNAME>" &
                                       "<PROVIDERGROUPNAME></PROVIDERGROUPNAME>" &
                                       "<ISCONCATENABLE>true</ISCONCATENABLE>" &
                                       "<ISCANCELABLE>false</ISCANCELABLE>" &
                                       "<PCEN>false</PCEN>" &
                                       "<REPLYTOADDRESS></REPLYTOADDRESS>" &
                                       "<SUBJECT></SUBJECT>" &
                                       "<TAG>api</TAG>" &
                                       "<ATTACHMENTLIST><ATT><FN></FN><DATA></DATA></ATT></ATTACHMENTLIST>" &
                                       "</CREATECAMPAIGN>"
            Dim responseMessage As String = ""
            responseMessage = Service_.CREATECAMPAIGN(reqMessage)
            Dim xmlData As New XmlDocument() With {.InnerXml = responseMessage}
            Dim ec As XmlNode = xmlData.SelectSingleNode("/CCRESPONSE/EXP")
            ' Success is an EXP text equal to OK, ignoring case. Any other value is shown in the
            ' error box and nothing is stored.
            If (ec.InnerText = "OK") Then
                Dim campaignId As String = xmlData.SelectSingleNode("/CCRESPONSE/CAMPAIGNID").InnerText
                Dim messageJobId As String = xmlData.SelectSingleNode("/CCRESPONSE/MESSAGEJOBID").InnerText

                Dim _ayar As Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                With _ayar
                    Dim cnx As New MySqlConnection("server=" & _ayar.ServerIp & ";user=asistan;database=phonebook;port=" & _ayar.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")

                    ' Writes the Avea columns only, with the header saved alongside the returned
                    ' ids.
                    Dim Sql = "Update CrmSettings set TcknAveaCid=@TcknAveaCid,TcknAveaJid=@TcknAveaJid,TcknAveaHeader=@TcknAveaHeader  Where RecId=1 "
                    Dim cmd As New MySqlCommand(Sql, cnx)

                    cmd.Parameters.AddWithValue("@TcknAveaCid", campaignId)
                    cmd.Parameters.AddWithValue("@TcknAveaJid", messageJobId)
                    cmd.Parameters.AddWithValue("@TcknAveaHeader", txtAveaHeader.Text)

                    Try
                        cnx.Open()
                        cmd.ExecuteNonQuery()
                    Finally
                        cnx.Close()
                    End Try
                    ' Shared settings are reloaded before the form's own rebind, in the same order
                    ' as the other create handlers.
                    publicitems.LoadSettings()
                    MessageBox.Show("Kampanya Oluşturuldu.", "Bilgi")
                    bind()
                End With
            Else
                MessageBox.Show(ec.InnerText, "Hata")
            End If
            Application.DoEvents()
        Catch ex As Exception
            ' Errors from the remote call, XML parsing or the database update all reach this
            ' handler.
            If ex.Message.Contains("Unable to connect") Then
                Dim _ayar As Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                MessageBox.Show("Sunucuya ile bağlantı kurulamadı. Sunucu Ip Adresi : " & _ayar.ServerIp, "Bağlantı Başarısız")
            Else
                MessageBox.Show(ex.ToString, "Hata")
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Reapplies the enable rules whenever the provider selection changes, including when bind sets
    ''' SelectedItem from the stored id.
    ''' </summary>
    Private Sub ddlProvider_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddlProvider.SelectedIndexChanged
        CheckDisplay()
    End Sub
End Class
