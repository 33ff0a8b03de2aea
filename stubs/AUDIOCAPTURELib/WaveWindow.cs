// Stand-in for the ActiveX audio capture control: its wave window, which draws the latest captured
// buffer while recording, one trace a channel (0 left, 1 right), inside the owner window or as a
// popup owned by it.
using System;
using System.Drawing;
using System.Windows.Forms;
using NAudio.Wave;

namespace AUDIOCAPTURELib {
    public partial class AudioCapture {
        private readonly WaveWindow waveWindow = new WaveWindow();
        private Rectangle waveBounds = new Rectangle(0, 0, 320, 240);
        private IntPtr waveOwner;
        private bool wavePopUp;
        private string waveCaption = "";
        private Form popup;

        public bool ShowWaveForm { get; set; }

        public void SetWaveWndOwner(IntPtr hWnd) {
            waveOwner = hWnd;
        }

        public void SetWaveWndPopUp(bool popUp) {
            wavePopUp = popUp;
        }

        public void SetWaveWndCaption(string caption) {
            waveCaption = caption;
        }

        public void SetWaveWndPos(int left, int top, int width, int height) {
            waveBounds = new Rectangle(left, top, width, height);
        }

        /// <summary>Style 1 draws the trace as connected lines, the only style this stand-in has.</summary>
        public void SetWaveWndStyle(int style) {
        }

        public void SetWaveWndBgColor(uint color) {
            waveWindow.BackColor = ColorTranslator.FromOle((int)color);
        }

        public void SetWaveWndColor(int channel, uint color) {
            waveWindow.Colors[channel] = ColorTranslator.FromOle((int)color);
        }

        public void SetWaveWndOffset(int channel, int pixels) {
            waveWindow.Offsets[channel] = pixels;
        }

        public void SetWaveWndDivisor(int divisor) {
            waveWindow.Divisor = divisor;
        }

        private void ShowWaveWindow() {
            Control owner = Control.FromHandle(waveOwner);
            if (!ShowWaveForm || owner == null) return;
            if (wavePopUp) {
                popup = new Form {
                    Text = waveCaption,
                    StartPosition = FormStartPosition.Manual,
                    Bounds = waveBounds,
                    ShowInTaskbar = false,
                };
                waveWindow.Dock = DockStyle.Fill;
                popup.Controls.Add(waveWindow);
                popup.Show(owner);
            } else {
                waveWindow.Dock = DockStyle.None;
                waveWindow.Bounds = waveBounds;
                owner.Controls.Add(waveWindow);
                waveWindow.BringToFront();
            }
        }

        private void HideWaveWindow() {
            if (waveWindow.Parent != null) waveWindow.Parent.Controls.Remove(waveWindow);
            if (popup != null) popup.Dispose();
            popup = null;
        }

        private class WaveWindow : Control {
            public readonly Color[] Colors = { Color.Lime, Color.Cyan };
            public readonly int[] Offsets = new int[2];
            public int Divisor;
            private byte[] buffer;
            private WaveFormat format;

            public WaveWindow() {
                BackColor = Color.Black;
                SetStyle(ControlStyles.OptimizedDoubleBuffer | ControlStyles.AllPaintingInWmPaint, true);
            }

            public void Draw(byte[] buffer, WaveFormat format) {
                this.buffer = buffer;
                this.format = format;
                Invalidate();
            }

            protected override void OnPaint(PaintEventArgs e) {
                base.OnPaint(e);
                if (buffer == null) return;
                int bytes = format.BitsPerSample / 8;
                int frames = buffer.Length / (bytes * format.Channels);
                if (frames < 2) return;
                float scale = Height / 2f / Math.Max(1, Divisor);
                for (int channel = 0; channel < format.Channels && channel < 2; channel++) {
                    PointF[] points = new PointF[frames];
                    for (int i = 0; i < frames; i++) {
                        int at = (i * format.Channels + channel) * bytes;
                        float sample = bytes == 1 ? (buffer[at] - 128) / 128f : BitConverter.ToInt16(buffer, at) / 32768f;
                        points[i] = new PointF(i * (Width - 1f) / (frames - 1), Height / 2f + Offsets[channel] - sample * scale);
                    }
                    using (Pen pen = new Pen(Colors[channel])) e.Graphics.DrawLines(pen, points);
                }
            }
        }
    }
}
