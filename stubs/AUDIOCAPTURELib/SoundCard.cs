// Stand-in for the ActiveX audio capture control: its stand-in sound card. The folder named by the
// environment variable AUDIOCAPTURE_SOUNDCARD holds capture/<device>/<pin>.wav (the capture
// devices and their input pins) and playback/<device>.wav (the playback devices); each device
// "plays" its file over and over. No folder, no devices.
using System;
using System.IO;

namespace AUDIOCAPTURELib {
    internal static class SoundCard {
        private static string[] Sorted(string[] paths) {
            Array.Sort(paths, StringComparer.Ordinal);
            return paths;
        }

        private static string Folder(string name) {
            string root = Environment.GetEnvironmentVariable("AUDIOCAPTURE_SOUNDCARD");
            return string.IsNullOrEmpty(root) ? null : Path.Combine(root, name);
        }

        public static string[] CaptureDevices() {
            string capture = Folder("capture");
            return capture != null && Directory.Exists(capture) ? Sorted(Directory.GetDirectories(capture)) : new string[0];
        }

        public static string[] InputPins(int device) {
            string[] devices = CaptureDevices();
            return device >= 0 && device < devices.Length ? Sorted(Directory.GetFiles(devices[device], "*.wav")) : new string[0];
        }

        public static string[] PlaybackDevices() {
            string playback = Folder("playback");
            return playback != null && Directory.Exists(playback) ? Sorted(Directory.GetFiles(playback, "*.wav")) : new string[0];
        }

        /// <summary>The entry at index, or null when there is none.</summary>
        public static string At(string[] paths, int index) {
            return index >= 0 && index < paths.Length ? paths[index] : null;
        }
    }

    /// <summary>The capture devices: the folders under capture/.</summary>
    public class AudioDevices {
        public int Count { get { return SoundCard.CaptureDevices().Length; } }

        public string FindDeviceName(int index) {
            return Path.GetFileName(SoundCard.At(SoundCard.CaptureDevices(), index));
        }
    }

    /// <summary>The input pins of the control's selected AudioDevice: the WAV files in its folder.</summary>
    public class AudioInputPins {
        private readonly AudioCapture control;

        internal AudioInputPins(AudioCapture control) {
            this.control = control;
        }

        public int Count { get { return SoundCard.InputPins(control.AudioDevice).Length; } }

        public string FindInputPinName(int index) {
            return Path.GetFileNameWithoutExtension(SoundCard.At(SoundCard.InputPins(control.AudioDevice), index));
        }
    }

    /// <summary>The stand-in WMA profiles, encoded by ffmpeg's wmav2.</summary>
    public class WMVProfiles {
        internal class Profile {
            public string Name;
            public int Bitrate;
            public int SampleRate;
            public int Channels;

            public Profile(string name, int bitrate, int sampleRate, int channels) {
                Name = name;
                Bitrate = bitrate;
                SampleRate = sampleRate;
                Channels = channels;
            }
        }

        internal static readonly Profile[] Table = {
            new Profile("WMA 32 kbps, 22 kHz, mono", 32000, 22050, 1),
            new Profile("WMA 64 kbps, 44 kHz, stereo", 64000, 44100, 2),
            new Profile("WMA 128 kbps, 44 kHz, stereo", 128000, 44100, 2),
        };

        public int Count { get { return Table.Length; } }

        public string FindWMVProfileName(int index) {
            return Table[index].Name;
        }
    }
}
