/*
 * Connects a COM control's dispatch events to .NET delegates and exposes two of the control's
 * methods through a ComImport class. The first handler added to any of the five events makes the
 * event provider look up the control's connection point for _DDatabaseTreeEvents. Each handler
 * then gets its own sink helper, which is registered with Advise and kept with its cookie in a
 * list shared by all five events. The control calls every registered sink for each event, and a
 * sink forwards the call only to the one delegate it holds. Removing the last handler releases the
 * connection point, so the next add does a fresh lookup; warning 1591 is off from here to the
 * matching restore.
 */
#pragma warning disable 1591

namespace DATABASETREELib {
    
    
    /// <summary>
    /// ClassInterfaceType.None gives the sink no class interface of its own, so COM callers reach
    /// it only through _DDatabaseTreeEvents.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public sealed class _DDatabaseTreeEvents_SinkHelper : _DDatabaseTreeEvents {
        
        /// <summary>
        /// Each instance has exactly one of these five delegate fields set, by the add_ method that
        /// created it, and the others stay null. The fields are public so the provider can assign
        /// them after Advise.
        /// </summary>
        public _DDatabaseTreeEvents_NewEventHandler m_NewDelegate;
        
        public _DDatabaseTreeEvents_PropertiesEventHandler m_PropertiesDelegate;
        
        public _DDatabaseTreeEvents_DeleteEventHandler m_DeleteDelegate;
        
        public _DDatabaseTreeEvents_doubleClickEventHandler m_doubleClickDelegate;
        
        public _DDatabaseTreeEvents_RenameEventHandler m_RenameDelegate;
        
        /// <summary>
        /// Cookie returned by IConnectionPoint.Advise for this sink; remove_ passes it to Unadvise.
        /// It stays 0 until Advise has succeeded.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// The control calls this method on every advised sink, including sinks created for other
        /// events, so the null check lets those sinks ignore it. For example, after add_New(h1) and
        /// add_Delete(h2), a New event reaches both sinks but only the first calls h1.
        /// </summary>
        public void New(string ServerName) {
            if ((this.m_NewDelegate != null)) {
                this.m_NewDelegate(ServerName);
            }
        }

        public void Properties(string ServerName) {
            if ((this.m_PropertiesDelegate != null)) {
                this.m_PropertiesDelegate(ServerName);
            }
        }

        public void Delete(string ServerName) {
            if ((this.m_DeleteDelegate != null)) {
                this.m_DeleteDelegate(ServerName);
            }
        }

        /// <summary>
        /// Arguments are forwarded in the order the control sends them: typ first, then ServerName.
        /// </summary>
        public void doubleClick(string typ, string ServerName) {
            if ((this.m_doubleClickDelegate != null)) {
                this.m_doubleClickDelegate(typ, ServerName);
            }
        }

        /// <summary>
        /// The new name comes first and the previous name second, matching the Rename signature in
        /// _DDatabaseTreeEvents.
        /// </summary>
        public void Rename(string ServerName, string oldServerName) {
            if ((this.m_RenameDelegate != null)) {
                this.m_RenameDelegate(ServerName, oldServerName);
            }
        }

