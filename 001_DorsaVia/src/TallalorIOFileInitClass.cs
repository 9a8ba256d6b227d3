/*
 * Declares a COM import class whose methods have no managed bodies; the runtime forwards each call
 * to the registered COM class identified by the Guid attribute. The DispId values give the
 * dispatch IDs used for late-bound calls.
 */
namespace DorsaVia {
    
    
    /// <summary>
    /// Agilent IO File object is used to initialize an I/O with File information.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate | System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.GuidAttribute("AFF8D8E4-CE0D-11D3-98BB-00108301CB39")]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.ComImportAttribute()]
    public class TallalorIOFileInitClass : DorsaVia.IInitialize, DorsaVia.TallalorIOFileInit, DorsaVia.IFileIOInit {
        
        /// <summary>
        /// Dispatch ID 1; the call goes straight to the COM object through interop.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        public virtual extern void Close();
        
        /// <summary>
        /// The out object is marshaled as a VARIANT, so the caller receives whatever type the COM
        /// object puts into it.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        public virtual extern void InitializationProperties([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] out object pVal);
        
        /// <summary>
        /// Dispatch ID 3; it takes no arguments, so any settings it uses must come from state the
        /// COM object already holds.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        public virtual extern void Initialize();
        
        /// <summary>
        /// The property bag is passed in only, as a COM interface pointer; it is not returned to
        /// the caller.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        public virtual extern void LoadPropertyBag([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] DorsaVia.IPropertyBag pPropBag);
        
        /// <summary>
        /// Same marshaling as LoadPropertyBag; the COM object writes into the bag the caller
        /// supplies.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        public virtual extern void SavePropertyBag([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)] DorsaVia.IPropertyBag pPropBag);
        
        /// <summary>
        /// Sets the File property value.
        /// </summary>
        /// <param name="FileData">File data</param>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SetFile([System.Runtime.InteropServices.InAttribute()] ref int FileData);
    }
}
