/*
 * Declares the COM interop contract that managed code uses to drive a dispatch-based I/O
 * component. IIO connects, locks, reads, writes and queries, and IIOFile adds file positioning on
 * top of it. IIOEvents and the four delegates describe the callbacks the component raises. Each
 * member is bound by its DispId for late-bound calls, and dual interfaces are also bound by vtable
 * order, so both must match the component's type library.
 */
namespace DorsaVia {
  using System;
  using System.Runtime.InteropServices;
  
  
  /// <summary>
  /// Pure IDispatch, so the component reaches these handlers only through DispIds 1 to 4, never by
  /// vtable position.
  /// </summary>
  [ComImport()]
  [Guid("AFF8D8F4-CE0D-11D3-98BB-00108301CB39")]
  [TypeLibType(TypeLibTypeFlags.FDispatchable)]
  [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
  public interface IIOEvents {
    
    [DispId(1)]
    void SRQ([MarshalAs(UnmanagedType.BStr)] string Source, byte StatusByte);
    
    [DispId(2)]
    void Error([MarshalAs(UnmanagedType.BStr)] string Source, [MarshalAs(UnmanagedType.BStr)] string ErrorMessage, int ErrorCode, [MarshalAs(UnmanagedType.BStr)] string Location);
    
    [DispId(3)]
    void Trace([MarshalAs(UnmanagedType.BStr)] string Source, [MarshalAs(UnmanagedType.BStr)] string Message);
    
    /// <summary>
    /// UnmanagedType.Struct on an object marshals a VARIANT, so Secondary may hold any automation
    /// type.
    /// </summary>
    [DispId(4)]
    void BusInterrupt([MarshalAs(UnmanagedType.BStr)] string Source, int Interrupt, [MarshalAs(UnmanagedType.Struct)] object Secondary);
  }

  /// <summary>
  /// Dual interface: the declaration order sets the vtable slots regardless of DispId. For example,
  /// Find (501) must stay between Enter (107) and Output (111), and moving it would misroute
  /// early-bound calls.
  /// </summary>
  [ComImport()]
  [Guid("AFF8D8EE-CE0D-11D3-98BB-00108301CB39")]
  [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
  public interface IIO : IComponent {
    
    [DispId(101)]
    [TypeLibFunc(TypeLibFuncFlags.FHidden)]
    bool CanHandleConnectionName([In()] [MarshalAs(UnmanagedType.BStr)] string ConnectionName);
    
    [DispId(102)]
    void Clear();
    
    /// <summary>
    /// ConnectionName is an optional VARIANT, so a caller may pass a string or leave it out.
    /// </summary>
    [DispId(103)]
    void Connect([In()] [MarshalAs(UnmanagedType.Struct)] [Optional()] object ConnectionName);
    
    [DispId(105)]
    void DeviceLock();
    
    [DispId(106)]
    void DeviceUnlock();
    
    /// <summary>
    /// Result is an in/out VARIANT that is overwritten with the parsed reply, and C# callers that
    /// omit Format send "K".
    /// </summary>
    [DispId(107)]
    void Enter(
                [In()] [Out()] [MarshalAs(UnmanagedType.Struct)] ref object Result, 
                [In()] [MarshalAs(UnmanagedType.BStr)] string Format = "K");
    
    [DispId(501)]
    [TypeLibFunc(TypeLibFuncFlags.FHidden)]
    void Find([In()] [MarshalAs(UnmanagedType.BStr)] string Expression, out int Count, out System.Array Addresses);
    
    [DispId(111)]
    void Output([In()] [MarshalAs(UnmanagedType.Struct)] object OutputString);
    
    [DispId(112)]
    [return: MarshalAs(UnmanagedType.Interface)]
    TallalorReadObject Read();
    
    /// <summary>
    /// Both arguments are in/out, so Length and the SAFEARRAY can come back changed by the call.
    /// </summary>
    [DispId(114)]
    void ReadBytes([In()] [Out()] ref int Length, [In()] [Out()] ref System.Array Bytes);
    
    /// <summary>
    /// Takes a VARIANT to send and returns the reply as a VARIANT.
    /// </summary>
    [DispId(120)]
    [return: MarshalAs(UnmanagedType.Struct)]
    object Query([In()] [MarshalAs(UnmanagedType.Struct)] object OutputString);
    
    [DispId(117)]
    [return: MarshalAs(UnmanagedType.Interface)]
    TallalorWriteObject Write();
    
    /// <summary>
    /// Length is passed by value, while the array is passed by ref as the SAFEARRAY the component
    /// expects.
    /// </summary>
    [DispId(118)]
    void WriteBytes([In()] int Length, [In()] ref System.Array Data);
  }

  [ComImport()]
  [Guid("AFF8D8FA-CE0D-11D3-98BB-00108301CB39")]
  [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
  public interface IIOFile : IIO {
    
    /// <summary>
    /// Interop vtables for an imported interface leave out inherited members, so every IIO member
    /// is redeclared here with new, in the same order and with the same DispIds.
    /// </summary>
    [DispId(101)]
    [TypeLibFunc(TypeLibFuncFlags.FHidden)]
    new bool CanHandleConnectionName([In()] [MarshalAs(UnmanagedType.BStr)] string ConnectionName);
    
    [DispId(102)]
    new void Clear();
    
    [DispId(103)]
    new void Connect([In()] [MarshalAs(UnmanagedType.Struct)] [Optional()] object ConnectionName);
    
    [DispId(105)]
    new void DeviceLock();
    
    [DispId(106)]
    new void DeviceUnlock();
    
    [DispId(107)]
    new void Enter(
                [In()] [Out()] [MarshalAs(UnmanagedType.Struct)] ref object Result, 
                [In()] [MarshalAs(UnmanagedType.BStr)] string Format = "K");
    
    [DispId(501)]
    [TypeLibFunc(TypeLibFuncFlags.FHidden)]
    new void Find([In()] [MarshalAs(UnmanagedType.BStr)] string Expression, out int Count, out System.Array Addresses);
    
    [DispId(111)]
    new void Output([In()] [MarshalAs(UnmanagedType.Struct)] object OutputString);
    
    [DispId(112)]
    [return: MarshalAs(UnmanagedType.Interface)]
    new TallalorReadObject Read();
    
    [DispId(114)]
    new void ReadBytes([In()] [Out()] ref int Length, [In()] [Out()] ref System.Array Bytes);
    
    [DispId(120)]
    [return: MarshalAs(UnmanagedType.Struct)]
    new object Query([In()] [MarshalAs(UnmanagedType.Struct)] object OutputString);
    
    [DispId(117)]
    [return: MarshalAs(UnmanagedType.Interface)]
    new TallalorWriteObject Write();
    
    [DispId(118)]
    new void WriteBytes([In()] int Length, [In()] ref System.Array Data);
    
    /// <summary>
    /// File-only members follow the inherited slots and use DispIds 201 to 204.
    /// </summary>
    [DispId(201)]
    void Seek(int offset, [ComAliasName("DorsaVia.FileSeekPosition")] FileSeekPosition Position);
    
    [DispId(202)]
    void Rewind();
    
    [DispId(203)]
    void Flush();
    
    [DispId(204)]
    bool FEOF();
  }

  /// <summary>
  /// ComVisible(false) keeps these handler delegates, which mirror the IIOEvents signatures one for
  /// one, out of any exported type library.
  /// </summary>
  [System.Runtime.InteropServices.ComVisibleAttribute(false)]
  public delegate void IIOEvents_SRQEventHandler([MarshalAs(UnmanagedType.BStr)] string Source, byte StatusByte);

  [System.Runtime.InteropServices.ComVisibleAttribute(false)]
  public delegate void IIOEvents_ErrorEventHandler([MarshalAs(UnmanagedType.BStr)] string Source, [MarshalAs(UnmanagedType.BStr)] string ErrorMessage, int ErrorCode, [MarshalAs(UnmanagedType.BStr)] string Location);

  [System.Runtime.InteropServices.ComVisibleAttribute(false)]
  public delegate void IIOEvents_TraceEventHandler([MarshalAs(UnmanagedType.BStr)] string Source, [MarshalAs(UnmanagedType.BStr)] string Message);

  [System.Runtime.InteropServices.ComVisibleAttribute(false)]
  public delegate void IIOEvents_BusInterruptEventHandler([MarshalAs(UnmanagedType.BStr)] string Source, int Interrupt, [MarshalAs(UnmanagedType.Struct)] object Secondary);
}
