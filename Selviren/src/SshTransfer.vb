''' <summary>
''' Copies call recordings from the PBX over SSH (SCP) with SSH.NET. One instance is one session:
''' Connect, any number of DownloadFile calls, then DisconnectScp.
''' </summary>
Public Class SshTransfer

    Private ReadOnly scp As Renci.SshNet.ScpClient

    Public Sub New(ByVal user As String, ByVal password As String, ByVal host As String)
        scp = New Renci.SshNet.ScpClient(host, user, password)
    End Sub

    ''' <summary>
    ''' False when the server cannot be reached or refuses the login; the reason goes to the log.
    ''' </summary>
    Public Function Connect() As Boolean
        Try
            scp.Connect()
        Catch ex As Exception
            Serilog.Log.Error(ex, "SSH bağlantısı kurulamadı")
        End Try
        Return scp.IsConnected
    End Function

    ''' <summary>
    ''' Throws when the remote file cannot be read (for example it is not on the server); the local
    ''' file is then not created.
    ''' </summary>
    Public Function DownloadFile(ByVal remotePath As String, ByVal localPath As String) As Boolean
        scp.Download(remotePath, New IO.FileInfo(localPath))
        Return True
    End Function

    Public Sub DisconnectScp()
        scp.Disconnect()
        scp.Dispose()
    End Sub

End Class
