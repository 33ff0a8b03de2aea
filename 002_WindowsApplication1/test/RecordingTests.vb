Imports NAudio.Wave

Public Class RecordingTests
    ''' <summary>
    ''' Each row gives list indexes for channels, bits and rate, the input pin index, the device
    ''' chosen by name, and the tone in Hz expected from that device and input. Index n of the
    ''' channel list means n+1 channels and index n of the bits list means 8*(n+1) bits; the second
    ''' row, for example, expects 2 channels of 16 bits.
    ''' </summary>
    <Theory>
    <InlineData(0, 0, 1, 2, "Microphone", 550)>
    <InlineData(1, 1, 0, 0, "USB Microphone", 660)>
    Public Sub RecordsWaveInTheChosenFormat(ByVal channel As Integer, ByVal bits As Integer, ByVal pin As Integer, ByVal rate As Integer, ByVal device As String, ByVal tone As Double)
        Dim file = TempFile(".wav")
        WithForm(SoundCard, Sub(form)
                                ' The device is picked by its text, not by index.
                                form.cboaudiodevice.Text = device
                                form.cboaudioinput.SelectedIndex = pin
                                form.cboChannel.SelectedIndex = channel
                                form.cbobitpersample.SelectedIndex = bits
                                form.cbofreq.SelectedIndex = rate
                                ' The clock runs from the moment Start returns, so its elapsed
                                ' time at Stop bounds how much audio should be in the file.
                                Dim clock = StartRecording(form, file, 1.5)
                                form.btnStop.PerformClick()
                                Assert.Equal(file, form.txtfilename.Text)
                                Assert.True(form.btnStart.Enabled)
                                Dim format As WaveFormat = Nothing
                                ' ReadChannel fills format by reference from the file header, so
                                ' the assertions compare what was written with the form's choices.
                                Dim samples = ReadChannel(file, 0, format)
                                Assert.Equal({channel + 1, 8 * (bits + 1), CInt(form.cbofreq.Text)}, {format.Channels, format.BitsPerSample, format.SampleRate})
                                ' Samples per channel divided by the rate gives seconds recorded,
                                ' which must lie from 0.15 s under to 0.05 s over the clock; a
                                ' clock at 1.52 s accepts 1.37 to 1.57 s.
                                Assert.InRange(samples.Length / format.SampleRate, clock.Elapsed.TotalSeconds - 0.15, clock.Elapsed.TotalSeconds + 0.05)
                                ' Frequency counts rising zero crossings, so 550 Hz over 1.5 s
                                ' gives about 825 crossings at any rate; the 10 Hz margin absorbs
                                ' a partial cycle at either end.
                                Assert.InRange(Frequency(samples, format.SampleRate), tone - 10, tone + 10)
                            End Sub)
    End Sub

    <Fact>
    Public Sub CancellingTheSaveDialogRecordsNothing()
        Dim file = TempFile(".wav")
        WithForm(SoundCard, Sub(form)
                                ' The timer now presses Cancel on the dialog Start opens, so Start
                                ' gets no file name.
                                Cancelling = True
                                StartRecording(form, file, 0.5)
                                Assert.True(form.btnStart.Enabled)
                                ' Start and the background colour button both stay enabled, so a
                                ' cancelled start leaves the form as it was.
                                Assert.True(form.btnbgcolor.Enabled)
                                Assert.False(IO.File.Exists(file))
                            End Sub)
    End Sub

    <Fact>
    Public Sub PauseLeavesThePausedSpanOut()
        Dim file = TempFile(".wav")
        WithForm(SoundCard, Sub(form)
                                ' Idle, the buttons do nothing.
                                form.btnpause.PerformClick()
                                form.btnresume.PerformClick()
                                form.btnStop.PerformClick()
                                ' The clock is stopped for the paused second and restarted at
                                ' resume, so its total covers only the 0.8 + 0.8 s of live
                                ' recording. The file length must match that total within the same
                                ' margins as above.
                                Dim clock = StartRecording(form, file, 0.8)
                                form.btnpause.PerformClick()
                                clock.Stop()
                                Pump(1.0)
                                form.btnresume.PerformClick()
                                clock.Start()
                                Pump(0.8)
                                form.btnStop.PerformClick()
                                Dim format As WaveFormat = Nothing
                                Dim samples = ReadChannel(file, 0, format)
                                Assert.InRange(samples.Length / format.SampleRate, clock.Elapsed.TotalSeconds - 0.15, clock.Elapsed.TotalSeconds + 0.05)
                            End Sub)
    End Sub

    <Fact>
    Public Sub RecordVolumeAndPitchActWhileRecording()
        Dim file = TempFile(".wav")
        WithForm(SoundCard, Sub(form)
                                ' Volume starts at 5 and pitch at 40 with pitch on; the first half
                                ' of the file is checked against these settings.
                                form.TrackBar2.Value = 5
                                form.chkusepitch.Checked = True
                                form.TrackBar1.Value = 40
                                StartRecording(form, file, 1.5)
                                ' Scroll sets the value and raises the Scroll event as a drag
                                ' would, so the change reaches the running recording.
                                Scroll(form.TrackBar2, 10)
                                Scroll(form.TrackBar1, 20)
                                Pump(1.5)
                                form.btnStop.PerformClick()
                                Dim format As WaveFormat = Nothing
                                Dim samples = ReadChannel(file, 0, format)
                                ' The windows at 0.5–1.3 s and 1.9–2.7 s stay clear of the change
                                ' at about 1.5 s. Volume 5 to 10 should double the peak (about 0.4
                                ' to 0.8), and pitch 40 to 20 should halve the tone (about 880 to
                                ' 440 Hz).
                                Dim before = Part(samples, format.SampleRate, 0.5, 1.3)
                                Dim after = Part(samples, format.SampleRate, 1.9, 2.7)
                                Assert.InRange(Frequency(before, format.SampleRate), 860, 900)
                                Assert.InRange(Frequency(after, format.SampleRate), 430, 450)
                                Assert.InRange(Peak(before), 0.3, 0.5)
                                Assert.InRange(Peak(after), 0.7, 0.9)
                            End Sub)
    End Sub

    <Fact>
    Public Sub RecordsTheChosenPlaybackDevice()
        Dim file = TempFile(".wav")
        WithForm(SoundCard, Sub(form)
                                ' Turning on playback capture enables the playback list; index 1
                                ' selects Speakers from the loaded list.
                                form.chkcaptureplaybackdevice.Checked = True
                                Assert.True(form.cboplaybackdevice.Enabled)
                                form.cboplaybackdevice.SelectedIndex = 1
                                StartRecording(form, file, 1.0)
                                form.btnStop.PerformClick()
                                Dim format As WaveFormat = Nothing
                                ' Channel index 1 is read here and is expected to carry a tone
                                ' near 1100 Hz.
                                Assert.InRange(Frequency(ReadChannel(file, 1, format), format.SampleRate), 1090, 1110)
                            End Sub)
    End Sub
End Class
