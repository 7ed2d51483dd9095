' Downloads a call recording over SSH from the configured server into the local sound folder,
' converts any non-WAV file to WAV with ffmpeg, and plays it with LibVLC using a seek bar, time
' label and play/pause button built at run time. On load, LoadFile runs behind a wait form, and
' PlaySound is called only if it returns True; otherwise the form closes with Cancel. FileName is
' shared state: it arrives with an "audio:" prefix and slashes, and LoadFile rewrites it into the
' local, possibly converted, name that PlaySound and btnSave_Click read later. A 250 ms timer
' keeps the controls in step with the player, and StopPlayer releases everything when the form
' closes.
Imports LibVLCSharp.Shared
Imports Model.Servis

Public Class PlayRecord

    ''' <summary>
    ''' Set by the caller before the form loads; LoadFile rewrites it, so after a successful load it
    ''' holds the local file name, not the remote path.
    ''' </summary>
    Public FileName As String = ""
    Dim vlcLib As LibVLC
    Dim vlcPlayer As LibVLCSharp.Shared.MediaPlayer

    Private Sub PlayRecord_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        StopPlayer()
    End Sub

    Private Sub EditCustomer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Pumping messages before and after Show lets the wait form paint before LoadFile blocks
        ' the UI thread.
        Application.DoEvents()
        Dim wait As New WaitForm
        wait.lblmsg.Text = "Dosya İndiriliyor... Lütfen Bekleyiniz."
        wait.Show()
        Application.DoEvents()

        If LoadFile() Then
            wait.Close()
            PlaySound()
        Else
            wait.Close()
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        End If

    End Sub

    Private Function LoadFile() As Boolean
        Dim sonuc As Boolean = True
        Try
            ' The remainder is treated as a path under /data/monitor/; for example "audio:a/b.gsm"
            ' becomes "a/b.gsm", is stored locally as "a-b.gsm" and is converted to "a-b.wav".
            FileName = FileName.Replace("audio:", "")
            Dim conf As Model.Dto.Config.UygulamaConfig = Model.Servis.AyarServis.SelvirenAyarlarınıOku()
            Dim transfer As New SshTransfer("root", "SSH_ROOT_PASSWORD", conf.ServerIp)
            If transfer.Connect() Then

                ' Slashes become dashes so the remote subpath collapses into a single file name in
                ' the sound folder, and a copy left from an earlier download is removed first.
                If IO.File.Exists(Application.StartupPath & "\sound\" & FileName.Replace("/", "-")) Then
                    IO.File.Delete(Application.StartupPath & "\sound\" & FileName.Replace("/", "-"))
                End If
                If Not FileName.EndsWith(".wav") Then
                    ' Any WAV left from an earlier conversion is also removed, so the conversion
                    ' does not meet an existing output file.
                    If IO.File.Exists(Application.StartupPath & "\sound\" & FileName.Replace("/", "-").Replace(".gsm", ".wav").Replace(".g729", ".wav")) Then IO.File.Delete(Application.StartupPath & "\sound\" & FileName.Replace("/", "-").Replace(".gsm", ".wav").Replace(".g729", ".wav"))
                End If

                Try

                    ' A Return inside this Try still runs the Finally block, so the transfer is
                    ' disconnected on success, failure and exception alike.
                    If transfer.DownloadFile("/data/monitor/" & FileName, Application.StartupPath & "\sound\" & FileName.Replace("/", "-")) = True Then
                        FileName = FileName.Replace("/", "-")
                        If Not FileName.EndsWith(".wav") Then

                            Dim cevir As New Process()
                            ' Only the .gsm and .g729 extensions are mapped to .wav, and ffmpeg
                            ' runs with the sound folder as its working directory, so bare file
                            ' names resolve there.
                            Dim wav_dosya_adi As String = FileName.Replace(".gsm", ".wav").Replace(".g729", ".wav")
                            cevir.StartInfo.WorkingDirectory = IO.Path.Combine(Application.StartupPath, "sound")
                            cevir.StartInfo.FileName = "ffmpeg.exe"
                            cevir.StartInfo.Arguments = "-i """ & FileName & """ """ & wav_dosya_adi & """"
                            cevir.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
                            cevir.Start()
                            ' FileName is switched to the WAV name before the wait, so PlaySound
                            ' and the save button use the converted file.
                            FileName = FileName.Replace(".gsm", ".wav").Replace(".g729", ".wav")
                            ' Polls up to 31 times with one-second sleeps, which is about 31
                            ' seconds in total, and leaves early once ffmpeg exits; DoEvents keeps
                            ' the form responsive meanwhile.
                            For i As Integer = 0 To 30
                                'Eğer işlem bittiyse, döngüyü sonlandır.
                                If cevir.HasExited Then
                                    Exit For
                                End If

                                cevir.Refresh()
                                Application.DoEvents()
                                System.Threading.Thread.Sleep(1000)
                            Next

                            ' A conversion that is still running is asked to close through its
                            ' main window rather than being killed.
                            If Not cevir.HasExited Then
                                'Henüz işlem bitmediyse kapatmayı dene
                                cevir.CloseMainWindow()
                            End If
                            ' Close releases the Process object's resources; it does not end the
                            ' external process.
                            cevir.Close()

                        End If
                        Return True
                    Else
                        MessageBox.Show("Dosya okunamadı")
                        Return False
                    End If

                Catch ex As Exception
                    MessageBox.Show(ex.ToString, "Dosya okunamadı")
                    sonuc = False
                Finally
                    transfer.DisconnectScp()
                End Try
                btnSave.Visible = True
            Else
                MessageBox.Show("Bağlantı kurulamadı")
                btnSave.Visible = False
                sonuc = False
            End If
        Catch ex As Exception
            ' The outer handler covers failures that occur before or outside the download, such as
            ' reading the configuration or connecting.
            MessageBox.Show(ex.ToString, "Dosya okunamadı")
            btnSave.Visible = False
            sonuc = False
        End Try
        Return sonuc
    End Function

    Private WithEvents seekBar As System.Windows.Forms.TrackBar
    Private WithEvents btnPlayPause As DevExpress.XtraEditors.SimpleButton
    Private lblTime As System.Windows.Forms.Label
    Private WithEvents tmr As System.Windows.Forms.Timer
    Private seeking As Boolean = False
    Private Sub BuildPlayerControls()
        Me.seekBar = New System.Windows.Forms.TrackBar() With {
            .Location = New System.Drawing.Point(8, 6),
            .AutoSize = False,
            .Size = New System.Drawing.Size(421, 30),
            .TickStyle = System.Windows.Forms.TickStyle.None,
            .Minimum = 0,
            .Maximum = 1000,
            .TabStop = False
        }

        Me.lblTime = New System.Windows.Forms.Label() With {
            .AutoSize = True,
            .Location = New System.Drawing.Point(12, 40),
            .Text = "00:00 / 00:00"
        }

        Me.btnPlayPause = New DevExpress.XtraEditors.SimpleButton() With {
            .Location = New System.Drawing.Point(170, 61),
            .Size = New System.Drawing.Size(75, 23),
            .Text = "Duraklat"
        }

        Me.tmr = New System.Windows.Forms.Timer() With {.Interval = 250}

        Me.Controls.Add(seekBar)
        Me.Controls.Add(lblTime)
        Me.Controls.Add(btnPlayPause)
        tmr.Start()
    End Sub

    ''' <summary>
    ''' Minutes come from the total rather than the minutes component, so long recordings do not
    ''' wrap at an hour; for example 4,505,000 ms gives 75:05. Negative input shows as 00:00.
    ''' </summary>
    Private Shared Function FormatMs(ms As Long) As String
        If ms < 0 Then ms = 0
        Dim ts As TimeSpan = TimeSpan.FromMilliseconds(ms)
        Dim m As Integer = CInt(Math.Floor(ts.TotalMinutes))
        Dim s As Integer = ts.Seconds
        Return String.Format("{0:00}:{1:00}", m, s)
    End Function

    Private Sub PlaySound()
        ' The controls and timer are created only once a file is ready, so tmr_Tick never runs
        ' without them.
        BuildPlayerControls()

        ' The True argument turns on LibVLC debug logging. The library instance must outlive the
        ' player created from it, which is why StopPlayer disposes it last.
        vlcLib = New LibVLC(True)
        Dim med As New Media(vlcLib, New Uri(Application.StartupPath & "\sound\" & FileName))
        vlcPlayer = New LibVLCSharp.Shared.MediaPlayer(med)
        vlcPlayer.Play()

    End Sub

    ''' <summary>
    ''' The timer is stopped first so no tick reads a disposed player, and the player is disposed
    ''' before the library it came from. Errors are swallowed so that closing the form is never
    ''' blocked.
    ''' </summary>
    Private Sub StopPlayer()
        Try
            If tmr IsNot Nothing Then tmr.Stop()
            If vlcPlayer IsNot Nothing Then
                vlcPlayer.Stop()
                vlcPlayer.Dispose()
                vlcPlayer = Nothing
            End If
            If vlcLib IsNot Nothing Then
                vlcLib.Dispose()
                vlcLib = Nothing
            End If
        Catch
            ' yut
        End Try
    End Sub
    ' İlerleme/kalan durum güncelle
    Private Sub tmr_Tick(sender As Object, e As EventArgs) Handles tmr.Tick
        If vlcPlayer Is Nothing Then Exit Sub

        Dim len = vlcPlayer.Length
        Dim cur = vlcPlayer.Time

        If Not seeking AndAlso len > 0 Then
            ' 0..1000 ölçeğine çevir
            Dim pos As Integer = CInt(Math.Min(1000, Math.Max(0, (cur * 1000) \ len)))
            seekBar.Value = pos
        End If

        lblTime.Text = FormatMs(cur) & " / " & FormatMs(len)

        ' Buton metnini duruma göre değiştir
        Select Case vlcPlayer.State
            ' The button text names what a click will do, which matches the branches in
            ' btnPlayPause_Click.
            Case VLCState.Playing
                btnPlayPause.Text = "Duraklat"
            Case VLCState.Ended, VLCState.Stopped
                btnPlayPause.Text = "Baştan Oynat"
            Case Else
                btnPlayPause.Text = "Oynat"
        End Select
    End Sub

    ' === SLIDER: sürükleme / seek ===
    Private Sub seekBar_MouseDown(sender As Object, e As MouseEventArgs) Handles seekBar.MouseDown
        ' While this flag is set, tmr_Tick stops moving the bar, so it does not jump back under
        ' the user's cursor during a drag.
        seeking = True
    End Sub

    Private Sub seekBar_MouseUp(sender As Object, e As MouseEventArgs) Handles seekBar.MouseUp
        ApplySeek()
    End Sub

    ' (Opsiyonel) klavye ile tıklayınca da anında atlasın:
    Private Sub seekBar_KeyUp(sender As Object, e As KeyEventArgs) Handles seekBar.KeyUp
        ApplySeek()
    End Sub

    Private Sub ApplySeek()
        Try
            If vlcPlayer Is Nothing OrElse vlcPlayer.Length <= 0 Then Exit Sub
            ' Reverses the tick mapping; for example a bar value of 250 on a 120,000 ms recording
            ' seeks to 30,000 ms.
            Dim target As Long = (vlcPlayer.Length * seekBar.Value) \ 1000
            ' Bitmiş veya durmuşsa oynatmaya devam etsin:
            If vlcPlayer.State = VLCState.Ended OrElse vlcPlayer.State = VLCState.Stopped Then
                ' An ended or stopped player is restarted before the time is set, so the seek
                ' lands in active playback.
                vlcPlayer.Play()
            End If
            vlcPlayer.Time = target
        Finally
            ' Clearing the flag in Finally means the timer resumes updating even when the method
            ' exits early.
            seeking = False
        End Try
    End Sub

    ' === PLAY / PAUSE ===
    Private Sub btnPlayPause_Click(sender As Object, e As EventArgs) Handles btnPlayPause.Click
        If vlcPlayer Is Nothing Then Exit Sub
        Select Case vlcPlayer.State
            ' After Ended or Stopped, calling Stop and then Play restarts from the beginning; in
            ' every other state Pause toggles between pausing and resuming.
            Case VLCState.Ended, VLCState.Stopped
                ' Baştan oynat
                vlcPlayer.Stop()
                vlcPlayer.Play()
            Case Else
                ' Duraklat/kaldığı yerden devam
                vlcPlayer.Pause() ' Toggle davranışı
        End Select
    End Sub
    Private Sub btnOk_Click(sender As System.Object, e As System.EventArgs)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        Dim fs As New SaveFileDialog
        fs.Filter = "wav dosyası (*.wav)|*.wav"
        ' The suggested name is the flattened local name, which is the WAV name when a conversion
        ' took place.
        fs.FileName = Me.FileName
        If fs.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Copies the local file, overwriting any chosen target, and then logs the save using
            ' the local name.
            IO.File.Copy(Application.StartupPath & "\sound\" & FileName, fs.FileName, True)
            publicitems.LogDb("Ses Kaydı", "Ses Kaydı Bilgisayara kaydedildi. Dosya : " & FileName)
        End If
    End Sub

End Class
