// Stand-in for the ActiveX audio capture control (AUDIOCAPTURELib), which cannot be had here. It
// records from the stand-in sound card (SoundCard.cs) at real-time pace on the UI thread: WAV is
// written in process, WMA, MP3 and M4A are encoded by ffmpeg, fed 16-bit PCM on its standard input.
using System;
using System.Diagnostics;
using System.Globalization;
using System.IO;
using NAudio.Wave;
using NAudio.Wave.SampleProviders;

namespace AUDIOCAPTURELib {
    /// <summary>The control's event sink.</summary>
    public interface _DAudioCaptureEvents {
        /// <summary>Called with every captured buffer (a byte[] of PCM in the capture format); the
        /// buffer that comes back is the one written.</summary>
        void SampleBuffer(ref object pBuffer);
    }

    public partial class AudioCapture {
        private readonly _DAudioCaptureEvents sink;
        private System.Windows.Forms.Timer timer;
        private readonly Stopwatch clock = new Stopwatch();
        private long framesDone;
        private WaveFormat format;
        private WaveFileReader device;
        private ISampleProvider plain;
        private SmbPitchShiftingSampleProvider pitched;
        private Action<byte[]> write;
        private Action finish;

        public AudioCapture(_DAudioCaptureEvents sink) {
            this.sink = sink;
            AudioDevices = new AudioDevices();
            AudioInputPins = new AudioInputPins(this);
            WMVProfiles = new WMVProfiles();
        }

        public AudioDevices AudioDevices { get; private set; }
        public AudioInputPins AudioInputPins { get; private set; }
        public WMVProfiles WMVProfiles { get; private set; }
        public int AudioDevice { get; set; }
        public int AudioInputPin { get; set; }
        public bool CapturePlaybackDevice { get; set; }
        public int PlaybackDevice { get; set; }
        public string AudioFileName { get; set; }
        public int OutputType { get; set; }
        public int WaveChannels { get; set; } = 2;
        public int WaveBitsPerSample { get; set; } = 2;
        public int WaveSamplesPerSec { get; set; } = 44100;
        public int WMVProfile { get; set; }
        public int MP3Channels { get; set; } = 2;
        public int MP3AudioBitrate { get; set; } = 128;
        public int MP3SampleRate { get; set; } = 44100;
        public int M4aBitrate { get; set; } = 96000;
        public int M4aBandWidth { get; set; } = -1;
        public int M4aQuality { get; set; } = 100;
        public double RecordLevel { get; set; } = 1.0;
        public int UsePitch { get; set; }
        public int PitchValue { get; set; }

        public int GetPlaybackDeviceCount() {
            return SoundCard.PlaybackDevices().Length;
        }

        public string GetPlaybackDeviceName(int index) {
            return Path.GetFileNameWithoutExtension(SoundCard.At(SoundCard.PlaybackDevices(), index));
        }

        public void Start() {
            string source = CapturePlaybackDevice
                ? SoundCard.At(SoundCard.PlaybackDevices(), PlaybackDevice)
                : SoundCard.At(SoundCard.InputPins(AudioDevice), AudioInputPin);
            if (string.IsNullOrEmpty(AudioFileName) || source == null) return;

            device = new WaveFileReader(source);
            OpenOutput();
            ISampleProvider chain = new LoopingSampleProvider(device);
            if (chain.WaveFormat.Channels == 1 && format.Channels == 2) chain = new MonoToStereoSampleProvider(chain);
            if (chain.WaveFormat.Channels == 2 && format.Channels == 1) chain = new StereoToMonoSampleProvider(chain);
            if (chain.WaveFormat.SampleRate != format.SampleRate) chain = new WdlResamplingSampleProvider(chain, format.SampleRate);
            plain = chain;
            pitched = new SmbPitchShiftingSampleProvider(chain);

            framesDone = 0;
            clock.Restart();
            timer = new System.Windows.Forms.Timer { Interval = 50 };
            timer.Tick += (sender, e) => Capture();
            timer.Start();
            ShowWaveWindow();
        }

        public void Pause() {
            if (timer == null || !timer.Enabled) return;
            Capture();
            clock.Stop();
            timer.Stop();
        }

        public void Resume() {
            if (timer == null || timer.Enabled) return;
            clock.Start();
            timer.Start();
        }

        public void Stop() {
            if (timer == null) return;
            if (timer.Enabled) Capture();
            timer.Dispose();
            timer = null;
            HideWaveWindow();
            finish();
            device.Dispose();
        }

