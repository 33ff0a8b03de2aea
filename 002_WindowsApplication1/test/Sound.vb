Imports NAudio.Wave

''' <summary>Reads what a recording holds.</summary>
Module Sound
    ''' <summary>The samples of one channel of a WAV file, from -1 to 1.</summary>
    Function ReadChannel(ByVal fileName As String, ByVal channel As Integer, ByRef format As WaveFormat) As Single()
        Using reader As New WaveFileReader(fileName)
            Dim channels = reader.WaveFormat.Channels
            format = reader.WaveFormat
            Dim all(CInt(reader.SampleCount * channels) - 1) As Single
            Dim read = reader.ToSampleProvider().Read(all, 0, all.Length)
            Return Enumerable.Range(0, read \ channels).Select(Function(i) all(i * channels + channel)).ToArray()
        End Using
    End Function

    ''' <summary>The tone's frequency from the rising zero crossings of the samples.</summary>
    Function Frequency(ByVal samples As Single(), ByVal sampleRate As Integer) As Double
        Dim crossings = Enumerable.Range(1, samples.Length - 1).Count(Function(i) samples(i - 1) < 0 AndAlso samples(i) >= 0)
        Return crossings * sampleRate / samples.Length
    End Function

    Function Peak(ByVal samples As Single()) As Double
        Return samples.Max(Function(sample) Math.Abs(sample))
    End Function

    Function Part(ByVal samples As Single(), ByVal sampleRate As Integer, ByVal fromSecond As Double, ByVal toSecond As Double) As Single()
        Return samples.Skip(CInt(fromSecond * sampleRate)).Take(CInt((toSecond - fromSecond) * sampleRate)).ToArray()
    End Function
End Module
