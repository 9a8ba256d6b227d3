namespace DorsaVia {
    
    
    /// <summary>
    /// Agilent IO Server object is the standard IO session object for I/O communications.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("DorsaVia.IIOEvents\0\0")]
    [System.Runtime.InteropServices.GuidAttribute("AFF8D8E5-CE0D-11D3-98BB-00108301CB39")]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.ComImportAttribute()]
    public class TallalorIOServerClass : DorsaVia.IIO, DorsaVia.TallalorIOServer, DorsaVia.IIOEvents_Event, DorsaVia.IComponent, DorsaVia.ILog {
        
        /// <summary>
        /// Determines if the connection name can be used by the I/O library
        /// </summary>
        /// <param name="ConnectionName">Connection name starting with a valid resource string, address or alias</param>
        /// <returns>FALSE if the connection name can not be handled.</returns>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(101)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        public virtual extern bool CanHandleConnectionName([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string ConnectionName);
        
        /// <summary>
        /// Clears I/O buffers and places the I/O session in a known state.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(102)]
        public virtual extern void Clear();
        
        /// <summary>
        /// Performs the initial Open and Query command for the I/O object.
        /// </summary>
        /// <param name="ConnectionName">Connection Name</param>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(103)]
        public virtual extern void Connect([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OptionalAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object ConnectionName);
        
        /// <summary>
        /// Locks the Device for use by the current I/O session.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(105)]
        public virtual extern void DeviceLock();
        
        /// <summary>
        /// Unlocks the Device for use by other I/O sessions.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(106)]
        public virtual extern void DeviceUnlock();
        
        /// <summary>
        /// Initiates an input request and returns the buffer as integer data after the request completes.
        /// </summary>
        /// <param name="Result">Integer Result</param>
        /// <param name="Format">Format Type</param>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(107)]
        public virtual extern void Enter([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object Result, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Format = "K");
        
        /// <summary>
        /// Finds instruments that match the specified expression and returns their addresses.
        /// </summary>
        /// <param name="Expression">Search expression</param>
        /// <param name="Count">Number of addresses returned</param>
        /// <param name="Addresses">Array of found addresses</param>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(501)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        public virtual extern void Find([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Expression, out int Count, out System.Array Addresses);
        
        /// <summary>
        /// Sends a data string without a terminating line feed.
        /// </summary>
        /// <param name="OutputString">String to send</param>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(111)]
        public virtual extern void Output([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object OutputString);
        
        /// <summary>
        /// Returns an Agilent Read Object
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(112)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern DorsaVia.TallalorReadObject Read();
        
        /// <summary>
        /// Returns an array of Bytes
        /// </summary>
        /// <param name="Length">Number of elements in Data Array</param>
        /// <param name="Bytes">Byte Array for returned data</param>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(114)]
        public virtual extern void ReadBytes([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref int Length, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref System.Array Bytes);
        
        /// <summary>
        /// Sends a null-terminated string, waits for a response, and returns the response.
        /// </summary>
        /// <param name="OutputString">String to send</param>
        /// <returns>Query Result</returns>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(120)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
        public virtual extern object Query([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object OutputString);
        
        /// <summary>
        /// Returns an Agilent Write Object
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(117)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern DorsaVia.TallalorWriteObject Write();
        
        /// <summary>
        /// Write a byte array to a device
        /// </summary>
        /// <param name="Length">Number of elements in Data Array</param>
        /// <param name="Data">Byte Array to send to device</param>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(118)]
        public virtual extern void WriteBytes([System.Runtime.InteropServices.InAttribute()] int Length, [System.Runtime.InteropServices.InAttribute()] ref System.Array Data);
        
        /// <summary>
        /// Returns the string name of the manufacturer of the component.
        /// </summary>
        /// <returns>Name of the manufacturer</returns>
        extern string DorsaVia.IComponent.ComponentManufacturer {
            // Explicit implementation: reachable only through an IComponent reference, not through
            // the class.
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// Returns the string description of the component.
        /// </summary>
        /// <returns>Description</returns>
        extern string DorsaVia.IComponent.ComponentDescription {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// Returns the string version of the component.
        /// </summary>
        /// <returns>Version</returns>
        extern string DorsaVia.IComponent.ComponentVersion {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// Returns the ProgID of the component.
        /// </summary>
        /// <returns>ProgID</returns>
        extern string DorsaVia.IComponent.ComponentProgID {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// Enables Log Writes for the Component.  
        /// </summary>
        extern bool DorsaVia.IComponent.LogInterface {
            // LogInterface getter and setter are separate COM calls.
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.InAttribute()]
            set;
        }
        
        /// <summary>
        /// Sets the Component Instance name.  Instance names are useful for organizing collections.
        /// </summary>
        extern string DorsaVia.IComponent.InstanceName {
            // The string crosses the boundary as a BSTR in both directions.
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.InAttribute()]
            [param: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
            set;
        }
        
        /// <summary>
        /// Writes a string to the log.
        /// </summary>
        /// <param name="Source">Source string, useful for tagging the log data with the component name, instance, class etc.</param>
        /// <param name="Logging">Logging Message severity levels.</param>
        /// <param name="LogMessage">Data String</param>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void WriteLog([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Source, [System.Runtime.InteropServices.ComAliasNameAttribute("DorsaVia.LogType")] DorsaVia.LogType Logging, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string LogMessage);
        
        public virtual extern event DorsaVia.IIOEvents_SRQEventHandler SRQ;
        
        public virtual extern event DorsaVia.IIOEvents_ErrorEventHandler Error;
        
        public virtual extern event DorsaVia.IIOEvents_TraceEventHandler Trace;
        
        public virtual extern event DorsaVia.IIOEvents_BusInterruptEventHandler BusInterrupt;
    }
}
