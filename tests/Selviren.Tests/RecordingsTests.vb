Imports Xunit

''' <summary>
''' Call recordings: SshTransfer against the local sshd (stubs/Ssh/service.sh, root with the
''' program's password, /data/monitor/), and PlayRecord loading a recording through the real form.
''' Recordings made here go to /data/monitor/selviren-test/ and are removed.
''' </summary>
Public Class RecordingsTests

    ''' <summary>
    ''' Recordings are addressed relative to this server folder: tests prefix it for direct disk
    ''' access, while PlayRecord gets only the part below it.
    ''' </summary>
    Private Const Monitor As String = "/data/monitor/"
    Private Const Folder As String = "selviren-test/"

    ''' <summary>A short recording on the server: a tone through Debian's ffmpeg, in the format its extension names.</summary>
    Private Shared Function MakeRecording(name As String) As String
        IO.Directory.CreateDirectory(Monitor & Folder)
        ' A name ending in .gsm gets the GSM codec in a raw gsm container, and any other name gets
        ' 16-bit PCM, so "x.wav" yields a PCM WAV file.
        Dim codec = If(name.EndsWith(".gsm"), "-c:a gsm -f gsm", "-c:a pcm_s16le")
        ' The input is a 4-second 440 Hz tone resampled to 8000 Hz mono, and WaitForExit makes
        ' sure the file is complete before its path is returned.
        Using p = Process.Start(New ProcessStartInfo("ffmpeg", "-nostdin -v error -y -f lavfi -i sine=frequency=440:duration=4 -ar 8000 -ac 1 " & codec & " " & Monitor & Folder & name) With {.UseShellExecute = False})
            p.WaitForExit()
        End Using
        ' Returns a path relative to Monitor, such as "selviren-test/play-abc.gsm".
        Return Folder & name
    End Function

    ''' <summary>
    ''' The program's folder under test is the runner's (Application.StartupPath); it gets the sound folder the
    ''' program ships, and, as ./start.sh does, that folder goes on PATH, where Mono looks for "ffmpeg.exe".
    ''' </summary>
    Private Shared Function SoundFolder() As String
        Dim sound = IO.Path.Combine(Application.StartupPath, "sound")
        IO.Directory.CreateDirectory(sound)
        For Each f In IO.Directory.GetFiles(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "sound"))
            ' Only missing files are copied, because File.Copy without overwrite throws when the
            ' target exists, and this helper runs once per test.
            If Not IO.File.Exists(IO.Path.Combine(sound, IO.Path.GetFileName(f))) Then IO.File.Copy(f, IO.Path.Combine(sound, IO.Path.GetFileName(f)))
        Next
        Dim path = Environment.GetEnvironmentVariable("PATH")
        ' The StartsWith check keeps repeated calls from stacking the folder onto PATH again.
        If Not path.StartsWith(sound & ":") Then Environment.SetEnvironmentVariable("PATH", sound & ":" & path)
        Return sound
    End Function

    ''' <summary>Closes every message box as it opens and keeps its text.</summary>
    Private Shared Function CloseMessageBoxes(messages As List(Of String)) As Timer
        Dim t As New Timer With {.Interval = 150}
        AddHandler t.Tick, Sub()
                               ' ToArray takes a snapshot first, because closing a form changes
                               ' OpenForms while it is being enumerated.
                               For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                   If f.GetType().Name = "MessageBoxForm" Then
                                       Dim textField = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                       ' If the text field is not found, the caption is still
                                       ' recorded, followed by an empty text.
                                       messages.Add(f.Text & ": " & If(textField Is Nothing, "", CStr(textField.GetValue(f))))
                                       f.Close()
                                   End If
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

    ''' <summary>A private member of PlayRecord (a WithEvents one is a property).</summary>
    Private Shared Function Member(Of T)(frm As Form, name As String) As T
        Const flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Dim f = GetType(PlayRecord).GetField(name, flags)
        ' The field is tried first, and the property lookup covers members that exist only as
        ' properties.
        Return CType(If(f IsNot Nothing, f.GetValue(frm), GetType(PlayRecord).GetProperty(name, flags).GetValue(frm)), T)
    End Function

    <Fact>
    Public Sub SshTransfer_DownloadsARecordingFromTheServer()
        ' A GUID in "N" format gives 32 hex digits with no dashes, so repeated runs never reuse a
        ' server file name.
        Dim remote = MakeRecording("ssh-" & Guid.NewGuid().ToString("N") & ".gsm")
        ' GetTempFileName already creates an empty file, and the download has to overwrite it.
        Dim local = IO.Path.GetTempFileName()
        Try
            Dim ssh As New SshTransfer("root", "SSH_ROOT_PASSWORD", "127.0.0.1")
            Assert.True(ssh.Connect())
            Try
                Assert.True(ssh.DownloadFile(Monitor & remote, local))
            Finally
                ' Disconnecting in Finally releases the session even when the download assertion
                ' fails.
                ssh.DisconnectScp()
            End Try
            Assert.Equal(IO.File.ReadAllBytes(Monitor & remote), IO.File.ReadAllBytes(local))
        Finally
            IO.File.Delete(Monitor & remote)
            IO.File.Delete(local)
        End Try
    End Sub

    <Fact>
    Public Sub SshTransfer_RefusedLoginAndMissingFileFail()
        Assert.False(New SshTransfer("root", "wrong-password", "127.0.0.1").Connect())

        ' The local path is never created here, so the final check shows that a failed download
        ' leaves no file behind.
        Dim local = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".gsm")
        Dim ssh As New SshTransfer("root", "SSH_ROOT_PASSWORD", "127.0.0.1")
        Assert.True(ssh.Connect())
        Try
            ' A missing remote file is expected to throw, not to return False.
            Assert.ThrowsAny(Of Exception)(Function() ssh.DownloadFile(Monitor & Folder & "not-there.gsm", local))
        Finally
            ssh.DisconnectScp()
        End Try
        Assert.False(IO.File.Exists(local))
    End Sub

    <Fact>
    Public Sub PlayRecord_DownloadsConvertsAndPlaysARecording()
        Dim sound = SoundFolder()
        Dim remote = MakeRecording("play-" & Guid.NewGuid().ToString("N") & ".gsm")
        ' Traced example: "selviren-test/play-abc.gsm" becomes "selviren-test-play-abc.gsm", the
        ' name the download is expected to take in the sound folder.
        Dim localName = remote.Replace("/", "-")
        Dim messages As New List(Of String)
        Dim boxes = CloseMessageBoxes(messages)
        Dim frm As New PlayRecord With {.FileName = "audio:" & remote}
        Dim times As New List(Of Long)
        Dim states As New List(Of LibVLCSharp.Shared.VLCState)
        Try
            ' Samples are taken every 500 ms; the pause click comes right after the fourth sample,
            ' so samples 0–3 fall before it and samples 4–5 after it.
            Dim look As New Timer With {.Interval = 500}
            AddHandler look.Tick, Sub()
                                      Dim player = Member(Of LibVLCSharp.Shared.MediaPlayer)(frm, "vlcPlayer")
                                      times.Add(player.Time)
                                      states.Add(player.State)
                                      If times.Count = 4 Then Member(Of DevExpress.XtraEditors.SimpleButton)(frm, "btnPlayPause").PerformClick()
                                      If times.Count = 6 Then
                                          look.Stop()
                                          frm.Close()
                                      End If
                                  End Sub
            ' Sampling starts only once the form is shown, so the player has been set up before it
            ' is read.
            AddHandler frm.Shown, Sub() look.Start()
            ' ShowDialog runs the message loop that fires both timers and blocks until look closes
            ' the form.
            frm.ShowDialog()
        Finally
            boxes.Stop()
            IO.File.Delete(Monitor & remote)
        End Try

        Assert.Empty(messages)
        Assert.Equal(localName.Replace(".gsm", ".wav"), frm.FileName)
        Assert.True(IO.File.Exists(IO.Path.Combine(sound, localName)))
        ' The threshold is 48000 bytes, three seconds of 8000 samples at 2 bytes each, while the
        ' source tone lasts four seconds.
        Assert.True(New IO.FileInfo(IO.Path.Combine(sound, frm.FileName)).Length > 8000 * 2 * 3)
        ' Time runs while it plays, then the button pauses it.
        Assert.True(times(3) > times(0), String.Join(",", times))
        Assert.Equal(LibVLCSharp.Shared.VLCState.Playing, states(3))
        Assert.Equal(LibVLCSharp.Shared.VLCState.Paused, states(5))
        ' While paused, two samples half a second apart must report the same time.
        Assert.Equal(times(4), times(5))
        IO.File.Delete(IO.Path.Combine(sound, localName))
        IO.File.Delete(IO.Path.Combine(sound, frm.FileName))
    End Sub

    <Fact>
    Public Sub PlayRecord_RecordingNotOnTheServerGivesAMessageAndNoPlayer()
        ' Called only for its side effects, the sound folder and PATH.
        SoundFolder()
        Dim messages As New List(Of String)
        Dim boxes = CloseMessageBoxes(messages)
        Dim frm As New PlayRecord With {.FileName = "audio:" & Folder & "not-there.gsm"}
        ' Should a player open after all, it is closed so the test ends.
        Dim guard As New Timer With {.Interval = 10000}
        ' Ten seconds bounds the test if the form stays open.
        AddHandler guard.Tick, Sub() frm.Close()
        guard.Start()
        Try
            frm.ShowDialog()
        Finally
            guard.Stop()
            boxes.Stop()
        End Try
        Assert.Single(messages)
        Assert.StartsWith("Dosya okunamadı", messages(0))
        Assert.Equal(DialogResult.Cancel, frm.DialogResult)
        ' A null seekBar shows that the player controls were never built.
        Assert.Null(Member(Of TrackBar)(frm, "seekBar"))
    End Sub

End Class
