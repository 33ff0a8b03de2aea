''' <summary>
''' Checks the waveform window Form1 shows while recording, by drawing it to a bitmap and finding
''' where traces of a given colour lie. Picture renders a control with DrawToBitmap. Rows scans that
''' bitmap for pixels near a pure colour and returns the top and bottom rows they fill, or an empty
''' array. The tests set colours through the colour dialog, place the window with text boxes, and
''' move or shrink traces with the offset scroll bars and the divisor. They expect the window inside
''' PictureBox1 while recording, gone after Stop, absent with the waveform off, and shown in an
''' owned popup when that option is on.
''' </summary>
Public Class WaveWindowTests
    ''' <summary>The top and bottom rows of the picture that hold the colour given, a pure colour
    ''' whose lines may be drawn smoothed.</summary>
    Private Shared Function Rows(ByVal picture As Bitmap, ByVal color As Color) As Integer()
        Dim found As New List(Of Integer)
        For y = 0 To picture.Height - 1
            For x = 0 To picture.Width - 1
                Dim pixel = picture.GetPixel(x, y)
                ' A channel that is 255 in the pure colour must show above 100, and one that is 0
                ' must show below 60, which lets smoothed edges count. For red, a pixel of (180,
                ' 30, 20) matches but (180, 70, 20) does not.
                If {pixel.R, pixel.G, pixel.B}.Zip({color.R, color.G, color.B}, Function(shown, pure) If(pure = 255, shown > 100, shown < 60)).All(Function(near) near) Then found.Add(y)
            Next
        Next
        ' Rows are scanned top to bottom, so Min and Max give the top and bottom of the trace;
        ' with no match the result is empty, which Assert.NotEmpty and Assert.Empty rely on.
        Return If(found.Count = 0, {}, {found.Min(), found.Max()})
    End Function

    Private Shared Function Picture(ByVal window As Control) As Bitmap
        Dim bitmap As New Bitmap(window.Width, window.Height)
        window.DrawToBitmap(bitmap, New Rectangle(Point.Empty, window.Size))
        Return bitmap
    End Function

    <Fact>
    Public Sub ShowsTheWaveInsideThePictureBoxInTheChosenPlaceAndColours()
        WithForm(SoundCard, Sub(form)
                                For Each choice In {New With {.Button = form.btnbgcolor, .Color = Color.Blue},
                                                    New With {.Button = form.btnleftchannel, .Color = Color.Red},
                                                    New With {.Button = form.btnrightchannel, .Color = Color.Yellow}}
                                    ' The dialog colour is preset before each click and the timer
                                    ' presses OK, so each button takes this colour.
                                    form.ColorDialog1.Color = choice.Color
                                    choice.Button.PerformClick()
                                Next
                                form.txtleft.Text = "10"
                                form.txttop.Text = "20"
                                form.txtwidth.Text = "200"
                                form.txtheight.Text = "100"
                                ' Offsets keep the traces of the two channels, which hold the same tone, apart.
                                form.chkrightdown.Checked = True
                                ' Scroll raises a ThumbPosition scroll event at 60, as a user drag
                                ' would.
                                Scroll(form.HScrollRight, 60)
                                StartRecording(form, TempFile(".wav"), 0.5)
                                Dim window = form.PictureBox1.Controls.Cast(Of Control)().Single()
                                ' The window bounds follow the four text boxes: left 10, top 20,
                                ' width 200, height 100.
                                Assert.Equal(New Rectangle(10, 20, 200, 100), window.Bounds)
                                Dim shown = Picture(window)
                                ' The corner pixel must match the chosen background colour
                                ' exactly.
                                Assert.Equal(Color.Blue.ToArgb(), shown.GetPixel(0, 0).ToArgb())
                                Assert.NotEmpty(Rows(shown, Color.Red))
                                Assert.NotEmpty(Rows(shown, Color.Yellow))
                                form.btnStop.PerformClick()
                                ' Stop removes the window from PictureBox1.
                                Assert.Empty(form.PictureBox1.Controls)

                                ' With the waveform turned off, recording adds no window at all.
                                form.chkshowwaveform.Checked = False
                                StartRecording(form, TempFile(".wav"), 0.3)
                                Assert.Empty(form.PictureBox1.Controls)
                                form.btnStop.PerformClick()
                            End Sub)
    End Sub

    <Fact>
    Public Sub OffsetAndDivisorMoveAndShrinkATrace()
        WithForm(SoundCard, Sub(form)
                                StartRecording(form, TempFile(".wav"), 0.3)
                                Dim window = form.PictureBox1.Controls.Cast(Of Control)().Single()
                                ' The tone's amplitude is 0.8 of full scale in a window 240 high.
                                ' The tone is the same on both channels, so the right trace hides the left.
                                Dim full = Rows(Picture(window), Color.Cyan)
                                ' At amplitude 0.8 the cyan trace spans 0.8 × 120 = 96 rows each
                                ' side of the middle row 120, which gives rows 24 to 216, each
                                ' checked with 2 rows of slack.
                                Assert.InRange(full(0), 22, 26)
                                Assert.InRange(full(1), 214, 218)
                                form.chkleftdown.Checked = True
                                Scroll(form.HScrollLeft, 50)
                                form.NumericUpDownDivisor.Value = 2
                                ' Pumping lets the running window redraw with the new settings
                                ' before it is captured.
                                Pump(0.3)
                                ' Divisor 2 halves the amplitude to 48 rows. The lime trace, moved
                                ' down 50 to centre 170, should span rows 122 to 218, and the cyan
                                ' trace, still centred at 120, should span 72 to 168.
                                Dim moved = Rows(Picture(window), Color.Lime)
                                Dim right = Rows(Picture(window), Color.Cyan)
                                ' The scroll event copies the bar value into the offset text box.
                                Assert.Equal("50", form.txtleftoffset.Text)
                                Assert.InRange(moved(0), 120, 124)
                                Assert.InRange(moved(1), 216, 220)
                                Assert.InRange(right(0), 70, 74)
                                Assert.InRange(right(1), 166, 170)
                                form.btnStop.PerformClick()
                            End Sub)
    End Sub

    <Fact>
    Public Sub ThePopupStandsOnItsOwnWithTheCaption()
        WithForm(SoundCard, Sub(form)
                                form.chkshowpopup.Checked = True
                                form.txtcaption.Text = "Levels"
                                StartRecording(form, TempFile(".wav"), 0.5)
                                Assert.Empty(form.PictureBox1.Controls)
                                ' The popup is found among all open forms by its caption, and
                                ' Single fails unless exactly one matches.
                                Dim popup = Application.OpenForms.Cast(Of Form)().Single(Function(open) open.Text = "Levels")
                                ' Form1 owns the popup, and its first control draws the cyan
                                ' trace.
                                Assert.Same(form, popup.Owner)
                                Assert.NotEmpty(Rows(Picture(popup.Controls(0)), Color.Cyan))
                                form.btnStop.PerformClick()
                                ' Stop closes the popup as well.
                                Assert.DoesNotContain(popup, Application.OpenForms.Cast(Of Form)())
                            End Sub)
    End Sub
End Class
