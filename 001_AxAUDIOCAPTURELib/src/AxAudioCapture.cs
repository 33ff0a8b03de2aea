/*
 * Exposes an audio capture control as a Windows Forms control by owning one
 * AUDIOCAPTURELib.AudioCapture and passing its capture settings, device collections and commands
 * straight through to it, with no caching or checks of its own. The constructor builds the event
 * multicaster first and hands it to the control as its event sink. The internal
 * RaiseOnSampleBuffer is the one place in this class where SampleBuffer is raised. Because no
 * setting is stored here, each property reads back whatever the control currently holds.
 */
namespace AxAUDIOCAPTURELib {
    ///<summary>
    /// Wrapper of the audio capture control. ActiveX hosting does not exist here, so it is a plain
    /// Control that creates the stand-in control itself and forwards its members to it.
    ///</summary>
    public class AxAudioCapture : System.Windows.Forms.Control, System.ComponentModel.ISupportInitialize {
        /// <summary>
        /// The wrapped control, created once in the constructor and never replaced, so every
        /// forwarding member below reaches the same instance.
        /// </summary>
        private AUDIOCAPTURELib.AudioCapture ocx;
        private AxAudioCaptureEventMulticaster eventMulticaster;

        public AxAudioCapture() {
            // Must run before the control is built, because the control's constructor takes the
            // multicaster as its event sink, and the multicaster is in turn built around this
            // wrapper.
            this.eventMulticaster = new AxAudioCaptureEventMulticaster(this);
            this.ocx = new AUDIOCAPTURELib.AudioCapture(this.eventMulticaster);
        }

        /// <summary>
        /// Handlers run one after another in subscription order, on the thread that calls
        /// RaiseOnSampleBuffer, and all receive the same event object. A change that one handler
        /// makes to e.pBuffer is therefore what the next handler sees.
        /// </summary>
        public event _DAudioCaptureEvents_SampleBufferEventHandler SampleBuffer;

        public System.Windows.Forms.AxHost.State OcxState { get; set; }

        /// <summary>
        /// Satisfies ISupportInitialize without doing any work. Every setter below forwards to the
        /// control at once, so nothing is held back for EndInit to apply.
        /// </summary>
        public void BeginInit() {
        }

        public void EndInit() {
        }

        /// <summary>
        /// The three collections come from the control as they are. Each read asks the control
        /// again rather than returning a copy kept here.
        /// </summary>
        public virtual AUDIOCAPTURELib.AudioDevices AudioDevices {
            get {
                return this.ocx.AudioDevices;
            }
        }

        public virtual AUDIOCAPTURELib.AudioInputPins AudioInputPins {
            get {
                return this.ocx.AudioInputPins;
            }
        }

        public virtual AUDIOCAPTURELib.WMVProfiles WMVProfiles {
            get {
                return this.ocx.WMVProfiles;
            }
        }

        /// <summary>
        /// Like every property below, get and set go straight to the control with no range checks
        /// here, so any checking of values is left to the control.
        /// </summary>
        public virtual bool CapturePlaybackDevice {
            get {
                return this.ocx.CapturePlaybackDevice;
            }
            set {
                this.ocx.CapturePlaybackDevice = value;
            }
        }

        public virtual int PlaybackDevice {
            get {
                return this.ocx.PlaybackDevice;
            }
            set {
                this.ocx.PlaybackDevice = value;
            }
        }

        public virtual bool ShowWaveForm {
            get {
                return this.ocx.ShowWaveForm;
            }
            set {
                this.ocx.ShowWaveForm = value;
            }
        }

        public virtual string AudioFileName {
            get {
                return this.ocx.AudioFileName;
            }
            set {
                this.ocx.AudioFileName = value;
            }
        }

        public virtual int OutputType {
            get {
                return this.ocx.OutputType;
            }
            set {
                this.ocx.OutputType = value;
            }
        }

        public virtual int WaveChannels {
            get {
                return this.ocx.WaveChannels;
            }
            set {
                this.ocx.WaveChannels = value;
            }
        }

        public virtual int WaveBitsPerSample {
            get {
                return this.ocx.WaveBitsPerSample;
            }
            set {
                this.ocx.WaveBitsPerSample = value;
            }
        }

        public virtual int WaveSamplesPerSec {
            get {
                return this.ocx.WaveSamplesPerSec;
            }
            set {
                this.ocx.WaveSamplesPerSec = value;
            }
        }

        public virtual int WMVProfile {
            get {
                return this.ocx.WMVProfile;
            }
            set {
                this.ocx.WMVProfile = value;
            }
        }

