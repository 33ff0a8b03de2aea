''' <summary>
''' Drives an audio capture ActiveX control from a settings form, which records to a wave, WMA, MP3
''' or M4a file. Form1_Load fills the device, input, profile and format lists and sets slider
''' ranges. btnStart_Click copies every setting onto the control, asks for a file name and calls
''' Start last, after all properties are set. btnStop_Click stops the control and re-enables the
''' controls that start disabled. The slider, scroll bar, divisor and colour handlers push their
''' values to the control at any time, so the live waveform display and pitch can change during a
''' recording.
''' </summary>
Public Class Form1

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer

        'add playback device to combobox 
        For i = 0 To AxAudioCapture1.GetPlaybackDeviceCount - 1
            Me.cboplaybackdevice.Items.Add(AxAudioCapture1.GetPlaybackDeviceName(i))
        Next
        If Me.cboplaybackdevice.Items.Count > 0 Then
            Me.cboplaybackdevice.SelectedIndex = 0
        End If
        For i = 0 To AxAudioCapture1.AudioDevices.Count - 1
            Me.cboaudiodevice.Items.Add(AxAudioCapture1.AudioDevices.FindDeviceName(i))
        Next
        If Me.cboaudiodevice.Items.Count > 0 Then
            Me.cboaudiodevice.SelectedIndex = 0
        End If
        For i = 0 To AxAudioCapture1.AudioInputPins.Count - 1
            Me.cboaudioinput.Items.Add(AxAudioCapture1.AudioInputPins.FindInputPinName(i))
        Next
        If Me.cboaudioinput.Items.Count > 0 Then
            Me.cboaudioinput.SelectedIndex = 0
        End If
        For i = 0 To AxAudioCapture1.WMVProfiles.Count - 1
            Me.cbowma.Items.Add(AxAudioCapture1.WMVProfiles.FindWMVProfileName(i))
        Next
        If Me.cbowma.Items.Count > 0 Then
            Me.cbowma.SelectedIndex = 0
        End If
        ' The bitrate list is ordered so that index 13 is "160", the ceiling enforced for 22050 Hz
        ' MP3, and index 15, the default, is "224".
        Me.cbomp3bitrate.Items.Add("8")
        Me.cbomp3bitrate.Items.Add("16")
        Me.cbomp3bitrate.Items.Add("24")
        Me.cbomp3bitrate.Items.Add("32")
        Me.cbomp3bitrate.Items.Add("40")
        Me.cbomp3bitrate.Items.Add("48")
        Me.cbomp3bitrate.Items.Add("56")
        Me.cbomp3bitrate.Items.Add("64")
        Me.cbomp3bitrate.Items.Add("80")
        Me.cbomp3bitrate.Items.Add("96")
        Me.cbomp3bitrate.Items.Add("112")
        Me.cbomp3bitrate.Items.Add("128")
        Me.cbomp3bitrate.Items.Add("144")
        Me.cbomp3bitrate.Items.Add("160")
        Me.cbomp3bitrate.Items.Add("192")
        Me.cbomp3bitrate.Items.Add("224")
        Me.cbomp3bitrate.Items.Add("256")
        Me.cbomp3bitrate.Items.Add("320")
        Me.cbomp3bitrate.SelectedIndex = 15
        Me.cboChannel.Items.Add("Mono")
        Me.cboChannel.Items.Add("Stereo")
        Me.cboChannel.SelectedIndex = 1
        Me.cbomp3channel.Items.Add("Mono")
        Me.cbomp3channel.Items.Add("Stereo")
        Me.cbomp3channel.SelectedIndex = 1
        Me.cbobitpersample.Items.Add("8 bit")
        Me.cbobitpersample.Items.Add("16 bit")
        Me.cbobitpersample.SelectedIndex = 1
        Me.cbofreq.Items.Add("8000")
        Me.cbofreq.Items.Add("11025")
        Me.cbofreq.Items.Add("22050")
        Me.cbofreq.Items.Add("44100")
        Me.cbofreq.SelectedIndex = 3
        Me.cbomp3freq.Items.Add("22050")
        Me.cbomp3freq.Items.Add("44100")
        Me.cbomp3freq.SelectedIndex = 1
        ' TrackBar1 spans 0 to 40 with 20 in the middle, so the pitch sent to the control, Value -
        ' 20, runs from -20 to 20 and starts at 0.
        Me.TrackBar1.Minimum = 0
        Me.TrackBar1.Maximum = 40
        Me.TrackBar1.Value = 20
        ' TrackBar2 spans 0 to 10 and is scaled by 0.1 wherever it is read, so the record level
        ' runs from 0.0 to 1.0 and starts at full, 1.0.
        Me.TrackBar2.Minimum = 0
        Me.TrackBar2.Maximum = 10
        Me.TrackBar2.Value = 10
    End Sub

    Private Sub chkcaptureplaybackdevice_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkcaptureplaybackdevice.CheckedChanged
        ' The playback device list is only usable while capturing from the playback device, but
        ' btnStart_Click still passes its index whichever way the box is checked.
        If Me.chkcaptureplaybackdevice.Checked Then
            Me.cboplaybackdevice.Enabled = True
        Else
            Me.cboplaybackdevice.Enabled = False
        End If
    End Sub

    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        Dim strfilename As String
        Dim lngsamplerate As Integer
        Dim lngaudiobitrate As Integer

        'Starts AudioCapture
        Me.btnbgcolor.Enabled = False
        Me.btnleftchannel.Enabled = False
        Me.btnrightchannel.Enabled = False
        If Me.chkusepitch.Checked = False Then
            Me.TrackBar1.Enabled = False
        End If
        Me.chkusepitch.Enabled = False

        If Me.chkcaptureplaybackdevice.Checked Then
            Me.AxAudioCapture1.CapturePlaybackDevice = True
        Else
            Me.AxAudioCapture1.CapturePlaybackDevice = False
        End If
        Me.AxAudioCapture1.PlaybackDevice = Me.cboplaybackdevice.SelectedIndex

        'Set to show wave form or not
        Me.AxAudioCapture1.ShowWaveForm = Me.chkshowwaveform.Checked

        'Set window caption
        Me.AxAudioCapture1.SetWaveWndCaption(Me.txtcaption.Text)

        'Set the owner of waveform window
        Me.AxAudioCapture1.SetWaveWndOwner(Me.PictureBox1.Handle)

        'Show the wave window as popup or not
        Me.AxAudioCapture1.SetWaveWndPopUp(Me.chkshowpopup.Checked)

        'Set the position of the waveform window
        Me.AxAudioCapture1.SetWaveWndPos(Me.txtleft.Text, Me.txttop.Text, Me.txtwidth.Text, Me.txtheight.Text)

        If Me.chkcaptureplaybackdevice.Checked Then
            Me.AxAudioCapture1.CapturePlaybackDevice = True
        Else
            Me.AxAudioCapture1.CapturePlaybackDevice = False
        End If

        Me.AxAudioCapture1.SetWaveWndStyle(1)

        'Sets Output type
        If Me.optwave.Checked Then
            If Me.cboChannel.SelectedIndex = 0 Then
                Me.AxAudioCapture1.WaveChannels = 1
            Else
                Me.AxAudioCapture1.WaveChannels = 2
            End If
            If Me.cboChannel.SelectedIndex = 0 Then
                Me.AxAudioCapture1.WaveChannels = 1
            Else
                Me.AxAudioCapture1.WaveChannels = 2
            End If
            If Me.cbobitpersample.SelectedIndex = 0 Then
                Me.AxAudioCapture1.WaveBitsPerSample = 1
            Else
                Me.AxAudioCapture1.WaveBitsPerSample = 2
            End If
            ' Val reads the leading digits of the chosen item, e.g. "44100" gives 44100.
            Me.AxAudioCapture1.WaveSamplesPerSec = Val(Me.cbofreq.Items(Me.cbofreq.SelectedIndex))

            Me.SaveFileDialog1.DefaultExt = "wav"
            Me.SaveFileDialog1.Filter = "Wave File (*.wav)|*.wav"
            If Me.SaveFileDialog1.ShowDialog() <> DialogResult.OK Then
                ' Cancel records nothing; Stop unlocks what was locked above.
                btnStop_Click(sender, e)
                Exit Sub
            End If

            strfilename = Me.SaveFileDialog1.FileName
            Me.txtfilename.Text = strfilename

            Me.AxAudioCapture1.OutputType = 0  'Wave
        End If

        ' Output formats are tested in turn with separate Ifs. The chosen option decides which
        ' dialog filter is shown, which OutputType is set and which file name is used.
        If Me.optwma.Checked Then
            Me.SaveFileDialog1.DefaultExt = "wma"
            Me.SaveFileDialog1.Filter = "WMA File (*.wma)|*.wma"
            If Me.SaveFileDialog1.ShowDialog() <> DialogResult.OK Then
                btnStop_Click(sender, e)
                Exit Sub
            End If

            strfilename = Me.SaveFileDialog1.FileName
            Me.txtfilename.Text = strfilename

            Me.AxAudioCapture1.OutputType = 1  'WMA
            Me.AxAudioCapture1.WMVProfile = Me.cbowma.SelectedIndex
        End If

        ' MP3 gets channels, bitrate and sample rate from its own lists, which are separate from
        ' the wave lists.
        If Me.optMP3.Checked Then
            Me.SaveFileDialog1.DefaultExt = "MP3"
            Me.SaveFileDialog1.Filter = "MP3 File (*.mp3)|*.mp3"
            If Me.SaveFileDialog1.ShowDialog() <> DialogResult.OK Then
                btnStop_Click(sender, e)
                Exit Sub
            End If

            strfilename = Me.SaveFileDialog1.FileName
            Me.txtfilename.Text = strfilename

            Me.AxAudioCapture1.OutputType = 2  'MP3
            If Me.cbomp3channel.SelectedIndex = 0 Then
                Me.AxAudioCapture1.MP3Channels = 1
            Else
                Me.AxAudioCapture1.MP3Channels = 2
            End If

            ' Index 0 of cbomp3freq is 22050 Hz. At that rate the bitrate must be 160 or lower.
            ' The default of 224 is refused with a message, while the default 44100 Hz accepts
            ' every listed bitrate.
            If Me.cbomp3freq.SelectedIndex = 0 Then
                lngaudiobitrate = Val(Me.cbomp3bitrate.Items(Me.cbomp3bitrate.SelectedIndex)) 'get audiobitrate
                If lngaudiobitrate > 160 Then
                    MsgBox("your bitrate must equal or smaller than 160")
                    ' This returns before Start, after the save dialog has already been shown, and
                    ' unlocks what was locked above.
                    btnStop_Click(sender, e)
                    Exit Sub
                End If
            End If
            ' The bitrate is read again here because the check above only runs for 22050 Hz.
            lngaudiobitrate = Val(Me.cbomp3bitrate.Items(Me.cbomp3bitrate.SelectedIndex)) 'get audiobitrate
            Me.AxAudioCapture1.MP3AudioBitrate = lngaudiobitrate
            lngsamplerate = Val(Me.cbomp3freq.Items(Me.cbomp3freq.SelectedIndex))

            Me.AxAudioCapture1.MP3SampleRate = lngsamplerate
        End If

        If Me.optM4a.Checked Then
            Me.SaveFileDialog1.DefaultExt = "M4a"
            Me.SaveFileDialog1.Filter = "M4a File (*.m4a)|*.m4a"
            If Me.SaveFileDialog1.ShowDialog() <> DialogResult.OK Then
                btnStop_Click(sender, e)
                Exit Sub
            End If

            strfilename = Me.SaveFileDialog1.FileName
            Me.txtfilename.Text = strfilename

            Me.AxAudioCapture1.OutputType = 3  'm4a
            Me.AxAudioCapture1.M4aBitrate = Me.txtm4aaudiobitrate.Text
            ' When automatic bandwidth is checked, -1 is sent instead of the text box value, and
            ' M4aQuality is set only in the other branch.
            If Me.chkautobandwidth.Checked Then
                Me.AxAudioCapture1.M4aBandWidth = -1
            Else
                Me.AxAudioCapture1.M4aBandWidth = Me.txtm4abandwidth.Text
                Me.AxAudioCapture1.M4aQuality = Me.txtm4aquality.Text
            End If

        End If

        ' The current slider value is applied at start, e.g. 7 gives 0.7. TrackBar2_Scroll only
        ' covers later moves.
        Me.AxAudioCapture1.RecordLevel = Me.TrackBar2.Value * 0.1

        ' CheckState is passed as its enum value, 0 when unchecked and 1 when checked.
        Me.AxAudioCapture1.UsePitch = Me.chkusepitch.CheckState
        If Me.chkusepitch.Checked Then
            Me.AxAudioCapture1.PitchValue = Me.TrackBar1.Value - 20
        End If

        Me.AxAudioCapture1.AudioDevice = Me.cboaudiodevice.SelectedIndex
        Me.AxAudioCapture1.AudioInputPin = Me.cboaudioinput.SelectedIndex


        ' The file name and every property above are set before Start, because Start is the step
        ' that begins recording with them.
        Me.AxAudioCapture1.AudioFileName = strfilename
        Me.txtfilename.Text = strfilename
        Me.AxAudioCapture1.Start()


        ' Start and Stop are toggled so that only one of them is enabled at a time.
        Me.btnStart.Enabled = False
        Me.btnStop.Enabled = True

    End Sub

    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        ' Stop also serves as the unlock path for btnStart_Click's early exits, so it re-enables
        ' every control that start disables.
        Me.AxAudioCapture1.Stop()
        Me.btnbgcolor.Enabled = True
        Me.btnleftchannel.Enabled = True
        Me.btnrightchannel.Enabled = True
        Me.TrackBar1.Enabled = True
        Me.chkusepitch.Enabled = True
        Me.btnStart.Enabled = True
        Me.btnStop.Enabled = False
    End Sub

    Private Sub btnpause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnpause.Click
        ' Pause and Resume swap their enabled states so that only the opposite action is offered.
        Me.AxAudioCapture1.Pause()
        Me.btnpause.Enabled = False
        Me.btnresume.Enabled = True
    End Sub

    Private Sub btnresume_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnresume.Click
        Me.AxAudioCapture1.Resume()
        Me.btnpause.Enabled = True
        Me.btnresume.Enabled = False
    End Sub

    Private Sub btnbgcolor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnbgcolor.Click
        'Sets background color.
        If Me.ColorDialog1.ShowDialog() = DialogResult.OK Then
            Me.AxAudioCapture1.SetWaveWndBgColor(Color2Uint32(Me.ColorDialog1.Color))
        End If
    End Sub

    ''' <summary>
    ''' ColorTranslator.ToOle gives the colour as an Integer in OLE form, with red in the low byte.
    ''' Its bytes are then reread as UInt32, so the bit pattern is kept unchanged. For example,
    ''' Color.Red gives 255 (bytes FF 00 00 00), which reads back as 255. A negative Integer, such
    ''' as the high-bit form ToOle returns for system colours, becomes a value of 2^31 or more
    ''' rather than raising an overflow.
    ''' </summary>
    Public Function Color2Uint32(ByVal clr As Color) As UInt32
        Dim b() As Byte
        Dim ilong As Integer
        ilong = ColorTranslator.ToOle(clr)
        b = BitConverter.GetBytes(ilong)
        Color2Uint32 = BitConverter.ToUInt32(b, 0)
    End Function

    Private Sub btnleftchannel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnleftchannel.Click
        'Sets left channel color.
        If Me.ColorDialog1.ShowDialog() = DialogResult.OK Then
            ' The first argument picks the channel: 0 here for left and 1 in btnrightchannel_Click
            ' for right.
            Me.AxAudioCapture1.SetWaveWndColor(0, Color2Uint32(Me.ColorDialog1.Color))
        End If
    End Sub

    Private Sub btnrightchannel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnrightchannel.Click
        'Sets right channel color.
        If Me.ColorDialog1.ShowDialog() = DialogResult.OK Then
            Me.AxAudioCapture1.SetWaveWndColor(1, Color2Uint32(Me.ColorDialog1.Color))
        End If
    End Sub

    Private Sub NumericUpDownDivisor_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownDivisor.ValueChanged
        ' The divisor's Decimal value is converted implicitly to the method's argument type on
        ' each change.
        Me.AxAudioCapture1.SetWaveWndDivisor(NumericUpDownDivisor.Value)
    End Sub

    Private Sub HScrollLeft_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HScrollLeft.Scroll
        ' The "down" box decides the sign of the offset. For example, a scroll value of 30 sends
        ' 30 when checked and -30 when unchecked. The text box shows the same signed number that
        ' was sent.
        If Me.chkleftdown.Checked Then
            Me.AxAudioCapture1.SetWaveWndOffset(0, Me.HScrollLeft.Value)
            Me.txtleftoffset.Text = Me.HScrollLeft.Value
        Else
            Me.AxAudioCapture1.SetWaveWndOffset(0, Me.HScrollLeft.Value * -1)
            Me.txtleftoffset.Text = Me.HScrollLeft.Value * -1
        End If

    End Sub

    Private Sub HScrollRight_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HScrollRight.Scroll
        ' This mirrors HScrollLeft_Scroll with channel index 1 and the right-side controls.
        If Me.chkrightdown.Checked Then
            Me.AxAudioCapture1.SetWaveWndOffset(1, Me.HScrollRight.Value)
            Me.txtrightoffset.Text = Me.HScrollRight.Value
        Else
            Me.AxAudioCapture1.SetWaveWndOffset(1, Me.HScrollRight.Value * -1)
            Me.txtrightoffset.Text = Me.HScrollRight.Value * -1
        End If
    End Sub

    Private Sub chkleftdown_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkleftdown.CheckedChanged

    End Sub

    Private Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll
        ' Pitch is applied while the slider moves, so it can change during recording when pitch is
        ' enabled.
        Me.AxAudioCapture1.PitchValue = Me.TrackBar1.Value - 20
    End Sub

    Private Sub cmdpitchdefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdpitchdefault.Click
        ' This sets the slider back to its centre, which maps to a pitch of 0. Setting Value in
        ' code does not raise Scroll, so PitchValue is only updated on the next slider move or at
        ' start.
        Me.TrackBar1.Value = 20
    End Sub

    Private Sub TrackBar2_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar2.Scroll
        Me.AxAudioCapture1.RecordLevel = Me.TrackBar2.Value * 0.1
    End Sub

    Private Sub chkautobandwidth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkautobandwidth.CheckedChanged
        ' The bandwidth box is disabled while automatic bandwidth is on, because btnStart_Click
        ' then sends -1 instead of its text.
        If Me.chkautobandwidth.Checked Then
            Me.txtm4abandwidth.Enabled = False
        Else
            Me.txtm4abandwidth.Enabled = True
        End If
    End Sub
End Class
