/*
 * Declares the COM interop contracts through which .NET code drives an unmanaged serial-port I/O
 * component, with settings such as baud rate, parity, stop bits, DTR and RTS. Alongside it are a
 * hidden utility interface, an enumerable collection of I/O objects, an initialization interface,
 * and two enums consumed by the utility's CreateIEEEBlock. Each interface is a ComImport dual
 * interface keyed by its Guid, so the runtime reaches it through QueryInterface and calls members
 * through the vtable in declaration order; the DispIds serve late-bound IDispatch callers. Strings
 * cross as BSTRs and object parameters as VARIANTs. The missing-XML-doc warning CS1591 is off for
 * the whole file and restored after the last type.
 */
#pragma warning disable CS1591

namespace DorsaVia
{
    using System.Runtime.InteropServices;
    
    
    /// <summary><para>Interface </para> <para><c>IIORS232</c> whose IID is <c>aff8d8f0-ce0d-11d3-98bb-00108301cb39</c></para></summary>
    [ComImport()]
    [Guid("aff8d8f0-ce0d-11d3-98bb-00108301cb39")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface IIORS232 : IIO
    {
        
        /// <summary>
        /// The runtime lays out a ComImport interface's members in declaration order and does not
        /// carry base-interface members into this vtable, so every member reached through IIORS232
        /// is declared here. Moving, dropping or inserting one shifts the slots of all later
        /// members and makes calls land on the wrong native function.
        /// </summary>
        [DispId(1)]
        string ComponentManufacturer
        {
            // UnmanagedType.BStr makes the marshaler convert the returned BSTR into a managed
            // string.
            [return: MarshalAs(UnmanagedType.BStr)]
            [DispId(1)]
            get;
        }
        
        [DispId(2)]
        string ComponentDescription
        {
            [return: MarshalAs(UnmanagedType.BStr)]
            [DispId(2)]
            get;
        }
        
        [DispId(3)]
        string ComponentVersion
        {
            [return: MarshalAs(UnmanagedType.BStr)]
            [DispId(3)]
            get;
        }
        
        [DispId(4)]
        string ComponentProgID
        {
            [return: MarshalAs(UnmanagedType.BStr)]
            [DispId(4)]
            get;
        }
        /// <summary>
        /// Propget for Item: LogInterface
        /// </summary>
        [DispId(5)]
        bool LogInterface
        {
            // Getter and setter share DispId 5, as a property get/put pair does under IDispatch;
            // [param: In()] marks the set value as passed in only.
            [DispId(5)]
            get;
            [param: In()]
            [DispId(5)]
            set;
        }
        /// <summary>
        /// Propget for Item: InstanceName
        /// </summary>
        [DispId(6)]
        string InstanceName
        {
            [return: MarshalAs(UnmanagedType.BStr)]
            [DispId(6)]
            get;
            [param: In()]
            [param: MarshalAs(UnmanagedType.BStr)]
            [DispId(6)]
            set;
        }
        
        /// <summary>
        /// FHidden only hides the member from type-library browsers; C# code can still call it.
        /// </summary>
        [DispId(101)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        bool CanHandleConnectionName([In()] [MarshalAs(UnmanagedType.BStr)] string ConnectionName);
        
        [DispId(102)]
        void Clear();
        
        /// <summary>
        /// [Optional] lets C# callers omit ConnectionName. The argument travels as a VARIANT, so
        /// any automation-compatible value can be passed.
        /// </summary>
        [DispId(103)]
        void Connect([In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object ConnectionName);
        
        [DispId(104)]
        string ConnectionName
        {
            [return: MarshalAs(UnmanagedType.BStr)]
            [DispId(104)]
            get;
        }
        
        [DispId(105)]
        void DeviceLock();
        
        [DispId(106)]
        void DeviceUnlock();
        
        /// <summary>
        /// Result is in/out, so whatever the component leaves in the VARIANT is copied back to the
        /// caller. Omitting Format makes the C# compiler insert "K" at each call site, so a changed
        /// default reaches callers only when they are recompiled.
        /// </summary>
        [DispId(107)]
        void Enter([In()] [Out()] [MarshalAs(UnmanagedType.Struct)] ref object Result, [In()] [MarshalAs(UnmanagedType.BStr)] string Format = "K");
        
        /// <summary>
        /// Vtable slot follows declaration order, not DispId. Find (501) sits between Enter (107)
        /// and Initialize (109), and it must stay here for the slots after it to line up.
        /// </summary>
        [DispId(501)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        void Find([In()] [MarshalAs(UnmanagedType.BStr)] string Expression, out int Count, out System.Array Addresses);
        
        /// <summary>
        /// Read-only property returning a TallalorIOFileInit interface pointer, marshalled as
        /// UnmanagedType.Interface.
        /// </summary>
        [DispId(109)]
        TallalorIOFileInit Initialize
        {
            [return: MarshalAs(UnmanagedType.Interface)]
            [DispId(109)]
            get;
        }
        /// <summary>
        /// Propget for Item: IOType
        /// </summary>
        [DispId(110)]
        string IOType
        {
            [return: MarshalAs(UnmanagedType.BStr)]
            [DispId(110)]
            get;
        }
        
        [DispId(111)]
        void Output([In()] [MarshalAs(UnmanagedType.Struct)] object OutputString);
        
        /// <summary>
        /// Returns a TallalorReadObject interface pointer rather than data.
        /// </summary>
        [DispId(112)]
        [return: MarshalAs(UnmanagedType.Interface)]
        TallalorReadObject Read();
        /// <summary>
        /// Propget for Item: BufferSize
        /// </summary>
        [DispId(113)]
        int BufferSize
        {
            [DispId(113)]
            get;
            [param: In()]
            [DispId(113)]
            set;
        }
        
        /// <summary>
        /// Length and Bytes are both in/out references, so the values the component writes into
        /// them are copied back. Read Length after the call rather than trusting the value passed
        /// in.
        /// </summary>
        [DispId(114)]
        void ReadBytes([In()] [Out()] ref int Length, [In()] [Out()] ref System.Array Bytes);
        /// <summary>
        /// Propget for Item: ReadTerminator
        /// </summary>
        [DispId(115)]
        short ReadTerminator
        {
            [DispId(115)]
            get;
            [param: In()]
            [DispId(115)]
            set;
        }
        
        /// <summary>
        /// Query carries DispId 120 but is declared between ReadTerminator (115) and Timeout (116);
        /// its position, not its DispId, fixes its slot. The result comes back as a VARIANT.
        /// </summary>
        [DispId(120)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object Query([In()] [MarshalAs(UnmanagedType.Struct)] object OutputString);
        /// <summary>
        /// Propget for Item: Timeout
        /// </summary>
        [DispId(116)]
        int Timeout
        {
            [DispId(116)]
            get;
            [param: In()]
            [DispId(116)]
            set;
        }
        
        [DispId(117)]
        [return: MarshalAs(UnmanagedType.Interface)]
        TallalorWriteObject Write();
        
        /// <summary>
        /// Length goes by value, while Data is passed by reference.
        /// </summary>
        [DispId(118)]
        void WriteBytes([In()] int Length, [In()] ref System.Array Data);
        /// <summary>
        /// Propget for Item: WriteTerminator
        /// </summary>
        [DispId(119)]
        short WriteTerminator
        {
            [DispId(119)]
            get;
            [param: In()]
            [DispId(119)]
            set;
        }
        
        /// <summary>
        /// ComAliasName only records the type-library alias; the value crosses as the underlying
        /// integer of RS232BaudRate.
        /// </summary>
        [DispId(201)]
        [ComAliasName("DorsaVia.RS232BaudRate")]
        RS232BaudRate BaudRate
        {
            [return: ComAliasName("DorsaVia.RS232BaudRate")]
            [DispId(201)]
            get;
            [param: In()]
            [param: ComAliasName("DorsaVia.RS232BaudRate")]
            [DispId(201)]
            set;
        }
        
        [DispId(202)]
        void Break();
        
        [DispId(203)]
        [ComAliasName("DorsaVia.RS232CharacterSize")]
        RS232CharacterSize CharacterSize
        {
            [return: ComAliasName("DorsaVia.RS232CharacterSize")]
            [DispId(203)]
            get;
            [param: In()]
            [param: ComAliasName("DorsaVia.RS232CharacterSize")]
            [DispId(203)]
            set;
        }
        
        /// <summary>
        /// The port number is a 16-bit short, matching a COM short in the type library.
        /// </summary>
        [DispId(204)]
        short COMPort
        {
            [DispId(204)]
            get;
            [param: In()]
            [DispId(204)]
            set;
        }
        
        /// <summary>
        /// Takes the same mechanism and interrupt pair as EnableInterrupt; the secondary value is
        /// an optional VARIANT that C# callers may omit.
        /// </summary>
        [DispId(205)]
        void DisableInterrupt([In()] [ComAliasName("DorsaVia.IOEventMechanism")] IOEventMechanism Mechanism, [In()] [ComAliasName("DorsaVia.RS232Interrupt")] RS232Interrupt Interrupt, [Optional()] [In()] [MarshalAs(UnmanagedType.Struct)] object RS232SecondaryValue);
        
        [DispId(206)]
        void DiscardInterrupts();
        /// <summary>
        /// Propget for Item: DTR
        /// </summary>
        [DispId(207)]
        bool DTR
        {
            [DispId(207)]
            get;
            [param: In()]
            [DispId(207)]
            set;
        }
        
        [DispId(208)]
        [ComAliasName("DorsaVia.RS232Duplex")]
        RS232Duplex Duplex
        {
            [return: ComAliasName("DorsaVia.RS232Duplex")]
            [DispId(208)]
            get;
            [param: In()]
            [param: ComAliasName("DorsaVia.RS232Duplex")]
            [DispId(208)]
            set;
        }
        
        /// <summary>
        /// Mechanism and Interrupt are enums passed by value; RS232SecondaryValue is an optional
        /// VARIANT.
        /// </summary>
        [DispId(209)]
        void EnableInterrupt([In()] [ComAliasName("DorsaVia.IOEventMechanism")] IOEventMechanism Mechanism, [In()] [ComAliasName("DorsaVia.RS232Interrupt")] RS232Interrupt Interrupt, [Optional()] [In()] [MarshalAs(UnmanagedType.Struct)] object RS232SecondaryValue);
        
        [DispId(210)]
        [ComAliasName("DorsaVia.RS232HandShake")]
        RS232HandShake HandShake
        {
            [return: ComAliasName("DorsaVia.RS232HandShake")]
            [DispId(210)]
            get;
            [param: In()]
            [param: ComAliasName("DorsaVia.RS232HandShake")]
            [DispId(210)]
            set;
        }
        
        /// <summary>
        /// Returns an int for the line named by the RS232ModemStatusLines request.
        /// </summary>
        [DispId(211)]
        int ModemStatusLines([In()] [ComAliasName("DorsaVia.RS232ModemStatusLines")] RS232ModemStatusLines Request);
        
        /// <summary>
        /// DispId 217 is declared between ModemStatusLines (211) and RS232Status (212), so its slot
        /// comes from this position. Both arguments are plain ints.
        /// </summary>
        [DispId(217)]
        void RS232Control([In()] int Request, [In()] int Value);
        
        [DispId(212)]
        int RS232Status([In()] [ComAliasName("DorsaVia.RS232IOStatus")] RS232IOStatus Request);
        
        [DispId(213)]
        [ComAliasName("DorsaVia.RS232Parity")]
        RS232Parity Parity
        {
            [return: ComAliasName("DorsaVia.RS232Parity")]
            [DispId(213)]
            get;
            [param: In()]
            [param: ComAliasName("DorsaVia.RS232Parity")]
            [DispId(213)]
            set;
        }
        /// <summary>
        /// Propget for Item: RTS
        /// </summary>
        [DispId(214)]
        bool RTS
        {
            [DispId(214)]
            get;
            [param: In()]
            [DispId(214)]
            set;
        }
        
        [DispId(215)]
        [ComAliasName("DorsaVia.RS232StopBits")]
        RS232StopBits StopBits
        {
            [return: ComAliasName("DorsaVia.RS232StopBits")]
            [DispId(215)]
            get;
            [param: In()]
            [param: ComAliasName("DorsaVia.RS232StopBits")]
            [DispId(215)]
            set;
        }
        
        /// <summary>
        /// Timeout goes by value; Interrupt and RS232SecondaryValue are out parameters filled by
        /// the component, the latter as a VARIANT.
        /// </summary>
        [DispId(216)]
        void WaitOnInterrupt([In()] int Timeout, [ComAliasName("DorsaVia.RS232Interrupt")] out RS232Interrupt Interrupt, [MarshalAs(UnmanagedType.Struct)] out object RS232SecondaryValue);
        /// <summary>
        /// Propget for Item: IntraCharTimeout
        /// </summary>
        [DispId(218)]
        int IntraCharTimeout
        {
            // FHidden on both accessors hides the property from browsers without making it
            // uncallable.
            [DispId(218)]
            [TypeLibFunc(TypeLibFuncFlags.FHidden)]
            get;
            [param: In()]
            [DispId(218)]
            [TypeLibFunc(TypeLibFuncFlags.FHidden)]
            set;
        }
    }

    /// <summary><para>Interface </para> <para><c>IIOUtils</c> whose IID is <c>aff8d8f9-ce0d-11d3-98bb-00108301cb39</c></para></summary>
    [ComImport()]
    [Guid("aff8d8f9-ce0d-11d3-98bb-00108301cb39")]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface IIOUtils
    {
        
        /// <summary>
        /// FHidden at the interface level hides all of IIOUtils from type-library browsers. Output
        /// and Enter take the target IIO explicitly as an interface pointer instead of acting on
        /// themselves.
        /// </summary>
        [DispId(1)]
        void Output([In()] [MarshalAs(UnmanagedType.Interface)] IIO pIO, [In()] [MarshalAs(UnmanagedType.Struct)] object OutputString);
        
        [DispId(2)]
        void Enter([In()] [MarshalAs(UnmanagedType.Interface)] IIO pIO, [In()] [Out()] [MarshalAs(UnmanagedType.Struct)] ref object Input, [In()] [MarshalAs(UnmanagedType.BStr)] string Format);
        
        /// <summary>
        /// Count is output only, while Result is an in/out array reference whose content the
        /// component can replace.
        /// </summary>
        [DispId(3)]
        void ParseString([In()] [MarshalAs(UnmanagedType.BStr)] string String, [In()] [MarshalAs(UnmanagedType.BStr)] string Delim, out int Count, [In()] [Out()] ref System.Array Result);
        
        [DispId(4)]
        void ShowPropertyPageFrame([In()] [MarshalAs(UnmanagedType.IDispatch)] object dispatch, [In()] short page);
        
        /// <summary>
        /// The uint cookie returned here is the value UnRegisterClassSpy accepts, so keep it for
        /// that call.
        /// </summary>
        [DispId(5)]
        void RegisterClassSpy([In()] [MarshalAs(UnmanagedType.IUnknown)] object ObjectPointer, [In()] [MarshalAs(UnmanagedType.BStr)] string IdString, out uint Cookie);
        
        [DispId(6)]
        void UnRegisterClassSpy([In()] uint Cookie);
        
        [DispId(7)]
        [return: MarshalAs(UnmanagedType.IUnknown)]
        object SpyList();
        
        /// <summary>
        /// The uint cookie from LockResource is what UnLockResource and IsResourceLocked take, so
        /// hold on to it.
        /// </summary>
        [DispId(8)]
        void LockResource([In()] [MarshalAs(UnmanagedType.BStr)] string Name, out uint Cookie);
        
        [DispId(9)]
        void UnLockResource([In()] uint Cookie);
        
        [DispId(10)]
        void IsResourceLocked([In()] uint Cookie, out bool Locked);
        
        /// <summary>
        /// Type and Order use the enums declared below. CommandStr is an optional VARIANT,
        /// IEEEBlock is returned through an out array, and the int return value comes back
        /// separately.
        /// </summary>
        [DispId(11)]
        int CreateIEEEBlock([In()] [MarshalAs(UnmanagedType.Struct)] object DataArray, [In()] IIOUtils_BlockType Type, [In()] IIOUtils_ByteOrder Order, [Optional()] [In()] [MarshalAs(UnmanagedType.Struct)] object CommandStr, out System.Array IEEEBlock);
    }

    /// <summary><para>Interface </para> <para><c>IIOs</c> whose IID is <c>aff8d8f7-ce0d-11d3-98bb-00108301cb39</c></para></summary>
    [ComImport()]
    [Guid("aff8d8f7-ce0d-11d3-98bb-00108301cb39")]
    [TypeLibType((TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable))]
    public interface IIOs : System.Collections.IEnumerable
    {
        /// <summary>
        /// The item travels as a VARIANT, so the parameter is typed object rather than IIO.
        /// </summary>
        [DispId(2)]
        void Add([In()] [MarshalAs(UnmanagedType.Struct)] object IIO);
        
        /// <summary>
        /// DispId -4 is DISPID_NEWENUM. The custom marshaler wraps the component's IEnumVARIANT as
        /// a managed IEnumerator, which satisfies IEnumerable and lets foreach run over IIOs. The
        /// marshaler is named by full assembly identity and must resolve at run time.
        /// </summary>
        [DispId(-4)]
        [TypeLibFunc(TypeLibFuncFlags.FRestricted)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler" +
            ", CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        System.Collections.IEnumerator GetEnumerator();
    }

    /// <summary><para>Interface </para> <para><c>IInitialize</c> whose IID is <c>aff8d8fd-ce0d-11d3-98bb-00108301cb39</c></para></summary>
    [ComImport()]
    [Guid("aff8d8fd-ce0d-11d3-98bb-00108301cb39")]
    [TypeLibType((TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable))]
    public interface IInitialize
    {
        [DispId(1)]
        void Close();
        
        /// <summary>
        /// The properties come back as a single VARIANT out parameter.
        /// </summary>
        [DispId(2)]
        void InitializationProperties([MarshalAs(UnmanagedType.Struct)] out object pVal);
        
        [DispId(3)]
        void Initialize();
        
        /// <summary>
        /// Both property-bag methods take an IPropertyBag interface pointer passed in only.
        /// </summary>
        [DispId(4)]
        void LoadPropertyBag([In()] [MarshalAs(UnmanagedType.Interface)] IPropertyBag pPropBag);
        
        [DispId(5)]
        void SavePropertyBag([In()] [MarshalAs(UnmanagedType.Interface)] IPropertyBag pPropBag);
    }
    
    /// <summary>
    /// Members start at 1 and none is 0, so default(IIOUtils_BlockType) names no member; set the
    /// value explicitly before passing it to CreateIEEEBlock.
    /// </summary>
    public enum IIOUtils_BlockType
    {
        
        IIOUtils_Byte = 1,
        
        IIOUtils_Short = 2,
        
        IIOUtils_Long = 3,
        
        IIOUtils_Float = 4,
        
        IIOUtils_Double = 5,
    }
    
    /// <summary>
    /// No member is 0 here either, so an unassigned IIOUtils_ByteOrder holds a value outside both
    /// named orders.
    /// </summary>
    public enum IIOUtils_ByteOrder
    {
        
        IIOUtils_BigEndian = 1,
        
        IIOUtils_LittleEndian = 2,
    }
}
#pragma warning restore CS1591
