/*
 * Records about a second through AxAudioCapture on its own STA thread and replaces each captured
 * buffer from a SampleBuffer handler. It then checks that the WAV data written equals the replaced
 * buffers in order.
 */
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Threading;
using System.Windows.Forms;
using AxAUDIOCAPTURELib;
using NAudio.Wave;
using Xunit;

public class SampleBufferTests {
    [Fact]
    public void AHandlerSeesEveryBufferAndItsReplacementIsWritten() {
        string soundCard = AppDomain.CurrentDomain.BaseDirectory;
        while (!Directory.Exists(Path.Combine(soundCard, "stubs", "soundcard"))) soundCard = Path.GetDirectoryName(soundCard.TrimEnd('/'));
        Environment.SetEnvironmentVariable("AUDIOCAPTURE_SOUNDCARD", Path.Combine(soundCard, "stubs", "soundcard"));
        string file = Path.Combine(Path.GetTempPath(), Guid.NewGuid() + ".wav");
        List<byte[]> seen = new List<byte[]>();
        Exception failure = null;
        // Exceptions are caught into failure and asserted after Join, because an exception left
        // unhandled on this thread would not show up as this test failing.
        Thread ui = new Thread(() => {
            try {
                using (AxAudioCapture capture = new AxAudioCapture()) {
                    capture.SampleBuffer += (sender, e) => {
                        byte[] buffer = (byte[])e.pBuffer;
                        seen.Add(buffer);
                        // Every captured buffer is replaced by one of the same length holding its count.
                        e.pBuffer = Enumerable.Repeat((byte)seen.Count, buffer.Length).ToArray();
                    };
                    capture.WaveChannels = 1;
                    capture.WaveBitsPerSample = 1;
                    capture.WaveSamplesPerSec = 8000;
                    capture.AudioFileName = file;
                    capture.Start();
                    Stopwatch clock = Stopwatch.StartNew();
                    while (clock.Elapsed.TotalSeconds < 1) {
                        // DoEvents pumps pending window messages, so anything the control runs off
                        // the message queue gets to run during the one-second wait.
                        Application.DoEvents();
                        Thread.Sleep(5);
                    }
                    capture.Stop();
                }
            } catch (Exception ex) {
                failure = ex;
            }
        });
        ui.SetApartmentState(ApartmentState.STA);
        ui.Start();
        ui.Join();
        Assert.Null(failure);

        Assert.True(seen.Count > 5);
        Assert.Contains(seen.SelectMany(buffer => buffer), sample => sample != 128);
        // Buffer n (counting from 1) should come back as its own length of byte n, for example 400
        // bytes of 1 followed by 400 bytes of 2. Both sides cast the count to byte, so counts past
        // 255 wrap the same way.
        byte[] expected = seen.SelectMany((buffer, index) => Enumerable.Repeat((byte)(index + 1), buffer.Length)).ToArray();
        using (WaveFileReader reader = new WaveFileReader(file)) {
            byte[] written = new byte[reader.Length];
            reader.Read(written, 0, written.Length);
            Assert.Equal(expected, written);
        }
    }
}