        /// <summary>Chooses the capture format from OutputType and opens the file's writer.</summary>
        private void OpenOutput() {
            if (OutputType == 0) {
                format = new WaveFormat(WaveSamplesPerSec, WaveBitsPerSample == 1 ? 8 : 16, WaveChannels);
                WaveFileWriter writer = new WaveFileWriter(AudioFileName, format);
                write = buffer => writer.Write(buffer, 0, buffer.Length);
                finish = writer.Dispose;
                return;
            }
            string codec;
            if (OutputType == 1) {
                WMVProfiles.Profile profile = WMVProfiles.Table[WMVProfile];
                format = new WaveFormat(profile.SampleRate, 16, profile.Channels);
                codec = "-c:a wmav2 -b:a " + profile.Bitrate + " -f asf";
            } else if (OutputType == 2) {
                format = new WaveFormat(MP3SampleRate, 16, MP3Channels);
                codec = "-c:a libmp3lame -b:a " + MP3AudioBitrate + "k -f mp3";
            } else {
                // M4A: AAC at 44.1 kHz stereo. M4aBandWidth (Hz) is ffmpeg's -cutoff, -1 leaving it
                // to the encoder. M4aQuality (1-500, 100 as a rule) sets the encoder's quantizer
                // lambda through -global_quality, scaled so that 100 gives its own default of 120;
                // the encoder stays in average-bitrate mode at M4aBitrate (bit/s).
                format = new WaveFormat(44100, 16, 2);
                codec = "-c:a aac -b:a " + M4aBitrate
                    + (M4aBandWidth == -1 ? "" : " -cutoff " + M4aBandWidth)
                    + " -global_quality:a " + (M4aQuality * 6 / 5) + " -f ipod";
            }
            ProcessStartInfo start = new ProcessStartInfo("ffmpeg",
                string.Format(CultureInfo.InvariantCulture, "-y -loglevel error -f s16le -ar {0} -ac {1} -i - {2} \"{3}\"",
                    format.SampleRate, format.Channels, codec, AudioFileName)) {
                UseShellExecute = false,
                RedirectStandardInput = true,
            };
            Process ffmpeg = Process.Start(start);
            Stream input = ffmpeg.StandardInput.BaseStream;
            write = buffer => input.Write(buffer, 0, buffer.Length);
            finish = () => {
                input.Close();
                ffmpeg.WaitForExit();
                ffmpeg.Dispose();
            };
        }

        /// <summary>Captures the frames due since the last call, hands them to the sink and writes
        /// what comes back. RecordLevel, UsePitch and PitchValue are read for every buffer.</summary>
        private void Capture() {
            long due = (long)(clock.Elapsed.TotalSeconds * format.SampleRate) - framesDone;
            if (due <= 0) return;
            framesDone += due;
            float[] samples = new float[due * format.Channels];
            pitched.PitchFactor = (float)Math.Pow(2, PitchValue / 20.0);
            int read = (UsePitch == 1 ? pitched : plain).Read(samples, 0, samples.Length);

            int bytes = format.BitsPerSample / 8;
            byte[] pcm = new byte[samples.Length * bytes];
            for (int i = 0; i < samples.Length; i++) {
                double sample = Math.Max(-1.0, Math.Min(1.0, (i < read ? samples[i] : 0f) * RecordLevel));
                if (bytes == 1) {
                    pcm[i] = (byte)Math.Round(sample * 127 + 128);
                } else {
                    short value = (short)Math.Round(sample * 32767);
                    pcm[2 * i] = (byte)value;
                    pcm[2 * i + 1] = (byte)(value >> 8);
                }
            }
            object buffer = pcm;
            sink.SampleBuffer(ref buffer);
            write((byte[])buffer);
            waveWindow.Draw((byte[])buffer, format);
        }

        /// <summary>Plays the device's file over and over.</summary>
        private class LoopingSampleProvider : ISampleProvider {
            private readonly WaveFileReader reader;
            private readonly ISampleProvider samples;

            public LoopingSampleProvider(WaveFileReader reader) {
                this.reader = reader;
                samples = reader.ToSampleProvider();
            }

            public WaveFormat WaveFormat { get { return samples.WaveFormat; } }

            public int Read(float[] buffer, int offset, int count) {
                int total = 0;
                while (total < count) {
                    int read = samples.Read(buffer, offset + total, count - total);
                    if (read == 0) {
                        if (reader.Position == 0) break;
                        reader.Position = 0;
                    }
                    total += read;
                }
                return total;
            }
        }
    }
}
