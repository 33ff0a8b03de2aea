namespace AxAUDIOCAPTURELib {
    ///<summary>
    /// Arguments for the SampleBuffer event handler.
    ///</summary>
    public class _DAudioCaptureEvents_SampleBufferEvent {
        ///<summary>
        /// pBuffer argument
        ///</summary>
        public object pBuffer;

        ///<summary>
        /// Event SampleBuffer
        ///</summary>
        ///<param name="pBuffer"> pBuffer argument</param>
        public _DAudioCaptureEvents_SampleBufferEvent(object pBuffer) {
            this.pBuffer = pBuffer;
        }
    }

    ///<summary>
    /// Event multicaster class for AxAudioCapture.
    ///</summary>
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class AxAudioCaptureEventMulticaster : AUDIOCAPTURELib._DAudioCaptureEvents {
        private AxAudioCapture parent;

        ///<summary>
        /// Initializes a new instance of the event multicaster class.
        ///</summary>
        ///<param name="parent">The parent control</param>
        public AxAudioCaptureEventMulticaster(AxAudioCapture parent) {
            this.parent = parent;
        }

        ///<summary>
        /// Delegates the SampleBuffer event handler.
        ///</summary>
        public virtual void SampleBuffer(ref object pBuffer) {
            // The handler delegate takes no ref parameter, so the buffer travels in a mutable
            // field that handlers can read or overwrite.
            _DAudioCaptureEvents_SampleBufferEvent e = new _DAudioCaptureEvents_SampleBufferEvent(pBuffer);
            parent.RaiseOnSampleBuffer(parent, e);
            // Copies the field back into the ref argument so that a buffer a handler assigned to
            // e.pBuffer reaches the capture component. Without this step, any replacement would be
            // dropped.
            pBuffer = e.pBuffer;
        }
    }

    ///<summary>
    /// Delegate for SampleBuffer
    ///</summary>
    public delegate void _DAudioCaptureEvents_SampleBufferEventHandler(object sender, _DAudioCaptureEvents_SampleBufferEvent e);
}
