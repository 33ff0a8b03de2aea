''' <summary>
''' Records short clips through Form1 in WMA, MP3 and M4A and checks the encoded audio by running
''' ffprobe on the saved file. Each test picks a format and its settings on the form. It then calls
''' StartRecording, which presets the save dialog to a temp file, clicks Start and pumps messages
''' for a while, and clicks Stop to finish the file. Last, it compares ffprobe's codec, sample rate,
''' channel and bitrate line with the expected values. One test instead expects the form to refuse
''' its settings, and reads the text of the dialog that the Ui timer answered.
''' </summary>
Public Class EncodedFormatTests
    ''' <summary>Codec, sample rate, channels and bitrate of the file's audio stream, as ffprobe reads them.</summary>
    Private Shared Function Probe(ByVal fileName As String) As String
        ' The csv=p=0 writer drops the section name, so the stream gives one bare line of
        ' comma-separated values; the quotes keep a path with spaces as a single argument.
        Dim start As New ProcessStartInfo("ffprobe", "-v error -show_entries stream=codec_name,sample_rate,channels,bit_rate -of csv=p=0 """ & fileName & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        Using ffprobe = Process.Start(start)
            ' Output is read to the end before WaitForExit, since waiting first could stall once
            ' ffprobe fills the redirected pipe; Trim drops the trailing newline so the line
            ' compares equal to a plain string.
            Dim output = ffprobe.StandardOutput.ReadToEnd().Trim()
            ffprobe.WaitForExit()
            Return output
        End Using
    End Function

    <Fact>
    Public Sub RecordsWmaWithTheChosenProfile()
        Dim file = TempFile(".wma")
        WithForm(SoundCard, Sub(form)
                                form.optwma.Checked = True
                                ' Index 1 of the WMA profile list is expected to give stereo at
                                ' 44100 Hz and 64000 bit/s.
                                form.cbowma.SelectedIndex = 1
                                StartRecording(form, file, 1.5)
                                ' Stop comes before Probe so ffprobe reads the finished file.
                                form.btnStop.PerformClick()
                                Assert.Equal("wmav2,44100,2,64000", Probe(file))
                            End Sub)
    End Sub

    <Fact>
    Public Sub RecordsMp3WithTheChosenChannelsRateAndBitrate()
        Dim file = TempFile(".mp3")
        WithForm(SoundCard, Sub(form)
                                form.optMP3.Checked = True
                                ' Index 0 of the channel and frequency lists plus a typed bitrate
                                ' of 64 should come back as mono, 22050 Hz, 64000 bit/s.
                                form.cbomp3channel.SelectedIndex = 0
                                form.cbomp3freq.SelectedIndex = 0
                                form.cbomp3bitrate.Text = "64"
                                StartRecording(form, file, 1.5)
                                form.btnStop.PerformClick()
                                Assert.Equal("mp3,22050,1,64000", Probe(file))
                            End Sub)
    End Sub

    <Fact>
    Public Sub RefusesMp3At22050HzAbove160Kbps()
        Dim file = TempFile(".mp3")
        WithForm(SoundCard, Sub(form)
                                form.optMP3.Checked = True
                                ' Only the frequency changes, so the bitrate stays at its loaded
                                ' 224, which is above 160 at 22050 Hz.
                                form.cbomp3freq.SelectedIndex = 0
                                StartRecording(form, file, 0.5)
                                ' Answered holds each modal dialog the timer clicked; the last is
                                ' the refusal, whose text is read from its private msgbox_text
                                ' field by reflection.
                                Dim message = Answered.Last()
                                Assert.Equal("your bitrate must equal or smaller than 160",
                                             message.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(message))
                                ' After the refusal Start is enabled again and no file exists, so
                                ' the form is ready for another try.
                                Assert.True(form.btnStart.Enabled)
                                Assert.False(IO.File.Exists(file))
                            End Sub)
    End Sub

    <Fact>
    Public Sub RecordsM4aWithBandwidthAndQualityWhenAutoIsOff()
        Dim file = TempFile(".m4a")
        WithForm(SoundCard, Sub(form)
                                ' The designer keeps these two private; the user finds them by sight.
                                Dim auto = DirectCast(form.Controls.Find("chkautobandwidth", True)(0), CheckBox)
                                Dim bandwidth = form.Controls.Find("txtm4abandwidth", True)(0)
                                form.optM4a.Checked = True
                                ' Turning auto off enables the bandwidth box; the end of the test
                                ' checks that turning it back on disables the box.
                                auto.Checked = False
                                Assert.True(bandwidth.Enabled)
                                bandwidth.Text = "16000"
                                StartRecording(form, file, 1.5)
                                form.btnStop.PerformClick()
                                ' Only codec, rate and channels are pinned; StartsWith leaves the
                                ' bitrate open.
                                Assert.StartsWith("aac,44100,2,", Probe(file))
                                auto.Checked = True
                                Assert.False(bandwidth.Enabled)
                            End Sub)
    End Sub
End Class
