/*
 * Receives the browse control's event calls through the _DIBrowseXEvents interface and relays each
 * one to a matching delegate stored in a public field. Code in the same assembly creates the sink,
 * since the constructor is internal, and then assigns handlers to whichever fields it wants. Every
 * event method checks its own field, invokes it with the caller's arguments, and does nothing when
 * the field is null. Apart from the delegates and one int field, the sink keeps no state, and the
 * methods can be called in any order.
 */
namespace IBROWSEXLib
{
    /// <summary>
    /// With ClassInterfaceType.None, no class interface is exposed to COM, so COM callers reach
    /// this object only through the interfaces it implements. FHidden marks the type as hidden in
    /// the type library.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public sealed class _DIBrowseXEvents_SinkHelper : _DIBrowseXEvents
    {
        /// <summary>
        /// Each delegate field serves exactly one event method below. A field may hold a combined
        /// delegate, in which case every target runs in order.
        /// </summary>
        public _DIBrowseXEvents_ElementMarkedEventHandler m_ElementMarkedDelegate;

        public _DIBrowseXEvents_ElementUnmarkedEventHandler m_ElementUnmarkedDelegate;

        public _DIBrowseXEvents_ErrorOccuredEventHandler m_ErrorOccuredDelegate;

        public _DIBrowseXEvents_ElementDoubleClickedEventHandler m_ElementDoubleClickedDelegate;

        public _DIBrowseXEvents_ElementSelectedEventHandler m_ElementSelectedDelegate;

        public _DIBrowseXEvents_ElementUnselectedEventHandler m_ElementUnselectedDelegate;

        public _DIBrowseXEvents_ElementDeletedEventHandler m_ElementDeletedDelegate;

        public _DIBrowseXEvents_ElementNewEventHandler m_ElementNewDelegate;

        public _DIBrowseXEvents_HelpClickedEventHandler m_HelpClickedDelegate;

        public _DIBrowseXEvents_ElementChildrenGetEventHandler m_ElementChildrenGetDelegate;

        public _DIBrowseXEvents_FilterLoadEventHandler m_FilterLoadDelegate;

        public _DIBrowseXEvents_ElementFocusedEventHandler m_ElementFocusedDelegate;

        public _DIBrowseXEvents_ElementKeyDownEventHandler m_ElementKeyDownDelegate;

        public _DIBrowseXEvents_ContextMenuShowEventHandler m_ContextMenuShowDelegate;

        public _DIBrowseXEvents_ContextMenuSelectedEventHandler m_ContextMenuSelectedDelegate;

        /// <summary>
        /// Set to zero by the constructor and not read anywhere in this class.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// Single-argument events all follow this shape: the argument is passed by ref, so a
        /// handler that assigns to it changes the value seen by the event's caller.
        /// </summary>
        public void ElementMarked(ref object value)
        {
            if ((m_ElementMarkedDelegate != null))
            {
                // With a combined delegate, a later target sees any ref assignment made by an
                // earlier one. For example, if the first handler sets value to 5, the second
                // receives 5.
                m_ElementMarkedDelegate(ref value);
                return;
            }
        }

        /// <summary>
        /// With no handler assigned, the call returns and leaves value untouched.
        /// </summary>
        public void ElementUnmarked(ref object value)
        {
            if ((m_ElementUnmarkedDelegate != null))
            {
                m_ElementUnmarkedDelegate(ref value);
                return;
            }
        }

        public void ErrorOccured(ref object value)
        {
            if ((m_ErrorOccuredDelegate != null))
            {
                m_ErrorOccuredDelegate(ref value);
                return;
            }
        }

        public void ElementDoubleClicked(ref object value)
        {
            if ((m_ElementDoubleClickedDelegate != null))
            {
                m_ElementDoubleClickedDelegate(ref value);
                return;
            }
        }

        public void ElementSelected(ref object value)
        {
            if ((m_ElementSelectedDelegate != null))
            {
                m_ElementSelectedDelegate(ref value);
                return;
            }
        }

        public void ElementUnselected(ref object value)
        {
            if ((m_ElementUnselectedDelegate != null))
            {
                m_ElementUnselectedDelegate(ref value);
                return;
            }
        }

        public void ElementDeleted(ref object value)
        {
            if ((m_ElementDeletedDelegate != null))
            {
                m_ElementDeletedDelegate(ref value);
                return;
            }
        }

        public void ElementNew(ref object value)
        {
            if ((m_ElementNewDelegate != null))
            {
                m_ElementNewDelegate(ref value);
                return;
            }
        }

        public void HelpClicked(ref object value)
        {
            if ((m_HelpClickedDelegate != null))
            {
                m_HelpClickedDelegate(ref value);
                return;
            }
        }

        /// <summary>
        /// All four arguments go by ref, so the handler can fill or replace any of them, and the
        /// caller receives the changed values.
        /// </summary>
        public void ElementChildrenGet(ref object first, ref object second, ref object third, ref object fourth)
        {
            if ((m_ElementChildrenGetDelegate != null))
            {
                m_ElementChildrenGetDelegate(ref first, ref second, ref third, ref fourth);
                return;
            }
        }

        /// <summary>
        /// This is the only event whose argument is passed by value, so a handler cannot change
        /// what the caller sees.
        /// </summary>
        public void FilterLoad(bool value)
        {
            if ((m_FilterLoadDelegate != null))
            {
                m_FilterLoadDelegate(value);
                return;
            }
        }

        public void ElementFocused(ref object first, ref object second, ref object third, ref object fourth)
        {
            if ((m_ElementFocusedDelegate != null))
            {
                m_ElementFocusedDelegate(ref first, ref second, ref third, ref fourth);
                return;
            }
        }

        public void ElementKeyDown(ref object first, ref object second, ref object third, ref object fourth)
        {
            if ((m_ElementKeyDownDelegate != null))
            {
                m_ElementKeyDownDelegate(ref first, ref second, ref third, ref fourth);
                return;
            }
        }

        /// <summary>
        /// Relays all five ref arguments in the same order they arrived. Any the handler assigns
        /// are passed back to the caller.
        /// </summary>
        public void ContextMenuShow(ref object first, ref object second, ref object third, ref object fourth, ref object fifth)
        {
            if ((m_ContextMenuShowDelegate != null))
            {
                m_ContextMenuShowDelegate(ref first, ref second, ref third, ref fourth, ref fifth);
                return;
            }
        }

        /// <summary>
        /// Three ref arguments, forwarded the same way as the other multi-argument events.
        /// </summary>
        public void ContextMenuSelected(ref object first, ref object second, ref object third)
        {
            if ((m_ContextMenuSelectedDelegate != null))
            {
                m_ContextMenuSelectedDelegate(ref first, ref second, ref third);
                return;
            }
        }

        /// <summary>
        /// Internal, so code outside this assembly cannot create a sink.
        /// </summary>
        internal _DIBrowseXEvents_SinkHelper()
        {
            // Starts the int field at zero and every handler field at null. Until a field is
            // assigned, its event is ignored.
            m_dwCookie = 0;
            m_ElementMarkedDelegate = null;
            m_ElementUnmarkedDelegate = null;
            m_ErrorOccuredDelegate = null;
            m_ElementDoubleClickedDelegate = null;
            m_ElementSelectedDelegate = null;
            m_ElementUnselectedDelegate = null;
            m_ElementDeletedDelegate = null;
            m_ElementNewDelegate = null;
            m_HelpClickedDelegate = null;
            m_ElementChildrenGetDelegate = null;
            m_FilterLoadDelegate = null;
            m_ElementFocusedDelegate = null;
            m_ElementKeyDownDelegate = null;
            m_ContextMenuShowDelegate = null;
            m_ContextMenuSelectedDelegate = null;
        }
    }
}
