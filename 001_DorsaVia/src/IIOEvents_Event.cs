namespace DorsaVia {
    
    
    /// <summary>
    /// .NET events of the IIOEvents source interface. The runtime creates the provider named here
    /// on the COM object and hands every add and remove to it.
    /// </summary>
    [System.Runtime.InteropServices.ComEventInterfaceAttribute(typeof(DorsaVia.IIOEvents), typeof(DorsaVia.IIOEvents_EventProvider))]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public interface IIOEvents_Event {
        
        event DorsaVia.IIOEvents_SRQEventHandler SRQ;
        
        event DorsaVia.IIOEvents_ErrorEventHandler Error;
        
        event DorsaVia.IIOEvents_TraceEventHandler Trace;
        
        event DorsaVia.IIOEvents_BusInterruptEventHandler BusInterrupt;
    }
    
    internal sealed partial class IIOEvents_EventProvider {
        
        event DorsaVia.IIOEvents_SRQEventHandler DorsaVia.IIOEvents_Event.SRQ {
            add { this.add_SRQ(value); }
            remove { this.remove_SRQ(value); }
        }
        
        event DorsaVia.IIOEvents_ErrorEventHandler DorsaVia.IIOEvents_Event.Error {
            add { this.add_Error(value); }
            remove { this.remove_Error(value); }
        }
        
        event DorsaVia.IIOEvents_TraceEventHandler DorsaVia.IIOEvents_Event.Trace {
            add { this.add_Trace(value); }
            remove { this.remove_Trace(value); }
        }
        
        event DorsaVia.IIOEvents_BusInterruptEventHandler DorsaVia.IIOEvents_Event.BusInterrupt {
            add { this.add_BusInterrupt(value); }
            remove { this.remove_BusInterrupt(value); }
        }
        
        /// <summary>
        /// Unadvises every sink helper still advised and releases the connection point. The garbage
        /// collector runs this too, so no exception may leave it.
        /// </summary>
        ~IIOEvents_EventProvider() {
            bool tmpLockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref tmpLockTaken);
                if ((this.m_ConnectionPoint != null)) {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    for (int tmpIdx = 0; (tmpIdx < tmpCount); tmpIdx = (tmpIdx + 1)) {
                        DorsaVia.IIOEvents_SinkHelper tmpSinkHelper = ((DorsaVia.IIOEvents_SinkHelper)(this.m_aEventSinkHelpers[tmpIdx]));
                        this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                    }
                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                }
            }
            catch (System.Exception) {
            }
            finally {
                if (tmpLockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
    }
}
