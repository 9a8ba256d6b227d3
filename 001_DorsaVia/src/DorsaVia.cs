/*
 * Declares managed bindings for a COM library whose objects open a named connection, move text and
 * raw bytes through it, and position, flush and test the end of a file stream. Every member is
 * extern with InternalCall and Runtime code type, so no logic runs in managed code and each call
 * is forwarded by the interop layer to a COM object created from the class's Guid. The I/O class
 * hands back reader and writer interfaces from Read() and Write(), which the read and write
 * coclasses implement. The utility class offers helpers that take any IIO as an argument. Events
 * raised by the COM object reach managed handlers through the source interface named on the I/O
 * class.
 */
namespace DorsaVia
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// The TallalorIOToFromFileClass coclass exposes the TallalorIOToFromFile interface.
    /// </summary>
    [GuidAttribute("AFF8D8E3-CE0D-11D3-98BB-00108301CB39")]
    [ClassInterfaceAttribute(ClassInterfaceType.None)]
    [ComSourceInterfacesAttribute("DorsaVia.IIOEvents\0\0")]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FCanCreate)]
    [ComImport()]
    public class TallalorIOToFromFileClass : IIOFile, TallalorIOToFromFile, IIOEvents_Event, IComponent, IIO, ILog
    {
        
        /// <summary>
        /// The DispId is the number late-bound IDispatch callers use to reach this member, so
        /// changing it breaks script and reflection clients even though vtable callers are
        /// unaffected. The string is marshalled as a BSTR, and the bool result comes back from the
        /// COM side unchanged.
        /// </summary>
        [DispId(101)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool CanHandleConnectionName([In, MarshalAs(UnmanagedType.BStr)] string ConnectionName);
        
        [DispId(102)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Clear();
        
        /// <summary>
        /// The parameter is a VARIANT marked Optional with no default, so a C# caller that omits it
        /// passes Type.Missing, which reaches the COM object as a "parameter not found" VARIANT
        /// rather than as null or an empty string.
        /// </summary>
        [DispId(103)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Connect([In, Optional, MarshalAs(UnmanagedType.Struct)] object ConnectionName);
        
        /// <summary>
        /// DeviceLock and DeviceUnlock are separate calls with no managed pairing, so a caller that
        /// locks must reach the unlock itself, for example in a finally block, because an exception
        /// between the two leaves the lock to the COM side.
        /// </summary>
        [DispId(105)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void DeviceLock();
        
        [DispId(106)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void DeviceUnlock();
        
        /// <summary>
        /// Result is an in/out VARIANT: whatever the caller stores is sent in, and the variable is
        /// overwritten with what the COM object returns. When Format is omitted, the C# compiler
        /// supplies "K" at the call site; this value is baked into the caller, not read from the
        /// library.
        /// </summary>
        [DispId(107)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Enter([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Result, [In, MarshalAs(UnmanagedType.BStr)] string Format = "K");
        
        /// <summary>
        /// Both outputs are filled by the COM object: Count is a plain int, and Addresses arrives
        /// as a SAFEARRAY converted to System.Array, so its element type is only known at run time
        /// and callers must cast elements.
        /// </summary>
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [DispId(501)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Find([In, MarshalAs(UnmanagedType.BStr)] string Expression, out int Count, out System.Array Addresses);
        
        [DispId(111)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Output([In, MarshalAs(UnmanagedType.Struct)] object OutputString);
        
        /// <summary>
        /// The returned interface pointer is wrapped in a runtime callable wrapper; the object
        /// behind it is the one TallalorReadObjectClass describes, so its Data, SetBuffer and
        /// NextBlock calls run on that reader.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(112)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern TallalorReadObject Read();
        
        /// <summary>
        /// Both arguments go in and come back: the caller passes a requested length and an array,
        /// and the COM side may replace Length and the array reference, so code must read Length
        /// and Bytes after the call rather than trust the values it passed.
        /// </summary>
        [DispId(114)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void ReadBytes([In, Out] ref int Length, [In, Out] ref System.Array Bytes);
        
        /// <summary>
        /// Query takes the same VARIANT argument shape as Output but also returns a VARIANT, whose
        /// managed type depends on what the COM object places in it.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(120)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern object Query([In, MarshalAs(UnmanagedType.Struct)] object OutputString);
        
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(117)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern TallalorWriteObject Write();
        
        /// <summary>
        /// Unlike ReadBytes, Length is input only, and Data is passed by reference only because the
        /// SAFEARRAY signature demands it.
        /// </summary>
        [DispId(118)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void WriteBytes([In] int Length, [In] ref System.Array Data);
        
        /// <summary>
        /// FileSeekPosition starts at 1, so passing default(FileSeekPosition), which is 0, sends a
        /// value no member names. For example, Seek(0, File_Seek_Top) sends the pair (0, 2).
        /// </summary>
        [DispId(201)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Seek(int offset, [ComAliasName("DorsaVia.FileSeekPosition")] FileSeekPosition Position);
        
        [DispId(202)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Rewind();
        
        [DispId(203)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Flush();
        
        [DispId(204)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool FEOF();
        
        /// <summary>
        /// The IComponent members are explicit implementations, so they are reachable only through
        /// a reference typed as IComponent; a cast from the class triggers a QueryInterface for
        /// that interface on the COM object.
        /// </summary>
        extern string DorsaVia.IComponent.ComponentManufacturer
        {
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            get;
        }
        
        extern string DorsaVia.IComponent.ComponentDescription
        {
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            get;
        }
        
        extern string DorsaVia.IComponent.ComponentVersion
        {
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            get;
        }
        
        extern string DorsaVia.IComponent.ComponentProgID
        {
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            get;
        }
        
        /// <summary>
        /// Both accessors go to the COM object; no managed field caches the flag, so each read
        /// reflects the object's current setting.
        /// </summary>
        extern bool DorsaVia.IComponent.LogInterface
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [param: In]
            set;
        }
        
        extern string DorsaVia.IComponent.InstanceName
        {
            [return: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [param: In]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }
        
        /// <summary>
        /// This and the following IIO members repeat the public methods as explicit
        /// implementations: calls made through an IIO reference land here and are forwarded through
        /// the IIO interface, while calls on the class type use the public members above.
        /// </summary>
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern bool DorsaVia.IIO.CanHandleConnectionName([In, MarshalAs(UnmanagedType.BStr)] string ConnectionName);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern void DorsaVia.IIO.Clear();
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern void DorsaVia.IIO.Connect([In, Optional, MarshalAs(UnmanagedType.Struct)] object ConnectionName);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern void DorsaVia.IIO.DeviceLock();
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern void DorsaVia.IIO.DeviceUnlock();
        
        /// <summary>
        /// The default "K" is declared again here because C# defaults come from the declaration the
        /// caller binds to; calling through IIO uses this copy, and calling through the class uses
        /// the public one.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern void DorsaVia.IIO.Enter([In, Out, MarshalAs(UnmanagedType.Struct)] ref object Result, [In, MarshalAs(UnmanagedType.BStr)] string Format = "K");
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        extern void DorsaVia.IIO.Find([In, MarshalAs(UnmanagedType.BStr)] string Expression, out int Count, out System.Array Addresses);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern void DorsaVia.IIO.Output([In, MarshalAs(UnmanagedType.Struct)] object OutputString);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        extern TallalorReadObject DorsaVia.IIO.Read();
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern void DorsaVia.IIO.ReadBytes([In, Out] ref int Length, [In, Out] ref System.Array Bytes);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        extern object DorsaVia.IIO.Query([In, MarshalAs(UnmanagedType.Struct)] object OutputString);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        extern TallalorWriteObject DorsaVia.IIO.Write();
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern void DorsaVia.IIO.WriteBytes([In] int Length, [In] ref System.Array Data);
        
        /// <summary>
        /// WriteLog is public but carries no DispId, so it has no dispatch number declared on the
        /// class itself. Its Logging argument is passed as the LogType enum's integer value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void WriteLog([MarshalAs(UnmanagedType.BStr)] string Source, [ComAliasName("DorsaVia.LogType")] LogType Logging, [MarshalAs(UnmanagedType.BStr)] string LogMessage);
        
        /// <summary>
        /// The four events are extern: adding or removing a handler goes through IIOEvents_Event,
        /// which the interop layer connects to the COM event source named in ComSourceInterfaces,
        /// so no managed list of handlers exists here.
        /// </summary>
        public virtual extern event IIOEvents_SRQEventHandler SRQ;
        
        public virtual extern event IIOEvents_ErrorEventHandler Error;
        
        public virtual extern event IIOEvents_TraceEventHandler Trace;
        
        public virtual extern event IIOEvents_BusInterruptEventHandler BusInterrupt;
    }
    
    /// <summary>
    /// The TallalorReadObjectClass coclass exposes the TallalorReadObject interface.
    /// </summary>
    [GuidAttribute("AFF8D8DF-CE0D-11D3-98BB-00108301CB39")]
    [ClassInterfaceAttribute(ClassInterfaceType.None)]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FCanCreate)]
    [ComImport()]
    public class TallalorReadObjectClass : IRead, TallalorReadObject, IFields
    {
        
        /// <summary>
        /// DispId 0 is the standard dispatch id for an object's default member, so late-bound
        /// callers that use the reader object as a value call Data. The VARIANT result's managed
        /// type varies with what the COM side returns.
        /// </summary>
        [DispId(0)]
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern object Data();
        
        /// <summary>
        /// A ref sbyte passes the address of one element, so a caller hands over a buffer by
        /// passing its first element with size as the element count. The address is only pinned
        /// while the call runs.
        /// </summary>
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void SetBuffer([In] ref sbyte buffer, [In] int size);
        
        /// <summary>
        /// NextBlock has no DispId on the class; the number comes from IFields, which declares it
        /// as 6.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void NextBlock();
    }
    
    /// <summary>
    /// The TallalorUtilsObjectClass coclass exposes the TallalorUtilsObject interface.
    /// </summary>
    [GuidAttribute("AFF8D8E2-CE0D-11D3-98BB-00108301CB39")]
    [ClassInterfaceAttribute(ClassInterfaceType.None)]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FHidden)]
    [ComImport()]
    public class TallalorUtilsObjectClass : IIOUtils, TallalorUtilsObject
    {
        
        /// <summary>
        /// Output and Enter here take the IIO to act on as their first argument, so one utility
        /// object can serve any number of connections; Enter's Input VARIANT is in/out like Result
        /// on the I/O class, but Format has no default here and must always be given.
        /// </summary>
        [DispId(1)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Output([In, MarshalAs(UnmanagedType.Interface)] IIO pIO, [In, MarshalAs(UnmanagedType.Struct)] object OutputString);
        
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Enter([In, MarshalAs(UnmanagedType.Interface)] IIO pIO, [In, Out, MarshalAs(UnmanagedType.Struct)] ref object Input, [In, MarshalAs(UnmanagedType.BStr)] string Format);
        
        /// <summary>
        /// Count is output only, while Result is in/out, so the caller may supply an array and the
        /// COM side may replace it; read both after the call.
        /// </summary>
        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void ParseString([In, MarshalAs(UnmanagedType.BStr)] string String, [In, MarshalAs(UnmanagedType.BStr)] string Delim, out int Count, [In, Out] ref System.Array Result);
        
        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void ShowPropertyPageFrame([In, MarshalAs(UnmanagedType.IDispatch)] object dispatch, [In] short page);
        
        /// <summary>
        /// The Cookie returned here is the only handle UnRegisterClassSpy accepts, so callers must
        /// keep it; the uint type means it cannot be stored in an int field without a cast.
        /// </summary>
        [DispId(5)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void RegisterClassSpy([In, MarshalAs(UnmanagedType.IUnknown)] object ObjectPointer, [In, MarshalAs(UnmanagedType.BStr)] string IdString, out uint Cookie);
        
        [DispId(6)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void UnRegisterClassSpy([In] uint Cookie);
        
        [return: MarshalAs(UnmanagedType.IUnknown)]
        [DispId(7)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern object SpyList();
        
        /// <summary>
        /// LockResource, UnLockResource and IsResourceLocked share a cookie: the cookie from
        /// LockResource names the lock, and the other two take it back. Locked is an out bool, so
        /// the caller gets a fresh value on every call.
        /// </summary>
        [DispId(8)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void LockResource([In, MarshalAs(UnmanagedType.BStr)] string Name, out uint Cookie);
        
        [DispId(9)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void UnLockResource([In] uint Cookie);
        
        [DispId(10)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void IsResourceLocked([In] uint Cookie, out bool Locked);
        
        /// <summary>
        /// CommandStr is an Optional VARIANT, so omitting it passes Type.Missing. The block arrives
        /// through the out SAFEARRAY, separate from the int the method returns.
        /// </summary>
        [DispId(11)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int CreateIEEEBlock([In, MarshalAs(UnmanagedType.Struct)] object DataArray, [In] IIOUtils_BlockType Type, [In] IIOUtils_ByteOrder Order, [Optional, In, MarshalAs(UnmanagedType.Struct)] object CommandStr, out System.Array IEEEBlock);
    }
    
    /// <summary>
    /// The TallalorWriteObjectClass coclass exposes the TallalorWriteObject interface.
    /// </summary>
    [GuidAttribute("AFF8D8E0-CE0D-11D3-98BB-00108301CB39")]
    [ClassInterfaceAttribute(ClassInterfaceType.None)]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FCanCreate)]
    [ComImport()]
    public class TallalorWriteObjectClass : IWrite, TallalorWriteObject
    {
        
        /// <summary>
        /// When a caller omits Flush, the compiler inserts true, so Command("X") and Command("X",
        /// true) send the same call.
        /// </summary>
        [DispId(0)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Command([In, MarshalAs(UnmanagedType.BStr)] string CommandString, [In] bool Flush = true);
        
        /// <summary>
        /// EndText is an Optional VARIANT with no default, so Send() transmits Type.Missing for it.
        /// </summary>
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Send([Optional, In, MarshalAs(UnmanagedType.Struct)] object EndText);
        
        /// <summary>
        /// Hidden from type browsers by FHidden, this member takes an IIO reference and passes it
        /// to the writer object.
        /// </summary>
        [TypeLibFuncAttribute(TypeLibFuncFlags.FHidden)]
        [DispId(5)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void IO([In, MarshalAs(UnmanagedType.Interface)] IIO newVal);
    }
    
    /// <summary>
    /// The FileReadMode enumeration.
    /// </summary>
    public enum FileReadMode
    {
        
        /// <summary>
        /// Values start at 1, so the zero value, default(FileReadMode), has no name.
        /// </summary>
        File_ReadMode_Text = 1,
        
        File_ReadMode_Binary = 2,
    }
    
    /// <summary>
    /// The FileSeekPosition enumeration.
    /// </summary>
    public enum FileSeekPosition
    {
        
        /// <summary>
        /// Current, Top and Bottom are 1, 2 and 3; they are sent to Seek as plain integers through
        /// the ComAliasName mapping.
        /// </summary>
        File_Seek_Current = 1,
        
        File_Seek_Top = 2,
        
        File_Seek_Bottom = 3,
    }
    
    /// <summary>
    /// The FileWriteMode enumeration.
    /// </summary>
    public enum FileWriteMode
    {
        
        /// <summary>
        /// The four write modes are distinct values 1 to 4, not bit flags: combining Text and
        /// Binary with OR gives 3, which reads as AppendText.
        /// </summary>
        File_WriteMode_Text = 1,
        
        File_WriteMode_Binary = 2,
        
        File_WriteMode_AppendText = 3,
        
        File_WriteMode_AppendBinary = 4,
    }
    
    /// <summary>
    /// The GPIBIOStatus enumeration.
    /// </summary>
    public enum GPIBIOStatus
    {
        
        /// <summary>
        /// These values count from 1 to 9 and select one status item each; OR-ing them aliases
        /// others, for example REMLine | SRQLine is 3, the NDAC value.
        /// </summary>
        GPIB_IOStatus_REMLine = 1,
        
        GPIB_IOStatus_SRQLine = 2,
        
        GPIB_IOStatus_NDAC = 3,
        
        GPIB_IOStatus_SystemController = 4,
        
        GPIB_IOStatus_ActiveController = 5,
        
        GPIB_IOStatus_Talker = 6,
        
        GPIB_IOStatus_Listener = 7,
        
        GPIB_IOStatus_Address = 8,
        
        GPIB_IOStatus_Lines = 9,
    }
    
    /// <summary>
    /// The GPIBInterrupt enumeration.
    /// </summary>
    public enum GPIBInterrupt
    {
        
        /// <summary>
        /// Each value is a distinct power of two from 1 to 256, so masks can be built with OR, for
        /// example SRQ | GET is 1 | 64 = 65. The enum lacks the Flags attribute, so ToString on 65
        /// prints "65" rather than member names.
        /// </summary>
        GPIB_Interrupt_SRQ = 1,
        
        GPIB_Interrupt_IFC = 2,
        
        GPIB_Interrupt_InterfaceActive = 4,
        
        GPIB_Interrupt_InterfaceDeactive = 8,
        
        GPIB_Interrupt_PPollConfig = 16,
        
        GPIB_Interrupt_RemoteLocal = 32,
        
        GPIB_Interrupt_GET = 64,
        
        GPIB_Interrupt_AddressedToTalk = 128,
        
        GPIB_Interrupt_AddressedToListen = 256,
    }
    
    /// <summary>
    /// FDual with FDispatchable lets clients reach these properties either by vtable or through
    /// IDispatch, so the DispIds on each property and accessor must stay equal.
    /// </summary>
    [GuidAttribute("AFF8D8FC-CE0D-11D3-98BB-00108301CB39")]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    [ComImport()]
    public interface IComponent
    {
        
        /// <summary>
        /// Returns the manufacturing company.
        /// </summary>
        [DispId(1)]
        string ComponentManufacturer
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(1)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// Description of the specific instance of this driver.
        /// </summary>
        [DispId(2)]
        string ComponentDescription
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(2)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// Revision number in the form "major.minor"
        /// </summary>
        [DispId(3)]
        string ComponentVersion
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(3)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// The ProgID of this instance.
        /// </summary>
        [DispId(4)]
        string ComponentProgID
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(4)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// This turns the individual logging of an interface at run-time.
        /// </summary>
        [DispId(5)]
        bool LogInterface
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(5)]
            get;
            // The setter's value is marked In only, so nothing is marshalled back to the caller
            // after assignment.
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(5)]
            [param: In]
            set;
        }
        
        /// <summary>
        /// Name of a specific instance for a given ProgID.
        /// </summary>
        [DispId(6)]
        string InstanceName
        {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(6)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [DispId(6)]
            [param: In]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }
    }
    
    /// <summary>
    /// Declared IUnknown-only, so the methods are vtable calls with no dispatch ids. Without
    /// PreserveSig, a failing HRESULT throws and success codes are dropped, so the end of
    /// enumeration shows only through pceltFetched.
    /// </summary>
    [GuidAttribute("AFF8D8F6-CE0D-11D3-98BB-00108301CB39")]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIUnknown)]
    [ComImport()]
    public interface IEnumIO
    {
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Next([In] int celt, [MarshalAs(UnmanagedType.Interface)] out IIO rgelt, out int pceltFetched);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Skip([In] int celt);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Reset();
        
        /// <summary>
        /// Clone returns a separate enumerator through the out parameter.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Clone([MarshalAs(UnmanagedType.Interface)] out IEnumIO rgelt);
    }
    
    /// <summary>
    /// This interface is IUnknown-only; its one method receives a property name and an error
    /// description from a component that reports property errors.
    /// </summary>
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIUnknown)]
    [ComImport()]
    [GuidAttribute("3127CA40-446E-11CE-8135-00AA004BB851")]
    public interface IErrorLog
    {
        
        /// <summary>
        /// Called to log a property error. 
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void AddError([In, MarshalAs(UnmanagedType.LPWStr)] string pszPropName, [In] ref stdole.EXCEPINFO pExcepInfo);
    }
    
    /// <summary>
    /// Dual and dispatchable, so NextBlock is reachable by vtable or by DispId 6, the number the
    /// reader class relies on for it.
    /// </summary>
    [GuidAttribute("AFF8D8EB-CE0D-11D3-98BB-00108301CB39")]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    [ComImport()]
    public interface IFields
    {
        
        /// <summary>
        /// Advances to the next block of data.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(6)]
        void NextBlock();
    }
    
    /// <summary>
    /// Restricted and hidden, this interface is kept out of late-bound and scripting callers and is
    /// reached only by a QueryInterface from code that knows its Guid.
    /// </summary>
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIUnknown)]
    [GuidAttribute("AFF8D8FB-CE0D-11D3-98BB-00108301CB39")]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FRestricted | TypeLibTypeFlags.FHidden)]
    [ComImport()]
    public interface IFileIOInit
    {
        
        /// <summary>
        /// Called to set the file data.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SetFile([In] ref int FileData);
    }
}
