/*
 * Declares the managed view of a set of COM classes, one event interface with its handler
 * delegate, and four enums, so that .NET code can create and drive those COM objects. None of the
 * methods has a managed body: each is an extern call that the runtime forwards to the COM object,
 * reached by DispId or by interface slot. Calls chain through returned interfaces. A configuration
 * object hands out item collections and items, each item hands out attribute and menu-command
 * collections, and the wizard methods take and return collections of mxNIIMs. The viewer reports
 * selection changes back through a COM event that surfaces as a .NET event.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Collections;

namespace MXCTRLLib
{
    #pragma warning disable 108

    /// <summary>
    /// COM-creatable viewer class. ComImport means that constructing it asks COM for the object
    /// registered under this Guid, and every extern member is forwarded to that object.
    /// ComSourceInterfaces names _ImxuViewerEvents as the outgoing interface, so the runtime can
    /// connect .NET handlers to it; the "\0\0" ends the list of interface names.
    /// </summary>
    [Guid("8A48FFCA-CEE6-4E58-9D9D-D26DD4B88D63")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComSourceInterfaces("MXCTRLLib._ImxuViewerEvents\0\0")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComImport]

    public class MxuViewerClass : ImxuViewer, MxuViewer, _ImxuViewerEvents_Event
    {
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]

        public virtual extern void ShowViewByViewID
        (
            [In, MarshalAs(UnmanagedType.BStr)] string viewID);

        /// <summary>
        /// The mxView argument crosses as a plain integer. mxView has no member with value 0, so
        /// default(mxView) is not one of its named views.
        /// </summary>
        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]

        public virtual extern void ShowView
        (
            [ComAliasName("MXCTRLLib.mxView")] mxView view);

        /// <summary>
        /// Adding or removing a handler makes the runtime subscribe or unsubscribe on the COM
        /// object's _ImxuViewerEvents source. The handler then receives the new selection as a
        /// string.
        /// </summary>
        public virtual extern event _ImxuViewerEvents_SelectionChangedEventHandler SelectionChanged;
    }

    #region Event interface
    /// <summary>
    /// Dispatch-only event interface that the viewer calls into. SelectionChanged is matched by
    /// DispId 1 rather than by its position in the interface. PreserveSig keeps the raw signature,
    /// so the runtime does not turn a returned HRESULT into an exception here.
    /// </summary>
    [Guid("929A4DA0-521F-402C-9FCB-0F37351B3627")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [ComImport]

    public interface _ImxuViewerEvents
    {
        [DispId(1)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]

        void SelectionChanged
        (
            [In, MarshalAs(UnmanagedType.BStr)] string newSelection);
    }
    #endregion

    #region Event handler delegate
    /// <summary>
    /// Handler type for the SelectionChanged event. Its single BSTR parameter mirrors the event
    /// method, and ComVisible(false) keeps the delegate itself out of what is exposed to COM.
    /// </summary>
    [ComVisible(false)]
    public delegate void _ImxuViewerEvents_SelectionChangedEventHandler
    (
        [In, MarshalAs(UnmanagedType.BStr)] string newSelection);
    #endregion

    /// <summary>
    /// Has the same eight names with the same values 0 to 7 as mxCategory, so an integer cast
    /// between the two keeps each member matched with its same-named counterpart.
    /// </summary>
    public enum __MIDL___MIDL_itf_MxCtrl_0000_0001
    {
        Data = 0,
        Devices = 1,
        IVIInstruments = 2,
        Scales = 3,
        Historical = 4,
        Software = 5,
        VILoggerTask = 6,
        Remote = 7,
    }

    /// <summary>
    /// Carries the same two names and values (1 and 2) as mxView.
    /// </summary>
    public enum __MIDL___MIDL_itf_MxCtrl_0000_0002
    {
        MaxConfigurationTree = 1,
        MaxConfigurationView = 2,
    }

    /// <summary>
    /// Category argument of InvokeCreateNewWizard. The values are consecutive from 0 to 7 and are
    /// passed to COM as their integer values.
    /// </summary>
    public enum mxCategory
    {
        Data = 0,
        Devices = 1,
        IVIInstruments = 2,
        Scales = 3,
        Historical = 4,
        Software = 5,
        VILoggerTask = 6,
        Remote = 7,
    }

    /// <summary>
    /// COM-creatable configuration object. Besides its main interfaces it also implements three
    /// enumerator interfaces. Their Clone, Reset and Skip members share names, so only the
    /// ImxEnumItem set is public and the ImxEnumItemAttribute and ImxEnumMenuCommand versions are
    /// implemented explicitly; reaching those requires a cast to that interface.
    /// </summary>
    [Guid("7CD1CA7B-FEAE-452B-A613-1CF4F1E3C42C")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComImport]

    public class mxConfigurationClass : ImxConfiguration, mxConfiguration, ImxItemAttribute, ImxEnumItem, ImxEnumItemAttribute, ImxEnumMenuCommand
    {
        /// <summary>
        /// Returns an mxItems collection, selected by the filter string, that can be walked with
        /// foreach through its GetEnumerator.
        /// </summary>
        [DispId(1)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]

        [return: MarshalAs(UnmanagedType.Interface)]

        public virtual extern mxItems EnumItems
        (
            [In, MarshalAs(UnmanagedType.BStr)] string filter);

        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]

        public virtual extern void Initialize
        (
            [In, MarshalAs(UnmanagedType.BStr)] string url);

        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]

        public virtual extern void Commit();

        [DispId(5)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]

        public virtual extern void RemoveItem
        (
            [In, MarshalAs(UnmanagedType.BStr)] string guid);

        /// <summary>
        /// Returns the resulting mxItem as a COM interface pointer. parent defaults to 0 when
        /// omitted.
        /// </summary>
        [DispId(6)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]

        [return: MarshalAs(UnmanagedType.Interface)]

        public virtual extern mxItem InvokeCreateNewWizard
        (
            [In, ComAliasName("MXCTRLLib.mxCategory")] mxCategory category,
            [In, MarshalAs(UnmanagedType.BStr)] string selection,
            [In] int parent = 0);

        [DispId(7)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]

        public virtual extern void PropertyPage
        (
            [In, MarshalAs(UnmanagedType.BStr)] string guid,
            [In] int parent = 0);

        /// <summary>
        /// Unlike the item-level InvokeCommandByGUID, neither the command id nor the index has a
        /// default here, so both must be passed.
        /// </summary>
        [DispId(8)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]

        public virtual extern void InvokeCommand
        (
            [In, MarshalAs(UnmanagedType.BStr)] string cmdId,
            [In] int index);

        /// <summary>
        /// Builds a new mxItem from a class id given as a string. The id is passed through as a
        /// BSTR without any parsing on the managed side.
        /// </summary>
        [DispId(9)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]

        [return: MarshalAs(UnmanagedType.Interface)]

        public virtual extern mxItem CreateItem
        (
            [In, MarshalAs(UnmanagedType.BStr)] string classIDstr);

        [DispId(10)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]

        public virtual extern void InvokeMAX();

        /// <summary>
        /// The four inputs default to 0, 0, null and "" when a caller leaves them out. The chosen
        /// items, file name, report text and integer result come back only through the four out
        /// parameters.
        /// </summary>
        [DispId(11)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]

        public virtual extern void InvokeExportWizard
        (
            [In, Optional, DefaultParameterValue(0)] int flags,
            [In, Optional, DefaultParameterValue(0)] int parentWnd,
            [In, MarshalAs(UnmanagedType.Interface), Optional, DefaultParameterValue(null)] mxNIIMs defaultItems,
            [In, MarshalAs(UnmanagedType.BStr), Optional, DefaultParameterValue("")] string defaultFilename,
            [MarshalAs(UnmanagedType.Interface), Optional, DefaultParameterValue(null)] out mxNIIMs items,
            [MarshalAs(UnmanagedType.BStr), Optional, DefaultParameterValue("0")] out string filename,
            [MarshalAs(UnmanagedType.BStr), Optional, DefaultParameterValue("0")] out string report,
            [Optional, DefaultParameterValue(0)] out int result);

        /// <summary>
        /// Same shape and defaults as InvokeExportWizard: four optional inputs, then items,
        /// filename, report and result returned through out parameters.
        /// </summary>
        [DispId(12)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]

        public virtual extern void InvokeImportWizard
        (
            [In, Optional, DefaultParameterValue(0)] int flags,
            [In, Optional, DefaultParameterValue(0)] int parentWnd,
            [In, MarshalAs(UnmanagedType.Interface), Optional, DefaultParameterValue(null)] mxNIIMs defaultItems,
            [In, MarshalAs(UnmanagedType.BStr), Optional, DefaultParameterValue("")] string defaultFilename,
            [MarshalAs(UnmanagedType.Interface), Optional, DefaultParameterValue(null)] out mxNIIMs items,
            [MarshalAs(UnmanagedType.BStr), Optional, DefaultParameterValue("0")] out string filename,
            [MarshalAs(UnmanagedType.BStr), Optional, DefaultParameterValue("0")] out string report,
            [Optional, DefaultParameterValue(0)] out int result);

        /// <summary>
        /// Parameter order differs from the export and import wizards: parentWnd comes first and
        /// defaultFlags second, so positional callers must not copy argument lists between them.
        /// There are five inputs, and six results come back as out parameters.
        /// </summary>
        [DispId(13)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]

        public virtual extern void InvokePortCfg
        (
            [In, Optional, DefaultParameterValue(0)] int parentWnd,
            [In, Optional, DefaultParameterValue(0)] int defaultFlags,
            [In, MarshalAs(UnmanagedType.BStr), Optional, DefaultParameterValue("")] string defaultSrc,
            [In, MarshalAs(UnmanagedType.BStr), Optional, DefaultParameterValue("")] string defaultDst,
            [In, MarshalAs(UnmanagedType.Interface), Optional, DefaultParameterValue(null)] mxNIIMs defaultItems,
            [Optional, DefaultParameterValue(0)] out int flags,
            [MarshalAs(UnmanagedType.BStr), Optional, DefaultParameterValue("0")] out string src,
            [MarshalAs(UnmanagedType.BStr), Optional, DefaultParameterValue("0")] out string dst,
            [MarshalAs(UnmanagedType.Interface), Optional, DefaultParameterValue(null)] out mxNIIMs items,
            [MarshalAs(UnmanagedType.BStr), Optional, DefaultParameterValue("0")] out string report,
            [Optional, DefaultParameterValue(0)] out int result);

        /// <summary>
        /// The public Clone belongs to ImxEnumItem, because its return type is that interface. The
        /// ImxEnumItemAttribute and ImxEnumMenuCommand Clones are the explicit ones further down.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]

        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern ImxEnumItem Clone
        ();

        /// <summary>
        /// Enumerator step for ImxEnumItem. celt is the number of entries requested, itemArray is a
        /// VARIANT that goes in and comes back filled, and the count obtained is returned in
        /// pCeltFetched rather than as the method's return value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]

        public virtual extern void Next
        (
            [In] uint celt,
            [In, Out, MarshalAs(UnmanagedType.Struct)] ref object itemArray,
            out uint pCeltFetched);

        /// <summary>
        /// Public Reset and Skip serve ImxEnumItem, because the other two enumerator interfaces
        /// have their own explicit versions.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]

        public virtual extern void Reset
        ();

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]

        public virtual extern void Skip
        (
            [In] uint celt);

        /// <summary>
        /// Explicit implementation, so it can be called only through an ImxEnumItemAttribute
        /// reference.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        extern ImxEnumItemAttribute ImxEnumItemAttribute.Clone
        ();

        /// <summary>
        /// The attribute enumerator's Next. It differs from the item Next by returning the fetched
        /// count as a uint instead of through an out parameter. No explicit
        /// ImxEnumItemAttribute.Next exists, so this public method is the one that interface
        /// reaches.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]

        public virtual extern uint Next
        (
            [In] uint celt,
            [In, Out, MarshalAs(UnmanagedType.Struct)] ref object itemAttribArray);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern void ImxEnumItemAttribute.Reset
        ();

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern void ImxEnumItemAttribute.Skip
        (
            [In] uint celt);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        extern ImxEnumMenuCommand ImxEnumMenuCommand.Clone
        ();

        /// <summary>
        /// Same parameter list as the public item Next. Because of that clash it can only be
        /// explicit, so menu-command enumeration must go through an ImxEnumMenuCommand reference.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern void ImxEnumMenuCommand.Next
        (
            [In] uint celt,
            [In, Out, MarshalAs(UnmanagedType.Struct)] ref object commandArray,
            out uint pCeltFetched);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern void ImxEnumMenuCommand.Reset
        ();

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern void ImxEnumMenuCommand.Skip
        (
            [In] uint celt);
    }

    /// <summary>
    /// Attribute collection. GetEnumerator uses DispId -4, the standard id for a COM new-enumerator
    /// member. The custom marshaler wraps the returned COM IEnumVARIANT as a .NET IEnumerator,
    /// which is what lets foreach walk it.
    /// </summary>
    [Guid("E84CD800-6FB1-4F2D-B48E-5A381113AFDC")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComImport]

    public class mxItemAttributesClass : ImxItemAttributes, mxItemAttributes, IEnumerable
    {
        [DispId(-4)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]

        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]

        public virtual extern IEnumerator GetEnumerator
        ();
    }

    /// <summary>
    /// A single configuration item. This class lacks the FCanCreate flag that the creatable classes
    /// carry. In this file, items come from return values such as CreateItem, InvokeCreateNewWizard
    /// and the enumerators of mxItems.
    /// </summary>
    [Guid("7AA42E3B-55C2-4B19-9659-5E16258E7218")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport]
    public class mxItemClass : ImxItem, mxItem
    {
        /// <summary>
        /// Returns the item's children as an mxItems collection, chosen by the filter string the
        /// same way as the configuration-level EnumItems.
        /// </summary>
        [DispId(1)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]

        [return: MarshalAs(UnmanagedType.Interface)]

        public virtual extern mxItems EnumItemChildren
        (
            [In, MarshalAs(UnmanagedType.BStr)] string filter);

        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]

        [return: MarshalAs(UnmanagedType.Interface)]

        public virtual extern mxItemAttributes EnumItemAttributes
        ();

        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]

        public virtual extern void Commit();

        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]

        public virtual extern void PropertyPage
        (
            [In] int parent = 0);

        /// <summary>
        /// Returns the attribute as an interface object. GetAttributeValue returns only its value.
        /// </summary>
        [DispId(7)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]

        [return: MarshalAs(UnmanagedType.Interface)]

        public virtual extern ImxItemAttribute GetAttribute
        (
            [In] int AttributeID);

        [DispId(8)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]

        public virtual extern void ItemView
        (
            [In] int parent = 0);

        [DispId(9)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]

        public virtual extern void Menu
        (
            [In] int parent = 0);

        /// <summary>
        /// The VARIANT result arrives as object, so the caller has to cast or test it for the
        /// expected CLR type.
        /// </summary>
        [DispId(10)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]

        [return: MarshalAs(UnmanagedType.Struct)]

        public virtual extern object GetAttributeValue
        (
            [In] int AttributeID);

        /// <summary>
        /// newVal is packed into a VARIANT whose type follows the CLR type of the argument; for
        /// example an int becomes VT_I4 and a string becomes VT_BSTR. The value type passed
        /// therefore decides what the COM side receives.
        /// </summary>
        [DispId(11)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]

        public virtual extern void SetAttributeValue
        (
            [In] int AttributeID,
            [In, MarshalAs(UnmanagedType.Struct)] object newVal);

        /// <summary>
        /// Returns the item's menu commands as an mxMenuCommands collection that can be enumerated
        /// with foreach.
        /// </summary>
        [DispId(12)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]

        [return: MarshalAs(UnmanagedType.Interface)]

        public virtual extern mxMenuCommands EnumMenuCommands
        ();

        [DispId(13)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]

        public virtual extern void InvokeCommand
        (
            [In] int commandID,
            [In] int parent = 0);

        /// <summary>
        /// Menu command chosen by string id instead of the integer id that InvokeCommand takes.
        /// Both index and parent default to 0.
        /// </summary>
        [DispId(15)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]

        public virtual extern void InvokeCommandByGUID
        (
            [In, MarshalAs(UnmanagedType.BStr)] string cmdId,
            [In] int index = 0,
            [In] int parent = 0);
    }

    [Guid("087B2706-7E82-4D0F-AAD3-CCCDE70B090F")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComImport]

    public class mxItemsClass : ImxItems, mxItems, IEnumerable
    {
        [DispId(-4)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]

        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]

        public virtual extern IEnumerator GetEnumerator
        ();
    }

    /// <summary>
    /// Single menu command. Like mxItemClass it lacks FCanCreate, and Invoke runs the command with
    /// no arguments.
    /// </summary>
    [Guid("8B7B8DA1-4A59-4F20-B221-D6DA6C4F3C9E")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport]
    public class mxMenuCommandClass : ImxMenuCommand, mxMenuCommand
    {
        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        
        public virtual extern void Invoke();
    }

    /// <summary>
    /// Menu-command collection. Its DispId -4 enumerator goes through the same
    /// IEnumVARIANT-to-IEnumerator marshaling as the other collections.
    /// </summary>
    [Guid("24928D79-5F6A-4E39-A6F2-DD69DA388722")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComImport]

    public class mxMenuCommandsClass : ImxMenuCommands, mxMenuCommands, IEnumerable
    {
        [DispId(-4)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]

        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]

        public virtual extern IEnumerator GetEnumerator
        ();
    }

    /// <summary>
    /// COM-creatable object with a string form: ToString reads it and FromString sets it, both as
    /// BSTR.
    /// </summary>
    [Guid("7C4DEB6A-9476-44F4-9D79-3EE6C9F0814E")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComImport]
    public class mxNIIMClass : ImxNIIM, mxNIIM
    {
        /// <summary>
        /// Declared virtual rather than override, so it takes a new slot. A ToString call made
        /// through an object-typed reference therefore does not reach this COM method; call it
        /// through an mxNIIMClass reference.
        /// </summary>
        [DispId(5)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]

        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string ToString();

        [DispId(6)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]

        public virtual extern void FromString
        (
            [In, MarshalAs(UnmanagedType.BStr)] string pVal);
    }

    /// <summary>
    /// Collection of mxNIIM objects, used as the defaultItems input and items output of the wizard
    /// methods. It can be enumerated, extended with Add, and turned to and from a string.
    /// </summary>
    [Guid("E6B3D279-E008-4BB6-BD62-18ED758D2FD7")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComImport]
    public class mxNIIMsClass : ImxNIIMs, mxNIIMs, IEnumerable
    {
        [DispId(-4)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]

        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]

        public virtual extern IEnumerator GetEnumerator
        ();

        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]

        public virtual extern void Add
        (
            [In, MarshalAs(UnmanagedType.Interface)] mxNIIM niim);

        /// <summary>
        /// Hides Object.ToString in the same way as mxNIIMClass.ToString, so it is reached only
        /// through an mxNIIMsClass reference.
        /// </summary>
        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]

        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string ToString();

        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]

        public virtual extern void FromString
        (
            [In, MarshalAs(UnmanagedType.BStr)] string pVal);
    }

    /// <summary>
    /// View selector for ShowView. The values start at 1, not 0, so an uninitialised mxView field
    /// names neither view.
    /// </summary>
    public enum mxView
    {
        MaxConfigurationTree = 1,
        MaxConfigurationView = 2,
    }
    #pragma warning restore 108
}