        /// <summary>
        /// Internal, so only code in this assembly, such as the event provider, can create sinks.
        /// All delegates start as null, so a fresh sink ignores every event until one field is
        /// assigned.
        /// </summary>
        internal _DDatabaseTreeEvents_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_NewDelegate = null;
            this.m_PropertiesDelegate = null;
            this.m_DeleteDelegate = null;
            this.m_doubleClickDelegate = null;
            this.m_RenameDelegate = null;
        }
    }
    
    internal sealed partial class _DDatabaseTreeEvents_EventProvider : _DDatabaseTreeEvents_Event, System.IDisposable {
        
        /// <summary>
        /// Taken from the object passed to the constructor; it is only used to find the connection
        /// point.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        /// Every sink that is currently advised, for all five events, in the order they were added.
        /// It is null before the first add and again after the last sink is removed.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        /// Null until the first add, and set back to null when the last sink is removed; the add_
        /// methods use that null to decide whether to call Init.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Called only under lock(this) from an add_ method when m_ConnectionPoint is null. It
        /// resets the sink list together with the connection point, so the two stay in step.
        /// </summary>
        private void Init() {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint tmpConnectionPoint = null;
            // The Guid attribute on _DDatabaseTreeEvents gives the IID that FindConnectionPoint
            // uses to select the event source.
            System.Guid tmpIID = typeof(_DDatabaseTreeEvents).GUID;
            this.m_ConnectionPointContainer.FindConnectionPoint(ref tmpIID, out tmpConnectionPoint);
            this.m_ConnectionPoint = tmpConnectionPoint;
            // A new list replaces any earlier one. This is safe because Init only runs when no
            // sinks are advised.
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        /// <summary>
        /// The five add_ methods differ only in which delegate field they set. Each call advises a
        /// separate sink, so adding the same handler twice means it runs twice per event.
        /// </summary>
        public void add_New(_DDatabaseTreeEvents_NewEventHandler handler) {
            // Locking on the provider serializes every add and remove, so Init, Advise and changes
            // to the list cannot interleave between threads.
            lock(this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                // A new sink is created for each handler rather than sharing one, so each handler
                // has its own cookie and can be unadvised on its own.
                _DDatabaseTreeEvents_SinkHelper tmpSinkHelper = new _DDatabaseTreeEvents_SinkHelper();
                int tmpCookie = 0;
                // Advise comes before the list is updated; if it throws, the sink is never added
                // and no cookie is left without a Unadvise.
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                // Set after Advise, so an event that arrives in between finds a null delegate and
                // is ignored rather than lost with an error.
                tmpSinkHelper.m_NewDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
        }

        /// <summary>
        /// Removes at most one sink per call: the first one whose New delegate equals the handler.
        /// Delegate Equals compares target and method, so a separate delegate instance built from
        /// the same method also matches. If nothing matches, or no sink was ever added, the call
        /// does nothing.
        /// </summary>
        public void remove_New(_DDatabaseTreeEvents_NewEventHandler handler) {
            lock(this) {
                // Null means nothing is advised, either because nothing was added yet or because
                // the last sink was already removed.
                if ((this.m_aEventSinkHelpers != null)) {
                    int i = 0;
                    // Count is read before the loop; the loop stops at the first match, so the
                    // changed list size never affects the indexing.
                    int count = this.m_aEventSinkHelpers.Count;
                    for (
                    ; (i < count); i = (i + 1)) {
                        _DDatabaseTreeEvents_SinkHelper tmpSinkHelper = ((_DDatabaseTreeEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        // Sinks made for other events have a null New delegate and are skipped
                        // here, so a handler added to one event cannot remove a sink of another.
                        if ((((tmpSinkHelper.m_NewDelegate != null) 
                                    && tmpSinkHelper.m_NewDelegate.Equals(handler)) 
                                    == true)) {
                            // The sink leaves the list before Unadvise, so it is gone from the
                            // list even if Unadvise throws.
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            // Unadvise uses the sink's own cookie, so the control stops calling
                            // only this sink.
                            this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            // count holds the size before RemoveAt, so 1 means the list is now
                            // empty. For example, with two sinks count is 2 and the connection
                            // point is kept.
                            if ((count == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            // The loop must stop here: RemoveAt shifted the remaining items, so
                            // index i and count are no longer valid for the list.
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same steps as add_New, with the handler stored in m_PropertiesDelegate.
        /// </summary>
        public void add_Properties(_DDatabaseTreeEvents_PropertiesEventHandler handler) {
            lock(this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DDatabaseTreeEvents_SinkHelper tmpSinkHelper = new _DDatabaseTreeEvents_SinkHelper();
                int tmpCookie = 0;
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_PropertiesDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
        }

        /// <summary>
        /// Same matching and cleanup as remove_New, but on m_PropertiesDelegate.
        /// </summary>
        public void remove_Properties(_DDatabaseTreeEvents_PropertiesEventHandler handler) {
            lock(this) {
                if ((this.m_aEventSinkHelpers != null)) {
                    int i = 0;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (
                    ; (i < count); i = (i + 1)) {
                        _DDatabaseTreeEvents_SinkHelper tmpSinkHelper = ((_DDatabaseTreeEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        if ((((tmpSinkHelper.m_PropertiesDelegate != null) 
                                    && tmpSinkHelper.m_PropertiesDelegate.Equals(handler)) 
                                    == true)) {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if ((count == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same steps as add_New, with the handler stored in m_DeleteDelegate.
        /// </summary>
        public void add_Delete(_DDatabaseTreeEvents_DeleteEventHandler handler) {
            lock(this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DDatabaseTreeEvents_SinkHelper tmpSinkHelper = new _DDatabaseTreeEvents_SinkHelper();
                int tmpCookie = 0;
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_DeleteDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
        }

        /// <summary>
        /// Same matching and cleanup as remove_New, but on m_DeleteDelegate.
        /// </summary>
        public void remove_Delete(_DDatabaseTreeEvents_DeleteEventHandler handler) {
            lock(this) {
                if ((this.m_aEventSinkHelpers != null)) {
                    int i = 0;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (
                    ; (i < count); i = (i + 1)) {
                        _DDatabaseTreeEvents_SinkHelper tmpSinkHelper = ((_DDatabaseTreeEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        if ((((tmpSinkHelper.m_DeleteDelegate != null) 
                                    && tmpSinkHelper.m_DeleteDelegate.Equals(handler)) 
                                    == true)) {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if ((count == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same steps as add_New, with the handler stored in m_doubleClickDelegate.
        /// </summary>
        public void add_doubleClick(_DDatabaseTreeEvents_doubleClickEventHandler handler) {
            lock(this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DDatabaseTreeEvents_SinkHelper tmpSinkHelper = new _DDatabaseTreeEvents_SinkHelper();
                int tmpCookie = 0;
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_doubleClickDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
        }

        /// <summary>
        /// Same matching and cleanup as remove_New, but on m_doubleClickDelegate.
        /// </summary>
        public void remove_doubleClick(_DDatabaseTreeEvents_doubleClickEventHandler handler) {
            lock(this) {
                if ((this.m_aEventSinkHelpers != null)) {
                    int i = 0;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (
                    ; (i < count); i = (i + 1)) {
                        _DDatabaseTreeEvents_SinkHelper tmpSinkHelper = ((_DDatabaseTreeEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        if ((((tmpSinkHelper.m_doubleClickDelegate != null) 
                                    && tmpSinkHelper.m_doubleClickDelegate.Equals(handler)) 
                                    == true)) {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if ((count == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same steps as add_New, with the handler stored in m_RenameDelegate.
        /// </summary>
        public void add_Rename(_DDatabaseTreeEvents_RenameEventHandler handler) {
            lock(this) {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _DDatabaseTreeEvents_SinkHelper tmpSinkHelper = new _DDatabaseTreeEvents_SinkHelper();
                int tmpCookie = 0;
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_RenameDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
        }

        /// <summary>
        /// Same matching and cleanup as remove_New, but on m_RenameDelegate.
        /// </summary>
        public void remove_Rename(_DDatabaseTreeEvents_RenameEventHandler handler) {
            lock(this) {
                if ((this.m_aEventSinkHelpers != null)) {
                    int i = 0;
                    int count = this.m_aEventSinkHelpers.Count;
                    for (
                    ; (i < count); i = (i + 1)) {
                        _DDatabaseTreeEvents_SinkHelper tmpSinkHelper = ((_DDatabaseTreeEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        if ((((tmpSinkHelper.m_RenameDelegate != null) 
                                    && tmpSinkHelper.m_RenameDelegate.Equals(handler)) 
                                    == true)) {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if ((count == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Only casts obj; the connection point lookup waits until the first add. The cast throws
        /// InvalidCastException if obj does not provide IConnectionPointContainer.
        /// </summary>
        public _DDatabaseTreeEvents_EventProvider(object obj) {
            this.m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(obj));
        }

        /// <summary>
        /// Finalization is run explicitly here instead of being left to the garbage collector.
        /// </summary>
        public void Dispose() {
            // MethodInfo.Invoke dispatches virtually, so calling the Finalize declared on
            // System.Object runs the most derived finalizer of this instance.
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            // Stops the garbage collector from finalizing the instance again after the explicit
            // call above.
            System.GC.SuppressFinalize(this);
        }
    }
    
    /// <summary>
    /// ComImport with ComSourceInterfaces makes this a COM class whose outgoing events come from
    /// _DDatabaseTreeEvents. Its methods are extern and forwarded by the runtime to the COM object,
    /// so the class has no managed bodies to edit.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("EF298114-3E4A-482C-AF9D-CB53FD8D5563")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate | System.Runtime.InteropServices.TypeLibTypeFlags.FControl)]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("DATABASETREELib._DDatabaseTreeEvents\0\0")]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class DatabaseTreeClass : _DDatabaseTree, DatabaseTree, _DDatabaseTreeEvents_Event {
        
        /// <summary>
        /// DispId 1 must match Update on _DDatabaseTree, because calls are bound by dispatch id.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern bool Update();
        
        /// <summary>
        /// UnmanagedType.Struct marshals each ref object as a VARIANT, so both arguments are passed
        /// in and read back after the call. The int is the method's own return value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern int GetSelected([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object typ, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object ServerName);
        
        /// <summary>
        /// Declared extern, so the add and remove accessors come from the runtime and not from code
        /// in this class.
        /// </summary>
        public virtual extern event _DDatabaseTreeEvents_NewEventHandler New;
        
        public virtual extern event _DDatabaseTreeEvents_PropertiesEventHandler Properties;
        
        public virtual extern event _DDatabaseTreeEvents_DeleteEventHandler Delete;
        
        public virtual extern event _DDatabaseTreeEvents_doubleClickEventHandler doubleClick;
        
        public virtual extern event _DDatabaseTreeEvents_RenameEventHandler Rename;
    }
    
    /// <summary>
    /// Dispatch-only interface (InterfaceIsIDispatch), so calls are bound by DispId. The ids must match
    /// the control's type library, not the order of the declarations.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden | System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    [System.Runtime.InteropServices.GuidAttribute("EF298112-3E4A-482C-AF9D-CB53FD8D5563")]
    public interface _DDatabaseTree {
        
        /// <summary>
        /// PreserveSig returns the bool result directly instead of treating it as an HRESULT.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        bool Update();
        
        /// <summary>
        /// typ and ServerName are VARIANT in/out arguments, the same two values that the
        /// doubleClick event sends as strings.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        int GetSelected([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object typ, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object ServerName);
    }
    
    /// <summary>
    /// Outgoing interface that the sink helper implements. The control calls its methods by the
    /// DispIds below, so changing an id would send an event to the wrong method.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    [System.Runtime.InteropServices.GuidAttribute("EF298113-3E4A-482C-AF9D-CB53FD8D5563")]
    public interface _DDatabaseTreeEvents {
        
        /// <summary>
        /// The ServerName string is marshalled as a BSTR, and the sink helper passes it unchanged
        /// to the New delegate.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        void New([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string ServerName);
        
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        void Properties([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string ServerName);
        
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        void Delete([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string ServerName);
        
        /// <summary>
        /// DispId 4 carries two BSTR arguments, which the sink passes to the delegate in the same
        /// order.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        void doubleClick([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string typ, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string ServerName);
        
        /// <summary>
        /// Dispatch id 5: ServerName is the new name and oldServerName the previous one, and the
        /// sink keeps that order.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        void Rename([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string ServerName, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string oldServerName);
    }
    
    /// <summary>
    /// ComVisible(false) keeps these delegates out of the COM view. Their parameter lists match the
    /// event methods one for one, so the sink can forward arguments without converting them.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DDatabaseTreeEvents_DeleteEventHandler([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string ServerName);
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DDatabaseTreeEvents_NewEventHandler([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string ServerName);
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DDatabaseTreeEvents_PropertiesEventHandler([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string ServerName);
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DDatabaseTreeEvents_RenameEventHandler([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string ServerName, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string oldServerName);
    
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _DDatabaseTreeEvents_doubleClickEventHandler([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string typ, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string ServerName);
}
#pragma warning restore 1591
