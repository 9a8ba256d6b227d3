namespace DorsaVia {
    
    
    /// <summary>
    /// Agilent IO Manager contains methods to create I/O Sessions and find instruments.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.GuidAttribute("AFF8D8E1-CE0D-11D3-98BB-00108301CB39")]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.ComImportAttribute()]
    public class TallalorIOManagerClass : DorsaVia.IIOManager, DorsaVia.TallalorIOManager, DorsaVia.IEnumIO {

        /// <summary>
        /// Connects to the specified instrument. Returns an IIO object.
        /// </summary>
        /// <param name="IOAddress">Instrument Address</param>
        /// <returns>I/O object representing the connection to the instrument.</returns>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(801)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern DorsaVia.IIO ConnectToInstrument([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string IOAddress);
        
        /// <summary>
        /// Finds instruments that match the specified expression and 
        /// returns the IEnumIO enumerator interface for all discovered instruments.
        /// </summary>
        /// <param name="Expression">Search expression.</param>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(803)]
        public virtual extern void FindSpecifiedInstrumentsIEnum([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string Expression, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] out DorsaVia.IEnumIO ppIEnumIO);
        
        /// <summary>
        /// Specifies the number of IIO objects to get from this iterator and returns the results.
        /// </summary>
        /// <param name="celt">number of IIO objects to get from this iterator</param>
        /// <param name="rgelt">Pointer to the array of IIO where the objects will be copied</param>
        /// <param name="pceltFetched">Pointer to the number of IIO objects that were copied</param>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void Next([System.Runtime.InteropServices.InAttribute()] int celt, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] out DorsaVia.IIO rgelt, out int pceltFetched);
        
        /// <summary>
        /// Specifies the number of IIO objects to skip from this iterator.
        /// </summary>
        /// <param name="celt">number of IIO objects to skip from the iterator</param>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void Skip([System.Runtime.InteropServices.InAttribute()] int celt);
        
        /// <summary>
        /// Resets the IIO enumerator iterator back to the first item.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void Reset();
        
        /// <summary>
        /// Creates a duplicate IEnumIO object that is set at the same iterator position.
        /// </summary>
        /// <param name="rgelt">The new IEnumIO object</param>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void Clone([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] out DorsaVia.IEnumIO rgelt);
    }
}
