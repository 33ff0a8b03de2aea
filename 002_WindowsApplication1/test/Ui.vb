Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs Form1 as the program does, on a thread of its own with its messages pumped, and answers
''' its dialogs from a timer as a user would.
''' </summary>
Module Ui
    Public ReadOnly SoundCard As String = FindSoundCard()

    Private Function FindSoundCard() As String
        Dim folder = AppDomain.CurrentDomain.BaseDirectory
        While Not Directory.Exists(Path.Combine(folder, "stubs", "soundcard"))
            folder = Path.GetDirectoryName(folder.TrimEnd(Path.DirectorySeparatorChar))
        End While
        Return Path.Combine(folder, "stubs", "soundcard")
    End Function

    ''' <summary>Opens Form1 on the given sound card folder and hands it to the test body.</summary>
    Sub WithForm(ByVal soundCardFolder As String, ByVal body As Action(Of Form1))
        Dim failure As ExceptionDispatchInfo = Nothing
        Dim thread As New Thread(Sub()
                                     Environment.SetEnvironmentVariable("AUDIOCAPTURE_SOUNDCARD", soundCardFolder)
                                     Dim form As New Form1()
                                     Try
                                         form.Show()
                                         AnswerDialogs()
                                         Pump(0.2)
                                         body(form)
                                     Catch ex As Exception
                                         failure = ExceptionDispatchInfo.Capture(ex)
                                     Finally
                                         form.AxAudioCapture1.Stop()
                                         form.Dispose()
                                     End Try
                                 End Sub)
        thread.SetApartmentState(ApartmentState.STA)
        thread.Start()
        thread.Join()
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    Sub Pump(ByVal seconds As Double)
        Dim clock = Stopwatch.StartNew()
        While clock.Elapsed.TotalSeconds < seconds
            Application.DoEvents()
            Thread.Sleep(5)
        End While
    End Sub

    ''' <summary>The dialogs answered so far in the running test.</summary>
    Public Answered As List(Of Form)

    ''' <summary>When set, the dialogs are cancelled instead.</summary>
    Public Cancelling As Boolean

    ''' <summary>From now on, clicks the accept or OK button of every modal dialog that opens.</summary>
    Private Sub AnswerDialogs()
        Answered = New List(Of Form)
        Cancelling = False
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each open In Application.OpenForms.Cast(Of Form)().ToArray()
                                       If open.Modal Then
                                           Answered.Add(open)
                                           Dim answer = If(Cancelling, open.CancelButton, If(open.AcceptButton, open.Controls.OfType(Of Button).First(Function(b) b.Text = "OK")))
                                           answer.PerformClick()
                                       End If
                                   Next
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>Clicks Start, saving to the file name given, and records for the given time; the
    ''' clock returned runs from the moment Start returned.</summary>
    Function StartRecording(ByVal form As Form1, ByVal fileName As String, ByVal seconds As Double) As Stopwatch
        form.SaveFileDialog1.FileName = fileName
        form.btnStart.PerformClick()
        Dim clock = Stopwatch.StartNew()
        Pump(seconds)
        Return clock
    End Function

    ''' <summary>Moves a slider or scroll bar as the user does, raising its Scroll event.</summary>
    Sub Scroll(ByVal control As Control, ByVal value As Integer)
        Dim onScroll = control.GetType().GetMethod("OnScroll", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        If TypeOf control Is TrackBar Then
            DirectCast(control, TrackBar).Value = value
            onScroll.Invoke(control, {EventArgs.Empty})
        Else
            DirectCast(control, ScrollBar).Value = value
            onScroll.Invoke(control, {New ScrollEventArgs(ScrollEventType.ThumbPosition, value)})
        End If
    End Sub

    Function TempFile(ByVal extension As String) As String
        Return Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & extension)
    End Function
End Module
