/*
 * Declares a managed wrapper for a COM control so .NET code can create it and call it through the
 * listed interfaces. No member has a managed body: the runtime routes each extern call to the COM
 * object. Inputs cross as BSTR strings, ints and VARIANT_BOOL flags, and most values come back
 * through ref object parameters marshaled as VARIANTs. The methods come in Set/Get pairs plus
 * families that count, fetch and change marked or selected elements, either by position or by key.
 * The control calls back into managed code through the events at the end.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
namespace IBROWSEXLib
{
    /// <summary>
    /// FCanCreate lets the class be created with new, and FControl marks it as a control.
    /// ClassInterfaceType.None means no class interface is generated, so late-bound clients reach
    /// the object only through the listed interfaces. ComImport with the Guid makes the constructor
    /// create the COM class registered under that CLSID; if it is not registered, construction
    /// throws a COMException.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FControl)]
    [ClassInterface(ClassInterfaceType.None)]
    [ComSourceInterfaces(typeof(_DIBrowseXEvents))]
    [Guid("DAA4DFC5-10BC-11D2-9AE6-008048D99010")]
    [ComImport]
    public class IBrowseXClass : _DIBrowseX, IBrowseX, _DIBrowseXEvents_Event
    {
        /// <summary>
        /// PreserveSig hands the native int result back unchanged, so a failure appears as a return
        /// value the caller must check rather than as an exception. This holds for every
        /// int-returning method here. The bool is marshaled as a VARIANT_BOOL by default.
        /// </summary>
        [DispId(7)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int ATFOpen([MarshalAs(UnmanagedType.BStr)] string ATFFileName, bool ConfigKeepCurrent);
        /// <summary>
        /// The name is passed as a BSTR. ConfigGetFile at DispId 15 reads it back, but as a
        /// VARIANT, so the two sides are not symmetric in type.
        /// </summary>
        [DispId(8)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int ConfigSetFile([MarshalAs(UnmanagedType.BStr)] string ConfigFileName, bool DataBaseKeepCurrent);
        /// <summary>
        /// Seven positional arguments: two server names, two RPC numbers, then user name and
        /// password, then the flag. Because all six strings are BStr, swapping two of them still
        /// compiles but sends different values. The RPC numbers travel as strings, not ints.
        /// </summary>
        [DispId(9)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int AOPOpen([MarshalAs(UnmanagedType.BStr)] string Servername1, [MarshalAs(UnmanagedType.BStr)] string Servername2, [MarshalAs(UnmanagedType.BStr)] string RPCNum1, [MarshalAs(UnmanagedType.BStr)] string RPCNum2, [MarshalAs(UnmanagedType.BStr)] string UserName, [MarshalAs(UnmanagedType.BStr)] string PassWord, bool ConfigKeepCurrent);
        /// <summary>
        /// Takes two file names in order, STEP first and EXPRESS second, both as BSTRs, followed by
        /// the flag.
        /// </summary>
        [DispId(10)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int STEPOpen([MarshalAs(UnmanagedType.BStr)] string STEPFileName, [MarshalAs(UnmanagedType.BStr)] string EXPRESSFileName, bool ConfigKeepCurrent);
        /// <summary>
        /// The value is passed as a plain 32-bit int. DataBaseGetPtr returns the value boxed in a
        /// VARIANT instead, so reading it back needs an unbox or conversion.
        /// </summary>
        [DispId(11)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int DataBaseSetPtr(int DataBasePtr, bool ConfigKeepCurrent);
        /// <summary>
        /// ComAliasName only records the stdole.OLE_HANDLE alias for tools. Marshaling is still a
        /// 32-bit int, exactly as in DataBaseSetPtr.
        /// </summary>
        [DispId(12)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int DataBaseSetHandle([ComAliasName("stdole.OLE_HANDLE")] int DataBaseHandle, bool ConfigKeepCurrent);
        /// <summary>
        /// A ref object with UnmanagedType.Struct is marshaled as a VARIANT in both directions. The
        /// caller's current value goes in, and whatever the control writes comes back boxed, so
        /// check its runtime type before casting. This holds for every ref object parameter in the
        /// class.
        /// </summary>
        [DispId(13)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int DataBaseGetPtr([MarshalAs(UnmanagedType.Struct)] ref object DataBasePtr);
        [DispId(14)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int DataBaseGetHandle([MarshalAs(UnmanagedType.Struct)] ref object DataBaseHandle);
        [DispId(15)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int ConfigGetFile([MarshalAs(UnmanagedType.Struct)] ref object ConfigFileName);
        /// <summary>
        /// Like the other Ptr getters, the result arrives boxed in a VARIANT rather than as an int.
        /// </summary>
        [DispId(16)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int ConfigGetPtr([MarshalAs(UnmanagedType.Struct)] ref object ConfigPtr);
        /// <summary>
        /// Takes only a file name, with no keep-current flag, unlike ConfigSetFile.
        /// </summary>
        [DispId(17)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int ConfigSetModelFile([MarshalAs(UnmanagedType.BStr)] string ModelFileName);
        /// <summary>
        /// The count arrives boxed in the VARIANT. Unbox or convert it before using it as the bound
        /// for the index passed to ElementGetMarked or ElementGetMarkedKey.
        /// </summary>
        [DispId(18)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int ElementCountMarked([MarshalAs(UnmanagedType.Struct)] ref object ElementCount);
        /// <summary>
        /// Takes a position as an int and returns a ResultKey VARIANT. That is the form taken by
        /// ElementUnmark, ElementPath, ElementTranslate, Refresh and DataBaseGetInstancePtr.
        /// </summary>
        [DispId(19)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int ElementGetMarked(int ElementIndex, [MarshalAs(UnmanagedType.Struct)] ref object ResultKey);
        /// <summary>
        /// Unlike DataBaseSetPtr, this setter and ResultListSetPtr take no keep-current flag.
        /// </summary>
        [DispId(20)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int HierarchieBrowserSetPtr(int HierarchieBrowserPtr);
        [DispId(21)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int HierarchieBrowserGetPtr([MarshalAs(UnmanagedType.Struct)] ref object HierarchieBrowserPtr);
        [DispId(22)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int ResultListSetPtr(int ResultListPtr);
        [DispId(23)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int ResultListGetPtr([MarshalAs(UnmanagedType.Struct)] ref object ResultListPtr);
        [DispId(24)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int ConfigGetModelFile([MarshalAs(UnmanagedType.Struct)] ref object ModelFileName);
        [DispId(25)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int ErrorGetString(int ErrorNumber, [MarshalAs(UnmanagedType.Struct)] ref object ErrorDescription);
        /// <summary>
        /// An object parameter without ref is still marshaled as a VARIANT, so a ResultKey obtained
        /// from a getter can be handed back as is.
        /// </summary>
        [DispId(26)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int ElementUnmark([MarshalAs(UnmanagedType.Struct)] object ResultKey);
        [DispId(27)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int ElementPath([MarshalAs(UnmanagedType.Struct)] object ResultKey, [MarshalAs(UnmanagedType.Struct)] ref object ElementPath);
        [DispId(28)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int ElementTranslate([MarshalAs(UnmanagedType.Struct)] object ResultKey, [MarshalAs(UnmanagedType.Struct)] ref object ResultTranslate);
        /// <summary>
        /// The parameter is named DataBasePtr even though the method is ConfigSetPtr. Callers using
        /// named arguments must write DataBasePtr.
        /// </summary>
        [DispId(29)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int ConfigSetPtr(int DataBasePtr, bool ConfigKeepCurrent);
        /// <summary>
        /// Mirrors ElementCountMarked for the selected set. The count is boxed in the VARIANT and
        /// bounds the index passed to ElementGetSelected and ElementGetSelectedKey.
        /// </summary>
        [DispId(30)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int ElementCountSelected([MarshalAs(UnmanagedType.Struct)] ref object ElementCount);
        [DispId(31)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int ElementGetSelected(int ElementIndex, [MarshalAs(UnmanagedType.Struct)] ref object ResultKey);
        /// <summary>
        /// ElementSelect, ElementUnselect and ElementMark take the same ResultKey VARIANT form as
        /// ElementUnmark.
        /// </summary>
        [DispId(32)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int ElementSelect([MarshalAs(UnmanagedType.Struct)] object ResultKey);
        [DispId(33)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int ElementUnselect([MarshalAs(UnmanagedType.Struct)] object ResultKey);
        [DispId(34)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int ElementMark([MarshalAs(UnmanagedType.Struct)] object ResultKey);
        /// <summary>
        /// Takes a ResultKey VARIANT and writes the result into a second VARIANT. The int return
        /// value is separate from that output.
        /// </summary>
        [DispId(35)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int DataBaseGetInstancePtr([MarshalAs(UnmanagedType.Struct)] object ResultKey, [MarshalAs(UnmanagedType.Struct)] ref object InstancePtr);
        [DispId(36)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int DataBaseSetDescription([MarshalAs(UnmanagedType.BStr)] string DataBaseDescription);
        [DispId(37)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int ResultTypeGet([MarshalAs(UnmanagedType.Struct)] ref object ResultTypeName);
        [DispId(38)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int ResultTypeSet([MarshalAs(UnmanagedType.BStr)] string ResultTypeName);
        [DispId(39)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int ListTypeGet([MarshalAs(UnmanagedType.Struct)] ref object ListTypeName);
        [DispId(40)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int ListTypeSet([MarshalAs(UnmanagedType.BStr)] string ListTypeName);
        [DispId(41)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int PropertiesGet([MarshalAs(UnmanagedType.Struct)] ref object Properties);
        /// <summary>
        /// The setter takes a BSTR, while PropertiesGet returns a VARIANT, so values read back must
        /// be converted before being set again.
        /// </summary>
        [DispId(42)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int PropertiesSet([MarshalAs(UnmanagedType.BStr)] string Properties, bool DataBaseKeepCurrent);
        /// <summary>
        /// Takes a ResultKey VARIANT like the other element calls; no output is returned besides
        /// the int.
        /// </summary>
        [DispId(43)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int Refresh([MarshalAs(UnmanagedType.Struct)] object ResultKey);
        [DispId(44)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int ListSetDescription([MarshalAs(UnmanagedType.BStr)] string ListDescription);
        [DispId(45)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int FilterFilenameSet([MarshalAs(UnmanagedType.BStr)] string FilterFilename);
        [DispId(46)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int FilterFilenameGet([MarshalAs(UnmanagedType.Struct)] ref object FilterFilename);
        /// <summary>
        /// Unlike the other getters, the output VARIANT comes first and the KeyType string second.
        /// FirstVisibleGet uses the same order, so positional calls must not swap them.
        /// </summary>
        [DispId(47)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int BranchGetOpened([MarshalAs(UnmanagedType.Struct)] ref object OpenStream, [MarshalAs(UnmanagedType.BStr)] string KeyType);
        /// <summary>
        /// BranchOpen, BranchClose and FirstVisibleSet each take a stream string and a KeyType
        /// string, both as BSTRs.
        /// </summary>
        [DispId(48)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int BranchOpen([MarshalAs(UnmanagedType.BStr)] string OpenStream, [MarshalAs(UnmanagedType.BStr)] string KeyType);
        [DispId(49)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int BranchClose([MarshalAs(UnmanagedType.BStr)] string CloseStream, [MarshalAs(UnmanagedType.BStr)] string KeyType);
        [DispId(50)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int FirstVisibleSet([MarshalAs(UnmanagedType.BStr)] string OpenStream, [MarshalAs(UnmanagedType.BStr)] string KeyType);
        [DispId(51)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int FirstVisibleGet([MarshalAs(UnmanagedType.Struct)] ref object OpenStream, [MarshalAs(UnmanagedType.BStr)] string KeyType);
        /// <summary>
        /// The string-keyed family starts here. The key comes back in a VARIANT, but
        /// ElementUnmarkKey, ElementSelectKey, ElementUnselectKey and ElementMarkKey take a BSTR,
        /// so convert it to a string before passing it on.
        /// </summary>
        [DispId(52)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int ElementGetMarkedKey(int ElementIndex, [MarshalAs(UnmanagedType.Struct)] ref object ElementKey);
        [DispId(53)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int ElementUnmarkKey([MarshalAs(UnmanagedType.BStr)] string ElementKey);
        [DispId(54)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int ElementGetSelectedKey(int ElementIndex, [MarshalAs(UnmanagedType.Struct)] ref object ElementKey);
        [DispId(55)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int ElementSelectKey([MarshalAs(UnmanagedType.BStr)] string ElementKey);
        [DispId(56)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int ElementUnselectKey([MarshalAs(UnmanagedType.BStr)] string ElementKey);
        [DispId(57)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int ElementMarkKey([MarshalAs(UnmanagedType.BStr)] string ElementKey);
        /// <summary>
        /// Takes a ResultKey VARIANT and writes an ElementKey VARIANT. Together with the getters
        /// above, this links the VARIANT-keyed methods with the string-keyed ones.
        /// </summary>
        [DispId(58)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern int ElementGetKey([MarshalAs(UnmanagedType.Struct)] object ResultKey, [MarshalAs(UnmanagedType.Struct)] ref object ElementKey);
        /// <summary>
        /// DispId -552 is the standard DISPID_ABOUTBOX used by OLE controls. This is the only
        /// method that returns no value, so there is no result to check.
        /// </summary>
        [DispId(-552)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        public virtual extern void AboutBox();

        /// <summary>
        /// Events are reached through the _DIBrowseXEvents_Event interface. Adding a handler makes
        /// the runtime connect a sink to the event source named in ComSourceInterfaces, and each
        /// delegate type fixes the arguments its event delivers.
        /// </summary>
        public virtual extern event _DIBrowseXEvents_ElementMarkedEventHandler ElementMarked;
        public virtual extern event _DIBrowseXEvents_ElementUnmarkedEventHandler ElementUnmarked;
        /// <summary>
        /// The event is spelled ErrorOccured and must be written that way when subscribing.
        /// </summary>
        public virtual extern event _DIBrowseXEvents_ErrorOccuredEventHandler ErrorOccured;
        public virtual extern event _DIBrowseXEvents_ElementDoubleClickedEventHandler ElementDoubleClicked;
        public virtual extern event _DIBrowseXEvents_ElementSelectedEventHandler ElementSelected;
        public virtual extern event _DIBrowseXEvents_ElementUnselectedEventHandler ElementUnselected;
        public virtual extern event _DIBrowseXEvents_ElementDeletedEventHandler ElementDeleted;
        public virtual extern event _DIBrowseXEvents_ElementNewEventHandler ElementNew;
        public virtual extern event _DIBrowseXEvents_HelpClickedEventHandler HelpClicked;
        public virtual extern event _DIBrowseXEvents_ElementChildrenGetEventHandler ElementChildrenGet;
        public virtual extern event _DIBrowseXEvents_FilterLoadEventHandler FilterLoad;
        public virtual extern event _DIBrowseXEvents_ElementFocusedEventHandler ElementFocused;
        public virtual extern event _DIBrowseXEvents_ElementKeyDownEventHandler ElementKeyDown;
        public virtual extern event _DIBrowseXEvents_ContextMenuShowEventHandler ContextMenuShow;
        public virtual extern event _DIBrowseXEvents_ContextMenuSelectedEventHandler ContextMenuSelected;
    }
}
