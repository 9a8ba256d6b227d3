/*
 * Maps .NET event subscriptions for the four IIOEvents events onto a COM connection point exposed
 * by the object passed to the constructor. Nothing connects until the first add call, which runs
 * Init to look up the connection point for the IIOEvents interface. Each add creates its own sink
 * helper holding one delegate, registers it with Advise and keeps it in a list together with its
 * cookie. Each remove finds the first helper whose delegate of the matching kind equals the
 * handler, calls Unadvise with its cookie, and after the last helper is removed releases the
 * connection point and resets state so a later add starts over. All eight add and remove methods
 * lock on this instance, so the connection point and the list are never changed by two of them at
 * once.
 */
namespace DorsaVia {
    
    
    /// <summary>
    /// IIOEvents_EventProvider is an internal class which is 
    /// used to provide the client with the ability to create 
    /// an event sink for the IIOEvents connectable event interface.
    /// </summary>
    /// 
    /// Interface IIOEvents_Event creates member functions 
    /// add_SRQ(), remove_SRQ(), add_Error(), remove_Error(), 
    /// add_Trace(), remove_Trace(), add_BusInterrupt() and remove_BusInterrupt()
    internal sealed partial class IIOEvents_EventProvider : IIOEvents_Event, System.IDisposable {
        
