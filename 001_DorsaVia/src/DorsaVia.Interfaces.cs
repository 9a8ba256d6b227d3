namespace DorsaVia
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;


    /// <summary>
    /// Coclass interfaces: each carries the Guid of its class's first interface and names the class
    /// that new creates.
    /// </summary>
    [ComImport()]
    [Guid("AFF8D8EE-CE0D-11D3-98BB-00108301CB39")]
    [CoClass(typeof(TallalorIOServerClass))]
    public interface TallalorIOServer : IIO
    {
    }

    [ComImport()]
    [Guid("AFF8D8FA-CE0D-11D3-98BB-00108301CB39")]
    [CoClass(typeof(TallalorIOToFromFileClass))]
    public interface TallalorIOToFromFile : IIOFile
    {
    }

    [ComImport()]
    [Guid("66A05EA7-5BCE-450F-BA9A-817BA4AF46F0")]
    [CoClass(typeof(TallalorReadObjectClass))]
    public interface TallalorReadObject : IRead
    {
    }

    [ComImport()]
    [Guid("D6ADECB2-0602-43DA-A496-0392A2E910EB")]
    [CoClass(typeof(TallalorWriteObjectClass))]
    public interface TallalorWriteObject : IWrite
    {
    }

    [ComImport()]
    [Guid("AFF8D8F9-CE0D-11D3-98BB-00108301CB39")]
    [CoClass(typeof(TallalorUtilsObjectClass))]
    public interface TallalorUtilsObject : IIOUtils
    {
    }

    [ComImport()]
    [Guid("AFF8D8FD-CE0D-11D3-98BB-00108301CB39")]
    [CoClass(typeof(TallalorIOFileInitClass))]
    public interface TallalorIOFileInit : IInitialize
    {
    }

    [ComImport()]
    [Guid("AFF8D8F8-CE0D-11D3-98BB-00108301CB39")]
    [CoClass(typeof(TallalorIOManagerClass))]
    public interface TallalorIOManager : IIOManager
    {
    }

    [ComImport()]
    [Guid("AFF8D8F7-CE0D-11D3-98BB-00108301CB39")]
    [CoClass(typeof(TallalorIOServersClass))]
    public interface TallalorIOServers : IIOs
    {
    }

    /// <summary>
    /// Read object interface. No file gives its IID: this Guid is a new one, not the type
    /// library's.
    /// </summary>
    [ComImport()]
    [Guid("66A05EA7-5BCE-450F-BA9A-817BA4AF46F0")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface IRead
    {

        [DispId(0)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        object Data();

        [DispId(2)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SetBuffer([In] ref sbyte buffer, [In] int size);
    }

    /// <summary>
    /// Write object interface. No file gives its IID: this Guid is a new one, not the type
    /// library's.
    /// </summary>
    [ComImport()]
    [Guid("D6ADECB2-0602-43DA-A496-0392A2E910EB")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface IWrite
    {

        [DispId(0)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Command([In, MarshalAs(UnmanagedType.BStr)] string CommandString, [In] bool Flush = true);

        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Send([Optional, In, MarshalAs(UnmanagedType.Struct)] object EndText);

        [DispId(5)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void IO([In, MarshalAs(UnmanagedType.Interface)] IIO newVal);
    }

    /// <summary>
    /// Log interface. No file gives its IID: this Guid is a new one, not the type library's.
    /// </summary>
    [ComImport()]
    [Guid("C54ABFC9-07CD-47AC-BDF1-3B91D728FAE6")]
    [InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
    public interface ILog
    {

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void WriteLog([MarshalAs(UnmanagedType.BStr)] string Source, [ComAliasName("DorsaVia.LogType")] LogType Logging, [MarshalAs(UnmanagedType.BStr)] string LogMessage);
    }

    /// <summary>
    /// OLE's property bag. Nothing here calls a member of it, so none is declared.
    /// </summary>
    [ComImport()]
    [Guid("55272A00-42CB-11CE-8135-00AA004BB851")]
    [InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
    public interface IPropertyBag
    {
    }

    /// <summary>
    /// The enumerations below are named by members' signatures; no caller names a value, so none
    /// is declared.
    /// </summary>
    public enum LogType
    {
    }

    public enum IOEventMechanism
    {
    }

    public enum RS232BaudRate
    {
    }

    public enum RS232CharacterSize
    {
    }

    public enum RS232Duplex
    {
    }

    public enum RS232HandShake
    {
    }

    public enum RS232Interrupt
    {
    }

    public enum RS232IOStatus
    {
    }

    public enum RS232ModemStatusLines
    {
    }

    public enum RS232Parity
    {
    }

    public enum RS232StopBits
    {
    }
}
