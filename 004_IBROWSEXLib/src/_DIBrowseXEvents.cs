/*
 * Declares the managed form of a COM dispatch event interface, plus one delegate per event with
 * the same parameter list. A COM object raising an event calls the member through IDispatch by its
 * DispId, so the DispId numbers, not the order in the source, decide which member gets which call.
 * Each delegate mirrors one interface method parameter for parameter, so a sink that implements
 * the interface can pass each call on to a delegate without converting arguments. Almost every
 * argument is a VARIANT passed by reference, so a handler can read a value and also assign one
 * that goes back to the caller.
 */
namespace IBROWSEXLib {
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// The one event whose argument is a plain bool passed by value, so a handler receives the flag
    /// but can send nothing back through it.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DIBrowseXEvents_FilterLoadEventHandler(bool loading);
    
    /// <summary>
    /// ComVisible(false) keeps these delegates out of any exported type library. Its four by-ref
    /// VARIANTs follow the order of DispId 10, and reordering them would hand forwarded arguments
    /// to the wrong parameters.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DIBrowseXEvents_ElementChildrenGetEventHandler([MarshalAs(UnmanagedType.Struct)] ref object ParentKey, [MarshalAs(UnmanagedType.Struct)] ref object AttribName, [MarshalAs(UnmanagedType.Struct)] ref object Index, [MarshalAs(UnmanagedType.Struct)] ref object Count);
    
    /// <summary>
    /// Matches DispId 15 argument for argument: element, menu item id, location.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DIBrowseXEvents_ContextMenuSelectedEventHandler([MarshalAs(UnmanagedType.Struct)] ref object ElementId, [MarshalAs(UnmanagedType.Struct)] ref object MenuItemId, [MarshalAs(UnmanagedType.Struct)] ref object Location);
    
    /// <summary>
    /// Has the most parameters of any event, and the handler may assign any of the five, which is
    /// then copied back to the caller.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DIBrowseXEvents_ContextMenuShowEventHandler([MarshalAs(UnmanagedType.Struct)] ref object ElementId, [MarshalAs(UnmanagedType.Struct)] ref object MenuItemText, [MarshalAs(UnmanagedType.Struct)] ref object MenuItemId, [MarshalAs(UnmanagedType.Struct)] ref object ShowMenu, [MarshalAs(UnmanagedType.Struct)] ref object Location);
    
    /// <summary>
    /// Pairs with DispId 13 and has the same shape as the ElementFocused delegate, except that its
    /// second argument is CharId rather than Button.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DIBrowseXEvents_ElementKeyDownEventHandler([MarshalAs(UnmanagedType.Struct)] ref object ElementId, [MarshalAs(UnmanagedType.Struct)] ref object CharId, [MarshalAs(UnmanagedType.Struct)] ref object Shift, [MarshalAs(UnmanagedType.Struct)] ref object Location);
    
    [ComVisible(false)]
    public delegate void _DIBrowseXEvents_ElementFocusedEventHandler([MarshalAs(UnmanagedType.Struct)] ref object ElementId, [MarshalAs(UnmanagedType.Struct)] ref object Button, [MarshalAs(UnmanagedType.Struct)] ref object Shift, [MarshalAs(UnmanagedType.Struct)] ref object Location);
    
    /// <summary>
    /// Pairs with DispId 9 and carries one by-ref VARIANT.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DIBrowseXEvents_HelpClickedEventHandler([MarshalAs(UnmanagedType.Struct)] ref object HelpID);
    
    /// <summary>
    /// From here down, the delegates share one shape, a single by-ref VARIANT, but they stay
    /// distinct types, so one cannot be assigned to another without wrapping.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DIBrowseXEvents_ElementNewEventHandler([MarshalAs(UnmanagedType.Struct)] ref object ResultKey);
    
    [ComVisible(false)]
    public delegate void _DIBrowseXEvents_ElementDeletedEventHandler([MarshalAs(UnmanagedType.Struct)] ref object ResultKey);
    
    [ComVisible(false)]
    public delegate void _DIBrowseXEvents_ElementDoubleClickedEventHandler([MarshalAs(UnmanagedType.Struct)] ref object ResultKey);
    
    /// <summary>
    /// Pairs with DispId 3; its argument is named ErrorNumber rather than ResultKey.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DIBrowseXEvents_ErrorOccuredEventHandler([MarshalAs(UnmanagedType.Struct)] ref object ErrorNumber);
    
    [ComVisible(false)]
    public delegate void _DIBrowseXEvents_ElementUnmarkedEventHandler([MarshalAs(UnmanagedType.Struct)] ref object ResultKey);
    