        /// <summary>
        /// COM object given to the constructor; it stays set for the provider's lifetime and is
        /// queried again each time Init runs.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        /// Holds one sink helper per successful add, in add order; it is null before the first add
        /// and again after the last helper is removed.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        /// Connection point for the IIOEvents interface; null means not yet looked up or already
        /// released, and the add methods test it to decide whether Init must run.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        /// Called only from the add methods while the lock is held; it replaces the helper list
        /// with a new empty one, which is harmless because it runs only when both fields are null
        /// together.
        /// </summary>
        private void Init() {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint tmpConnectionPoint = null;
            // Interface ID of the event interface whose connection point is requested.
            System.Guid tmpIID = typeof(DorsaVia.IIOEvents).GUID;
            // Asks the container for the connection point matching the event interface's IID; if
            // the container does not support it, the COM call fails and the exception leaves the
            // add method, with the lock still released by its finally block.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref tmpIID, out tmpConnectionPoint);
            this.m_ConnectionPoint = tmpConnectionPoint;
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        /// <summary>
        /// Each call creates a separate COM connection, so adding the same handler twice gives two
        /// helpers and two cookies, and it then needs two remove calls.
        /// </summary>
        public void add_SRQ(DorsaVia.IIOEvents_SRQEventHandler handler) {
            DorsaVia.IIOEvents_SinkHelper tmpSinkHelper;
            int tmpCookie;
            bool tmpLockTaken = false;
            try {
                // The ref flag overload records whether the lock was actually acquired, so the
                // finally block releases it only in that case.
                System.Threading.Monitor.Enter(this, ref tmpLockTaken);
                // Init() creates m_aEventSinkHelpers, so use this as a flag.
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                tmpSinkHelper = new DorsaVia.IIOEvents_SinkHelper();
                tmpCookie = 0;
                // If Advise throws, the new helper is never added to the list, so the list holds
                // no helper without a cookie.
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                // The cookie is kept so the matching remove call can pass it to Unadvise.
                tmpSinkHelper.m_dwCookie = tmpCookie;
                // The delegate is set only after Advise; an event delivered before this line finds
                // it null, and the helper skips it.
                tmpSinkHelper.m_SRQDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally {
                if (tmpLockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// A handler that was never added, or is already gone, makes this a no-op; only the first
        /// matching helper is removed per call.
        /// </summary>
        public void remove_SRQ(DorsaVia.IIOEvents_SRQEventHandler handler) {
            int tmpCount;
            int tmpIdx;
            DorsaVia.IIOEvents_SinkHelper tmpSinkHelper;
            bool tmpLockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref tmpLockTaken);
                // Null here means no add has happened yet, or every helper has been removed, so
                // there is nothing to unsubscribe.
                if ((this.m_aEventSinkHelpers != null)) {
                    // Count is read before any removal and is used below to tell whether the list
                    // is about to become empty.
                    tmpCount = this.m_aEventSinkHelpers.Count;
                    tmpIdx = 0;
                    if ((0 < tmpCount)) {
                        while (true) {
                            // Only the add methods put items into the list, so every entry is a
                            // sink helper; helpers added for other events have a null SRQ delegate
                            // and are skipped.
                            tmpSinkHelper = ((DorsaVia.IIOEvents_SinkHelper)(this.m_aEventSinkHelpers[tmpIdx]));
                            if (((tmpSinkHelper.m_SRQDelegate != null) 
                                        && (tmpSinkHelper.m_SRQDelegate.Equals(handler) == true))) {
                                // Removing from the list before Unadvise means a failing Unadvise
                                // still leaves the helper out of the list.
                                this.m_aEventSinkHelpers.RemoveAt(tmpIdx);
                                this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                                // Example: with one SRQ helper and one Error helper, removing the
                                // SRQ one sees a count of 2 and keeps the connection point; a
                                // later Error removal sees 1, so both fields are released and
                                // cleared.
                                if ((tmpCount <= 1)) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            tmpIdx = (tmpIdx + 1);
                            // Stops after the last index; the list has not changed during the
                            // scan, so the count read earlier still bounds it.
                            if ((tmpIdx >= tmpCount)) {
                                break;
                            }
                        }
                    }
                }
            }
            finally {
                if (tmpLockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Same steps as add_SRQ, but the helper carries the Error delegate.
        /// </summary>
        public void add_Error(DorsaVia.IIOEvents_ErrorEventHandler handler) {
            DorsaVia.IIOEvents_SinkHelper tmpSinkHelper;
            int tmpCookie;
            bool tmpLockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref tmpLockTaken);
                // Init() creates m_aEventSinkHelpers, so use this as a flag.
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                tmpSinkHelper = new DorsaVia.IIOEvents_SinkHelper();
                tmpCookie = 0;
                // Each Error subscription gets its own cookie, kept in the helper for the matching
                // remove call.
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_ErrorDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally {
                if (tmpLockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Same search and teardown as remove_SRQ, matching on the Error delegate only.
        /// </summary>
        public void remove_Error(DorsaVia.IIOEvents_ErrorEventHandler handler) {
            int tmpCount;
            int tmpIdx;
            DorsaVia.IIOEvents_SinkHelper tmpSinkHelper;
            bool tmpLockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref tmpLockTaken);
                if ((this.m_aEventSinkHelpers != null)) {
                    tmpCount = this.m_aEventSinkHelpers.Count;
                    tmpIdx = 0;
                    if ((0 < tmpCount)) {
                        while (true) {
                            tmpSinkHelper = ((DorsaVia.IIOEvents_SinkHelper)(this.m_aEventSinkHelpers[tmpIdx]));
                            // Helpers created for other events have a null Error delegate and fail
                            // this test.
                            if (((tmpSinkHelper.m_ErrorDelegate != null) 
                                        && (tmpSinkHelper.m_ErrorDelegate.Equals(handler) == true))) {
                                this.m_aEventSinkHelpers.RemoveAt(tmpIdx);
                                this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                                if ((tmpCount <= 1)) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            tmpIdx = (tmpIdx + 1);
                            if ((tmpIdx >= tmpCount)) {
                                break;
                            }
                        }
                    }
                }
            }
            finally {
                if (tmpLockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Same steps as add_SRQ, but the helper carries the Trace delegate.
        /// </summary>
        public void add_Trace(DorsaVia.IIOEvents_TraceEventHandler handler) {
            DorsaVia.IIOEvents_SinkHelper tmpSinkHelper;
            int tmpCookie;
            bool tmpLockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref tmpLockTaken);
                // Init() creates m_aEventSinkHelpers, so use this as a flag.
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                tmpSinkHelper = new DorsaVia.IIOEvents_SinkHelper();
                tmpCookie = 0;
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_TraceDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally {
                if (tmpLockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Same search and teardown as remove_SRQ, matching on the Trace delegate only.
        /// </summary>
        public void remove_Trace(DorsaVia.IIOEvents_TraceEventHandler handler) {
            int tmpCount;
            int tmpIdx;
            DorsaVia.IIOEvents_SinkHelper tmpSinkHelper;
            bool tmpLockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref tmpLockTaken);
                if ((this.m_aEventSinkHelpers != null)) {
                    tmpCount = this.m_aEventSinkHelpers.Count;
                    tmpIdx = 0;
                    if ((0 < tmpCount)) {
                        while (true) {
                            tmpSinkHelper = ((DorsaVia.IIOEvents_SinkHelper)(this.m_aEventSinkHelpers[tmpIdx]));
                            // Delegate Equals compares target and method, so a new delegate built
                            // from the same method and target matches the one that was added.
                            if (((tmpSinkHelper.m_TraceDelegate != null) 
                                        && (tmpSinkHelper.m_TraceDelegate.Equals(handler) == true))) {
                                this.m_aEventSinkHelpers.RemoveAt(tmpIdx);
                                this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                                if ((tmpCount <= 1)) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            tmpIdx = (tmpIdx + 1);
                            if ((tmpIdx >= tmpCount)) {
                                break;
                            }
                        }
                    }
                }
            }
            finally {
                if (tmpLockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Same steps as add_SRQ, but the helper carries the BusInterrupt delegate.
        /// </summary>
        public void add_BusInterrupt(DorsaVia.IIOEvents_BusInterruptEventHandler handler) {
            DorsaVia.IIOEvents_SinkHelper tmpSinkHelper;
            int tmpCookie;
            bool tmpLockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref tmpLockTaken);
                // Init() creates m_aEventSinkHelpers, so use this as a flag.
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                tmpSinkHelper = new DorsaVia.IIOEvents_SinkHelper();
                tmpCookie = 0;
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_BusInterruptDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally {
                if (tmpLockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// Same search and teardown as remove_SRQ, matching on the BusInterrupt delegate only.
        /// </summary>
        public void remove_BusInterrupt(DorsaVia.IIOEvents_BusInterruptEventHandler handler) {
            int tmpCount;
            int tmpIdx;
            DorsaVia.IIOEvents_SinkHelper tmpSinkHelper;
            bool tmpLockTaken = false;
            try {
                System.Threading.Monitor.Enter(this, ref tmpLockTaken);
                if ((this.m_aEventSinkHelpers != null)) {
                    tmpCount = this.m_aEventSinkHelpers.Count;
                    tmpIdx = 0;
                    if ((0 < tmpCount)) {
                        while (true) {
                            tmpSinkHelper = ((DorsaVia.IIOEvents_SinkHelper)(this.m_aEventSinkHelpers[tmpIdx]));
                            // Helpers created for SRQ, Error or Trace have a null BusInterrupt
                            // delegate and are skipped.
                            if (((tmpSinkHelper.m_BusInterruptDelegate != null) 
                                        && (tmpSinkHelper.m_BusInterruptDelegate.Equals(handler) == true))) {
                                this.m_aEventSinkHelpers.RemoveAt(tmpIdx);
                                this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                                // The connection point is released only when this removal empties
                                // the list; the next add then looks it up again through Init.
                                if ((tmpCount <= 1)) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            tmpIdx = (tmpIdx + 1);
                            if ((tmpIdx >= tmpCount)) {
                                break;
                            }
                        }
                    }
                }
            }
            finally {
                if (tmpLockTaken) {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }
        
        /// <summary>
        /// The cast throws InvalidCastException when the object does not support
        /// IConnectionPointContainer; no connection is made here.
        /// </summary>
        public IIOEvents_EventProvider(object container) {
            this.m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(container));
        }
        
        public void Dispose() {
            // Looks up Finalize on object through reflection and invokes it on this instance.
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            // Tells the garbage collector not to call this object's finalizer later.
            System.GC.SuppressFinalize(this);
        }
    }
}
