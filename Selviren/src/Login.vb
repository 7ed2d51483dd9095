Option Compare Text

Imports System.IO
Imports System.Net
Imports MySql.Data.MySqlClient
Imports System.Reflection
Imports System.Threading
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Security

''' <summary>
''' A login dialog that checks a user name and password against a MySQL user table and reports the
''' outcome through DialogResult. Creating the form also starts a background thread that reads the
''' newest version string from the configured server. If the user agrees to update, that thread
''' passes the package URL to AsistanUpdate.exe and ends the process through the UI thread. A
''' successful login fills the shared publicitems agent fields, logs the event and closes the dialog
''' with OK.
''' </summary>
Public Class Login
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' The update check runs off the UI thread so that a slow or unreachable server does not
        ' hold up the form, and its UI work goes back through InvokeGUIThread.
        Dim T As New Thread(New ThreadStart(AddressOf CheckUpdate))
        T.Start()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub CheckUpdate()
        Dim urlString As String = ""
        'Update Control
        Application.DoEvents()
        Dim latestVersion As String
        Dim thisVersion As String = publicitems._Version
        Dim ayarlar = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
        ' Both update files sit under this folder: the version text file and the
        ' selviren_v<version>.zip package whose name is built from that version.
        urlString = "https://" & ayarlar.ServerIp & "/asistan/update/"
        Try
            Dim stream As Stream
            ' Setting the callback on ServicePointManager applies it to every HTTPS request in the
            ' process, not only this one.
            ServicePointManager.ServerCertificateValidationCallback = New RemoteCertificateValidationCallback(AddressOf ValidateRemoteCertificate)
            stream = DirectCast(DirectCast(WebRequest.Create(urlString & "updateadmin.txt"), HttpWebRequest).GetResponse(), HttpWebResponse).GetResponseStream()
            latestVersion = New StreamReader(stream).ReadToEnd()
            ' Versions are compared as strings under Option Compare Text, so an update is offered
            ' only for a five-character value that sorts after the running version, such as 1.2.4
            ' against 1.2.3.
            If (latestVersion.Length = 5 AndAlso latestVersion > thisVersion) Then
                If MessageBox.Show("Selviren yazılımının yeni bir sürümü var güncellemek ister misiniz?.", "Yeni Sürüm Bulundu", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                    InvokeGUIThread(Sub()

                                        System.Diagnostics.Process.Start(Application.StartupPath & "\AsistanUpdate.exe", urlString & "selviren_v" & latestVersion & ".zip")
                                        Application.Exit()
                                        ' Environment.Exit follows Application.Exit so that the
                                        ' process ends even while other threads are still running.
                                        System.Environment.Exit(0)
                                    End Sub, "CheckUpdate")
                End If
            End If
        Catch ex As Exception
            ' Any network, read or launch failure is only logged, and the login form stays usable.
            Dim wl As New Logger
            wl.WriteLog("Update", "CheckUpdate", ex.ToString)
        End Try
    End Sub
    Public Shared Function ValidateRemoteCertificate(ByVal sender As Object, ByVal certificate As X509Certificate, ByVal chain As X509Chain,
                                                     ByVal sslPolicyErrors As SslPolicyErrors) As Boolean
        ' The server certificate is accepted only when the platform reported no SSL policy errors.
        Return sslPolicyErrors = SslPolicyErrors.None
    End Function
    Private Sub InvokeGUIThread(ByVal action As Action, location As String)
        Try
            ' Invoke blocks the calling thread until the action finishes on the form's thread, and
            ' failures are logged under the given location tag instead of being rethrown.
            Invoke(action)
        Catch ex As Exception
            Dim wl As New Logger
            wl.WriteLog("InvokeGUIThread", location, ex.ToString)
        End Try
    End Sub

    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOk.Click
        ' The user name is trimmed before the empty check but the password is not, so a password
        ' made only of spaces passes this guard.
        If txtName.Text.Trim <> "" And txtPassword.Text <> "" Then
            Try
                Dim ayarlar = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
                Dim conn As New MySqlConnection("server=" & ayarlar.ServerIp & ";user=asistan;database=phonebook;port=" & ayarlar.SqlServerPort & ";Connection Timeout=60;password=YOUR_DB_PASSWORD;Character Set=latin5")

                ' Only rows flagged IsAdmin='True' match, so the scalar is the matching UserId or
                ' nothing.
                Dim adminCheckCmd As New MySqlCommand("SELECT UserId FROM CrmUsers where Password=@Password and UserId=@UserId and IsAdmin='True'", conn)
                adminCheckCmd.Parameters.AddWithValue("@UserId", txtName.Text)
                adminCheckCmd.Parameters.AddWithValue("@Password", txtPassword.Text)
                conn.Open()
                Dim agent As Integer = publicitems.ChkNullToNumber(adminCheckCmd.ExecuteScalar(), 0)
                ' The connection is closed here so that the same object can be reopened below for
                ' the extension lookup.
                conn.Close()

                ' UserId 9999 skips the extension lookup and is given fixed agent values and the
                ' full tab list instead.
                If agent = 9999 Then
                    publicitems.AgentNumber = "9999"
                    publicitems.AgentName = "9999"
                    publicitems.AgentPassword = "<ADMIN_PASSWORD>"
                    publicitems.AdminTabs = "0,1,2,3,4,5,6,7,8,9,10,11"
                    publicitems.FormVersion = "1"

                    publicitems.LogDb("Login", "Kullanıcı : " & txtName.Text)
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
                    Me.Close()
                    Exit Sub

                End If
                ' Any result that is not above zero falls through to the error message.
                If agent > 0 Then
                    publicitems.AgentNumber = agent
                    Dim cmd As New MySqlCommand("SELECT name,data FROM asterisk.users inner join asterisk.sip on users.extension=sip.id where sip.keyword='secret' and extension=@extension", conn)
                    cmd.Parameters.AddWithValue("@extension", agent)
                    conn.Open()
                    Dim dr As MySqlDataReader
                    dr = cmd.ExecuteReader()

                    ' When no extension row is found, the agent name and password keep their
                    ' earlier values, yet the login still succeeds.
                    If dr.Read Then
                        publicitems.AgentName = publicitems.ChkNullString(dr("name"), "")
                        publicitems.AgentPassword = publicitems.ChkNullString(dr("data"), "")
                    End If
                    conn.Close()
                    publicitems.LogDb("Login", "Kullanıcı : " & txtName.Text)
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
                    Me.Close()
                Else
                    MessageBox.Show("Kullanıcı adı yada parola hatalı.")

                End If
            Catch ex As Exception
                MessageBox.Show(ex.ToString)
            End Try
        Else
            MessageBox.Show("Kullanıcı adı yada parola hatalı.")

        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Reports Cancel to the code that showed the dialog.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Login_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Builds major.minor.build from the assembly version, so version 3.1.7 gives a title
        ' ending in s3.1.7.
        Dim v = Assembly.GetExecutingAssembly().GetName().Version.Major & "." & Assembly.GetExecutingAssembly().GetName().Version.Minor & "." & Assembly.GetExecutingAssembly().GetName().Version.Build
        Me.Text = Me.Text & " s" & v
    End Sub

End Class