    [ComVisible(false)]
    public delegate void _DIBrowseXEvents_ElementSelectedEventHandler([MarshalAs(UnmanagedType.Struct)] ref object ResultKey);
    
    [ComVisible(false)]
    public delegate void _DIBrowseXEvents_ElementUnselectedEventHandler([MarshalAs(UnmanagedType.Struct)] ref object ResultKey);
    
    [ComVisible(false)]
    public delegate void _DIBrowseXEvents_ElementMarkedEventHandler([MarshalAs(UnmanagedType.Struct)] ref object ResultKey);
    
    /// <summary>
    /// The Guid gives this interface its COM identity, and changing it makes a different type that
    /// no longer matches the object's events. The two dispatch attributes send calls through
    /// IDispatch::Invoke rather than vtable slots.
    /// </summary>
    [ComImport()]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [Guid("DAA4DFC4-10BC-11D2-9AE6-008048D99010")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _DIBrowseXEvents {
        /// <summary>
        /// PreserveSig keeps the signature as written, and InternalCall marks the body as supplied
        /// by the runtime, so no member here has a managed implementation.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(1)]
        void ElementMarked([MarshalAs(UnmanagedType.Struct)] ref object ResultKey);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(2)]
        void ElementUnmarked([MarshalAs(UnmanagedType.Struct)] ref object ResultKey);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(3)]
        void ErrorOccured([MarshalAs(UnmanagedType.Struct)] ref object ErrorNumber);
        
        /// <summary>
        /// DispId 4, with DispId 3 above it; the numbers run 1 to 15 with no gaps or repeats.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(4)]
        void ElementDoubleClicked([MarshalAs(UnmanagedType.Struct)] ref object ResultKey);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(5)]
        void ElementSelected([MarshalAs(UnmanagedType.Struct)] ref object ResultKey);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(6)]
        void ElementUnselected([MarshalAs(UnmanagedType.Struct)] ref object ResultKey);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(7)]
        void ElementDeleted([MarshalAs(UnmanagedType.Struct)] ref object ResultKey);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(8)]
        void ElementNew([MarshalAs(UnmanagedType.Struct)] ref object ResultKey);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(9)]
        void HelpClicked([MarshalAs(UnmanagedType.Struct)] ref object HelpID);
        
        /// <summary>
        /// Takes four by-ref arguments, any of which a sink may overwrite before returning.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(10)]
        void ElementChildrenGet([MarshalAs(UnmanagedType.Struct)] ref object ParentKey, [MarshalAs(UnmanagedType.Struct)] ref object AttribName, [MarshalAs(UnmanagedType.Struct)] ref object Index, [MarshalAs(UnmanagedType.Struct)] ref object Count);
        
        /// <summary>
        /// With no MarshalAs, this bool uses COM's default marshaling for the flag.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(11)]
        void FilterLoad(bool loading);
        
        /// <summary>
        /// ElementFocused and ElementKeyDown both end with Shift and Location, in the same position
        /// in each.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(12)]
        void ElementFocused([MarshalAs(UnmanagedType.Struct)] ref object ElementId, [MarshalAs(UnmanagedType.Struct)] ref object Button, [MarshalAs(UnmanagedType.Struct)] ref object Shift, [MarshalAs(UnmanagedType.Struct)] ref object Location);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(13)]
        void ElementKeyDown([MarshalAs(UnmanagedType.Struct)] ref object ElementId, [MarshalAs(UnmanagedType.Struct)] ref object CharId, [MarshalAs(UnmanagedType.Struct)] ref object Shift, [MarshalAs(UnmanagedType.Struct)] ref object Location);
        
        /// <summary>
        /// The order of the five arguments must match the ContextMenuShow delegate above for
        /// forwarding to line up.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(14)]
        void ContextMenuShow([MarshalAs(UnmanagedType.Struct)] ref object ElementId, [MarshalAs(UnmanagedType.Struct)] ref object MenuItemText, [MarshalAs(UnmanagedType.Struct)] ref object MenuItemId, [MarshalAs(UnmanagedType.Struct)] ref object ShowMenu, [MarshalAs(UnmanagedType.Struct)] ref object Location);
        
        /// <summary>
        /// The last member; any new event needs an unused DispId that matches the one the COM
        /// object uses to raise it.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(15)]
        void ContextMenuSelected([MarshalAs(UnmanagedType.Struct)] ref object ElementId, [MarshalAs(UnmanagedType.Struct)] ref object MenuItemId, [MarshalAs(UnmanagedType.Struct)] ref object Location);
    }
}
