''' <summary>
''' Checks what Form1's Load puts on screen. Opened on the sound card folder, the device, input and
''' playback lists hold that card's names, the WMA list has three profiles, each of these lists
''' starts on its first item, and the MP3 bitrate and frequency boxes show 224 and 44100. Opened on
''' a folder that does not exist, the form still shows, the lists stay empty, and a Start followed
''' by Stop writes no file.
''' </summary>
Public Class Form1LoadTests
    <Fact>
    Public Sub LoadFillsTheListsFromTheSoundCard()
        WithForm(SoundCard, Sub(form)
                                Assert.Equal({"Line Card", "USB Microphone"}, form.cboaudiodevice.Items.Cast(Of String)())
                                Assert.Equal({"Line In", "Microphone"}, form.cboaudioinput.Items.Cast(Of String)())
                                Assert.Equal({"Headphones", "Speakers"}, form.cboplaybackdevice.Items.Cast(Of String)())
                                Assert.Equal(3, form.cbowma.Items.Count)
                                For Each list In {form.cboaudiodevice, form.cboaudioinput, form.cboplaybackdevice, form.cbowma}
                                    Assert.Equal(0, list.SelectedIndex)
                                Next
                                Assert.Equal("224", form.cbomp3bitrate.Text)
                                Assert.Equal("44100", form.cbofreq.Text)
                            End Sub)
    End Sub

    <Fact>
    Public Sub LoadWithoutASoundCardLeavesTheListsEmpty()
        ' TempFile with an empty extension yields a fresh temp path that was never created,
        ' standing for a machine without a sound card.
        WithForm(TempFile(""), Sub(form)
                                   Assert.True(form.Visible)
                                   For Each list In {form.cboaudiodevice, form.cboaudioinput, form.cboplaybackdevice}
                                       Assert.Equal(0, list.Items.Count)
                                   Next
                                   ' With no device to record from, Start stays stopped.
                                   Dim file = TempFile(".wav")
                                   StartRecording(form, file, 0.3)
                                   form.btnStop.PerformClick()
                                   Assert.False(IO.File.Exists(file))
                               End Sub)
    End Sub
End Class
