/*
 * Turns the control's COM source interface into .NET events. Client code adds or removes a handler
 * through _DIBrowseXEvents_Event, and the provider's explicit event accessors pass each call to
 * the matching add_ or remove_ method. Those methods advise or unadvise a sink helper on one
 * shared connection point. The finalizer here is also what Dispose invokes through reflection, so
 * Dispose and the garbage collector share one cleanup path. Both the finalizer and the add and
 * remove methods lock the provider itself, which serializes teardown with subscription.
 */
using System;
using System.Runtime.InteropServices;

namespace IBROWSEXLib {
  /// <summary>
  /// Coclass interface: it carries the Guid of _DIBrowseX and names the class that new creates.
  /// </summary>
  [ComImport]
  [Guid("DAA4DFC3-10BC-11D2-9AE6-008048D99010")]
  [CoClass(typeof(IBrowseXClass))]
  public interface IBrowseX : _DIBrowseX {
  }

  /// <summary>
  /// .NET events of the _DIBrowseXEvents source interface. The runtime creates the provider named
  /// here on the control and hands every add and remove to it.
  /// </summary>
  [ComEventInterface(typeof(_DIBrowseXEvents),
      typeof(_DIBrowseXEvents_EventProvider))]
  [TypeLibType(TypeLibTypeFlags.FHidden)]
  [ComVisible(false)]
  public interface _DIBrowseXEvents_Event {
    /// <summary>
    /// Each event has its own delegate type, its own pair of add_ and remove_ methods in the
    /// provider, and its own delegate field on the sink helper, so adding an event here needs all
    /// of them.
    /// </summary>
    event _DIBrowseXEvents_ElementMarkedEventHandler ElementMarked;
    event _DIBrowseXEvents_ElementUnmarkedEventHandler ElementUnmarked;
    event _DIBrowseXEvents_ErrorOccuredEventHandler ErrorOccured;
    event _DIBrowseXEvents_ElementDoubleClickedEventHandler ElementDoubleClicked;
    event _DIBrowseXEvents_ElementSelectedEventHandler ElementSelected;
    event _DIBrowseXEvents_ElementUnselectedEventHandler ElementUnselected;
    event _DIBrowseXEvents_ElementDeletedEventHandler ElementDeleted;
    event _DIBrowseXEvents_ElementNewEventHandler ElementNew;
    event _DIBrowseXEvents_HelpClickedEventHandler HelpClicked;
    event _DIBrowseXEvents_ElementChildrenGetEventHandler ElementChildrenGet;
    event _DIBrowseXEvents_FilterLoadEventHandler FilterLoad;
    event _DIBrowseXEvents_ElementFocusedEventHandler ElementFocused;
    event _DIBrowseXEvents_ElementKeyDownEventHandler ElementKeyDown;
    event _DIBrowseXEvents_ContextMenuShowEventHandler ContextMenuShow;
    event _DIBrowseXEvents_ContextMenuSelectedEventHandler ContextMenuSelected;
  }

  internal sealed partial class _DIBrowseXEvents_EventProvider {
    /// <summary>
    /// This is an explicit implementation, so the event can be reached only through
    /// _DIBrowseXEvents_Event. Both accessors go straight to public methods that already take the
    /// lock, so no locking is needed at this level.
    /// </summary>
    event _DIBrowseXEvents_ElementMarkedEventHandler
        _DIBrowseXEvents_Event.ElementMarked {
      add { add_ElementMarked(value); }
      remove { remove_ElementMarked(value); }
    }

    event _DIBrowseXEvents_ElementUnmarkedEventHandler
        _DIBrowseXEvents_Event.ElementUnmarked {
      add { add_ElementUnmarked(value); }
      remove { remove_ElementUnmarked(value); }
    }

    event _DIBrowseXEvents_ErrorOccuredEventHandler
        _DIBrowseXEvents_Event.ErrorOccured {
      add { add_ErrorOccured(value); }
      remove { remove_ErrorOccured(value); }
    }

