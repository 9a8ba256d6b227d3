namespace DATABASETREELib {
    
    
    /// <summary>
    /// Coclass interface: it carries the Guid of _DDatabaseTree and names the class that new
    /// creates.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("EF298112-3E4A-482C-AF9D-CB53FD8D5563")]
    [System.Runtime.InteropServices.CoClassAttribute(typeof(DatabaseTreeClass))]
    public interface DatabaseTree : _DDatabaseTree {
    }
    
    /// <summary>
    /// .NET events of the _DDatabaseTreeEvents source interface. The runtime creates the provider
    /// named here on the control and hands every add and remove to it.
    /// </summary>
    [System.Runtime.InteropServices.ComEventInterfaceAttribute(typeof(_DDatabaseTreeEvents), typeof(_DDatabaseTreeEvents_EventProvider))]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public interface _DDatabaseTreeEvents_Event {
        
        event _DDatabaseTreeEvents_NewEventHandler New;
        
        event _DDatabaseTreeEvents_PropertiesEventHandler Properties;
        
        event _DDatabaseTreeEvents_DeleteEventHandler Delete;
        
        event _DDatabaseTreeEvents_doubleClickEventHandler doubleClick;
        
        event _DDatabaseTreeEvents_RenameEventHandler Rename;
    }
    
    internal sealed partial class _DDatabaseTreeEvents_EventProvider {
        
        event _DDatabaseTreeEvents_NewEventHandler _DDatabaseTreeEvents_Event.New {
            add { this.add_New(value); }
            remove { this.remove_New(value); }
        }
        
        event _DDatabaseTreeEvents_PropertiesEventHandler _DDatabaseTreeEvents_Event.Properties {
            add { this.add_Properties(value); }
            remove { this.remove_Properties(value); }
        }
        
        event _DDatabaseTreeEvents_DeleteEventHandler _DDatabaseTreeEvents_Event.Delete {
            add { this.add_Delete(value); }
            remove { this.remove_Delete(value); }
        }
        
        event _DDatabaseTreeEvents_doubleClickEventHandler _DDatabaseTreeEvents_Event.doubleClick {
            add { this.add_doubleClick(value); }
            remove { this.remove_doubleClick(value); }
        }
        
        event _DDatabaseTreeEvents_RenameEventHandler _DDatabaseTreeEvents_Event.Rename {
            add { this.add_Rename(value); }
            remove { this.remove_Rename(value); }
        }
        
        /// <summary>
        /// Unadvises every sink helper still advised and releases the connection point. The garbage
        /// collector runs this too, so no exception may leave it.
        /// </summary>
        ~_DDatabaseTreeEvents_EventProvider() {
            lock(this) {
                try {
                    if ((this.m_ConnectionPoint != null)) {
                        int count = this.m_aEventSinkHelpers.Count;
                        for (int i = 0; (i < count); i = (i + 1)) {
                            _DDatabaseTreeEvents_SinkHelper tmpSinkHelper = ((_DDatabaseTreeEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                            this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                        }
                        System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                    }
                }
                catch (System.Exception) {
                }
            }
        }
    }
}
