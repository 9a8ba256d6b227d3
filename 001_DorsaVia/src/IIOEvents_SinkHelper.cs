namespace DorsaVia {
    
    
    /// <summary>
    /// IIOEvents_SinkHelper is an internal class which is used
    /// to provide sinks for connectable events in IIOEvents.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public sealed class IIOEvents_SinkHelper : DorsaVia.IIOEvents {
        
        /// <summary>
        /// IIOEvents_SRQEventHandler delegate
        /// </summary>
        public DorsaVia.IIOEvents_SRQEventHandler m_SRQDelegate;
        
        /// <summary>
        /// IIOEvents_ErrorEventHandler delegate
        /// </summary>
        public DorsaVia.IIOEvents_ErrorEventHandler m_ErrorDelegate;
        
        /// <summary>
        /// IIOEvents_TraceEventHandler delegate
        /// </summary>
        public DorsaVia.IIOEvents_TraceEventHandler m_TraceDelegate;
        
        /// <summary>
        /// IIOEvents_BusInterruptEventHandler delegate
        /// </summary>
        public DorsaVia.IIOEvents_BusInterruptEventHandler m_BusInterruptDelegate;
        
        /// <summary>
        /// Current cookie of the connectable event
        /// </summary>
        public int m_dwCookie;
        
        /// <summary>
        /// Runs on the COM source's thread; when no SRQ handler is attached to this helper the
        /// event is dropped silently.
        /// </summary>
        public void SRQ(string source, byte statusByte) {
            if ((this.m_SRQDelegate != null)) {
                this.m_SRQDelegate(source, statusByte);
            }
        }
        
        /// <summary>
        /// Each helper carries only one of the four delegates, so the other three events reach this
        /// helper and are ignored here.
        /// </summary>
        public void Error(string source, string errorMessage, int errorCode, string location) {
            if ((this.m_ErrorDelegate != null)) {
                this.m_ErrorDelegate(source, errorMessage, errorCode, location);
            }
        }
        
        /// <summary>
        /// Trace arrives through every advised helper, but only the one holding a trace delegate
        /// forwards it.
        /// </summary>
        public void Trace(string source, string message) {
            if ((this.m_TraceDelegate != null)) {
                this.m_TraceDelegate(source, message);
            }
        }
        
        /// <summary>
        /// The secondary argument is passed through as received; this helper neither copies nor
        /// inspects it.
        /// </summary>
        public void BusInterrupt(string source, int interrupt, object secondary) {
            if ((this.m_BusInterruptDelegate != null)) {
                this.m_BusInterruptDelegate(source, interrupt, secondary);
            }
        }
        
        /// <summary>
        /// Internal so only the event provider creates helpers; the cookie stays 0 until Advise
        /// returns a real one.
        /// </summary>
        internal IIOEvents_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_SRQDelegate = null;
            this.m_ErrorDelegate = null;
            this.m_TraceDelegate = null;
            this.m_BusInterruptDelegate = null;
        }
    }
}