    event _DIBrowseXEvents_ElementDoubleClickedEventHandler
        _DIBrowseXEvents_Event.ElementDoubleClicked {
      add { add_ElementDoubleClicked(value); }
      remove { remove_ElementDoubleClicked(value); }
    }

    event _DIBrowseXEvents_ElementSelectedEventHandler
        _DIBrowseXEvents_Event.ElementSelected {
      add { add_ElementSelected(value); }
      remove { remove_ElementSelected(value); }
    }

    event _DIBrowseXEvents_ElementUnselectedEventHandler
        _DIBrowseXEvents_Event.ElementUnselected {
      add { add_ElementUnselected(value); }
      remove { remove_ElementUnselected(value); }
    }

    event _DIBrowseXEvents_ElementDeletedEventHandler
        _DIBrowseXEvents_Event.ElementDeleted {
      add { add_ElementDeleted(value); }
      remove { remove_ElementDeleted(value); }
    }

    event _DIBrowseXEvents_ElementNewEventHandler
        _DIBrowseXEvents_Event.ElementNew {
      add { add_ElementNew(value); }
      remove { remove_ElementNew(value); }
    }

    event _DIBrowseXEvents_HelpClickedEventHandler
        _DIBrowseXEvents_Event.HelpClicked {
      add { add_HelpClicked(value); }
      remove { remove_HelpClicked(value); }
    }

    event _DIBrowseXEvents_ElementChildrenGetEventHandler
        _DIBrowseXEvents_Event.ElementChildrenGet {
      add { add_ElementChildrenGet(value); }
      remove { remove_ElementChildrenGet(value); }
    }

    event _DIBrowseXEvents_FilterLoadEventHandler
        _DIBrowseXEvents_Event.FilterLoad {
      add { add_FilterLoad(value); }
      remove { remove_FilterLoad(value); }
    }

    event _DIBrowseXEvents_ElementFocusedEventHandler
        _DIBrowseXEvents_Event.ElementFocused {
      add { add_ElementFocused(value); }
      remove { remove_ElementFocused(value); }
    }

    event _DIBrowseXEvents_ElementKeyDownEventHandler
        _DIBrowseXEvents_Event.ElementKeyDown {
      add { add_ElementKeyDown(value); }
      remove { remove_ElementKeyDown(value); }
    }

    event _DIBrowseXEvents_ContextMenuShowEventHandler
        _DIBrowseXEvents_Event.ContextMenuShow {
      add { add_ContextMenuShow(value); }
      remove { remove_ContextMenuShow(value); }
    }

    event _DIBrowseXEvents_ContextMenuSelectedEventHandler
        _DIBrowseXEvents_Event.ContextMenuSelected {
      add { add_ContextMenuSelected(value); }
      remove { remove_ContextMenuSelected(value); }
    }

    /// <summary>
    /// Unadvises every sink helper still advised and releases the connection point. The garbage
    /// collector runs this too, so no exception may leave it.
    /// </summary>
    ~_DIBrowseXEvents_EventProvider() {
      // This takes the same monitor as every add and remove, so teardown cannot interleave with a
      // subscription that is half done.
      lock (this) {
        try {
          // The connection point is null when no handler was ever attached, or when the last
          // remove already released it and cleared both fields. In either case there is no cookie
          // to unadvise and no reference to release.
          if (null == m_ConnectionPoint)
            return;

          // Each helper was advised with its own cookie, so each listed helper needs its own
          // Unadvise. For example, three attached handlers give three Unadvise calls, then one
          // release.
          Int32 count = m_aEventSinkHelpers.Count;
          for (Int32 index = 0; index < count; index++) {
            _DIBrowseXEvents_SinkHelper helper =
                (_DIBrowseXEvents_SinkHelper)m_aEventSinkHelpers[index];
            // If one Unadvise throws, the catch below ends the whole loop, so later helpers are
            // skipped and the release does not run.
            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
          }
          // This drops the connection point reference that Init obtained from FindConnectionPoint.
          Marshal.ReleaseComObject(m_ConnectionPoint);
        } catch (Exception) {
        }
      }
    }
  }
}