        public virtual int MP3Channels {
            get {
                return this.ocx.MP3Channels;
            }
            set {
                this.ocx.MP3Channels = value;
            }
        }

        public virtual int MP3AudioBitrate {
            get {
                return this.ocx.MP3AudioBitrate;
            }
            set {
                this.ocx.MP3AudioBitrate = value;
            }
        }

        public virtual int MP3SampleRate {
            get {
                return this.ocx.MP3SampleRate;
            }
            set {
                this.ocx.MP3SampleRate = value;
            }
        }

        public virtual int M4aBitrate {
            get {
                return this.ocx.M4aBitrate;
            }
            set {
                this.ocx.M4aBitrate = value;
            }
        }

        public virtual int M4aBandWidth {
            get {
                return this.ocx.M4aBandWidth;
            }
            set {
                this.ocx.M4aBandWidth = value;
            }
        }

        public virtual int M4aQuality {
            get {
                return this.ocx.M4aQuality;
            }
            set {
                this.ocx.M4aQuality = value;
            }
        }

        public virtual double RecordLevel {
            get {
                return this.ocx.RecordLevel;
            }
            set {
                this.ocx.RecordLevel = value;
            }
        }

        public virtual int UsePitch {
            get {
                return this.ocx.UsePitch;
            }
            set {
                this.ocx.UsePitch = value;
            }
        }

        public virtual int PitchValue {
            get {
                return this.ocx.PitchValue;
            }
            set {
                this.ocx.PitchValue = value;
            }
        }

        public virtual int AudioDevice {
            get {
                return this.ocx.AudioDevice;
            }
            set {
                this.ocx.AudioDevice = value;
            }
        }

        public virtual int AudioInputPin {
            get {
                return this.ocx.AudioInputPin;
            }
            set {
                this.ocx.AudioInputPin = value;
            }
        }

        /// <summary>
        /// The index is passed to the control unchecked.
        /// </summary>
        public virtual int GetPlaybackDeviceCount() {
            return this.ocx.GetPlaybackDeviceCount();
        }

        public virtual string GetPlaybackDeviceName(int index) {
            return this.ocx.GetPlaybackDeviceName(index);
        }

        /// <summary>
        /// This class keeps no state between Start, Stop, Pause and Resume, so the allowed call
        /// order is whatever the control accepts.
        /// </summary>
        public virtual void Start() {
            this.ocx.Start();
        }

        public virtual void Stop() {
            this.ocx.Stop();
        }

        public virtual void Pause() {
            this.ocx.Pause();
        }

        public virtual void Resume() {
            this.ocx.Resume();
        }

        public virtual void SetWaveWndCaption(string caption) {
            this.ocx.SetWaveWndCaption(caption);
        }

        /// <summary>
        /// hWnd is a native window handle, such as a form's Handle, and is passed on untouched.
        /// </summary>
        public virtual void SetWaveWndOwner(System.IntPtr hWnd) {
            this.ocx.SetWaveWndOwner(hWnd);
        }

        public virtual void SetWaveWndPopUp(bool popUp) {
            this.ocx.SetWaveWndPopUp(popUp);
        }

        /// <summary>
        /// Position and size in pixels, forwarded in left, top, width, height order.
        /// </summary>
        public virtual void SetWaveWndPos(int left, int top, int width, int height) {
            this.ocx.SetWaveWndPos(left, top, width, height);
        }

        public virtual void SetWaveWndStyle(int style) {
            this.ocx.SetWaveWndStyle(style);
        }

        /// <summary>
        /// Colors arrive as unsigned integers and reach the control bit for bit, with no conversion
        /// here.
        /// </summary>
        public virtual void SetWaveWndBgColor(uint color) {
            this.ocx.SetWaveWndBgColor(color);
        }

        public virtual void SetWaveWndColor(int channel, uint color) {
            this.ocx.SetWaveWndColor(channel, color);
        }

        public virtual void SetWaveWndDivisor(int divisor) {
            this.ocx.SetWaveWndDivisor(divisor);
        }

        public virtual void SetWaveWndOffset(int channel, int pixels) {
            this.ocx.SetWaveWndOffset(channel, pixels);
        }

        /// <summary>
        /// The null check skips the call when no handler is attached, so a buffer event with no
        /// subscribers is dropped. Otherwise sender and e pass through unchanged.
        /// </summary>
        internal void RaiseOnSampleBuffer(object sender, _DAudioCaptureEvents_SampleBufferEvent e) {
            if (this.SampleBuffer != null) {
                this.SampleBuffer(sender, e);
            }
        }
    }
}
