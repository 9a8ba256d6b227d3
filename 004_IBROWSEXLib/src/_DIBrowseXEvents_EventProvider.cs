/*
 * Bridges .NET event subscriptions to a COM connection point. Each handler added for one of the
 * _DIBrowseXEvents events gets its own _DIBrowseXEvents_SinkHelper, which is advised on the
 * connection point and kept in a list along with the cookie that Advise returned. Init looks the
 * connection point up lazily on the first add, using the container passed to the constructor. When
 * the last helper in the list is removed, the point is released, so a later add looks it up again.
 * Every add and remove pair follows the same steps and differs only in which delegate field of the
 * helper it sets or matches, all under a lock on the instance.
 */
using System;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using System.Security;

namespace IBROWSEXLib {
  internal sealed partial class _DIBrowseXEvents_EventProvider : _DIBrowseXEvents_Event,
      IDisposable {
    /// <summary>
    /// Set by the constructor; Init asks it for the connection point each time the point has to be
    /// looked up again.
    /// </summary>
    private IConnectionPointContainer m_ConnectionPointContainer;
    /// <summary>
    /// Holds one entry per successful add, across all event kinds, so a handler added twice yields
    /// two entries. Init creates it, and it is set back to null together with m_ConnectionPoint
    /// when its last entry is removed. A null list therefore means no subscription is active, and
    /// every remove method returns at once.
    /// </summary>
    private System.Collections.ArrayList m_aEventSinkHelpers;
    /// <summary>
    /// Null until the first add and again after the last remove; the add methods use that null to
    /// decide whether Init must run.
    /// </summary>
    private IConnectionPoint m_ConnectionPoint;

    /// <summary>
    /// Asks the container for the connection point whose interface ID is the GUID of the
    /// _DIBrowseXEvents type, then starts an empty helper list. It runs only when m_ConnectionPoint
    /// is null, which after a last remove means the list was nulled too. The constructor must
    /// already have set the container.
    /// </summary>
    private void Init() {
      IConnectionPoint pCP = null;
      // FindConnectionPoint takes the interface ID by ref, so the GUID is copied into a local
      // first.
      Guid g = typeof(_DIBrowseXEvents).GUID;
      m_ConnectionPointContainer.FindConnectionPoint(ref g, out pCP);
      m_ConnectionPoint = pCP;
      m_aEventSinkHelpers = new System.Collections.ArrayList();
    }

    /// <summary>
    /// Subscribes one ElementMarked handler by giving it its own sink helper and its own COM
    /// connection, rather than combining handlers into one delegate. The lock keeps Init, Advise
    /// and the list update together, so two threads cannot both run Init or interleave list
    /// changes.
    /// </summary>
    public void add_ElementMarked(
        _DIBrowseXEvents_ElementMarkedEventHandler handler) {
      lock (this) {
        // This is the first subscriber of any event, or the first after everything was removed, so
        // the connection point is looked up again.
        if (null == m_ConnectionPoint)
          Init();

        _DIBrowseXEvents_SinkHelper helper = new
            _DIBrowseXEvents_SinkHelper();
        Int32 cookie;
        // Advise registers the helper with the COM source and returns the cookie for this one
        // connection. If it throws, the helper is never stored in the list.
        m_ConnectionPoint.Advise(helper, out cookie);
        // The cookie is kept on the helper because the remove methods pass it to Unadvise to break
        // exactly this connection.
        helper.m_dwCookie = cookie;
        // Only this delegate field is assigned here; each remove method matches on its own event's
        // field, so this helper can be removed only through remove_ElementMarked.
        helper.m_ElementMarkedDelegate = handler;
        m_aEventSinkHelpers.Add(helper);
      }
    }

    /// <summary>
    /// Finds the first helper whose ElementMarked delegate equals the given handler, drops it from
    /// the list and unadvises its cookie. A handler that was never added, or null, matches nothing
    /// and the call changes nothing. A handler added twice needs two removes.
    /// </summary>
    public void remove_ElementMarked(
        _DIBrowseXEvents_ElementMarkedEventHandler handler) {
      lock (this) {
        // A null list means nothing was ever added, or the last helper was already removed.
        if (null == m_aEventSinkHelpers)
          return;

        // count is read before the loop. The loop breaks right after RemoveAt, so the shifted
        // indexes are never read.
        Int32 count = m_aEventSinkHelpers.Count;
        for (Int32 index = 0; index < count; index++) {
          _DIBrowseXEvents_SinkHelper helper =
              (_DIBrowseXEvents_SinkHelper)m_aEventSinkHelpers[index];
          // Delegate equality compares target and method, so a new delegate built from the same
          // method and object also matches.
          if (null != helper.m_ElementMarkedDelegate &&
              helper.m_ElementMarkedDelegate.Equals(handler)) {
            m_aEventSinkHelpers.RemoveAt(index);
            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
            // count was taken before RemoveAt, so 1 means the list is now empty across all events.
            // Example: adding ElementMarked and ErrorOccured once each gives count 2. Removing the
            // ElementMarked handler keeps the connection point; removing the ErrorOccured one
            // afterwards sees count 1 and releases it.
            if (count == 1) {
              // Drops the runtime wrapper's reference to the connection point. Both fields are
              // then nulled, so the next add of any event runs Init again.
              Marshal.ReleaseComObject(m_ConnectionPoint);
              m_ConnectionPoint = null;
              m_aEventSinkHelpers = null;
            }
            break;
          }
        }
      }
    }

    /// <summary>
    /// Follows the same subscription steps as add_ElementMarked, but the new helper carries the
    /// ElementUnmarked handler.
    /// </summary>
    public void add_ElementUnmarked(
        _DIBrowseXEvents_ElementUnmarkedEventHandler handler) {
      lock (this) {
        if (null == m_ConnectionPoint)
          Init();

        _DIBrowseXEvents_SinkHelper helper = new
            _DIBrowseXEvents_SinkHelper();
        Int32 cookie;
        m_ConnectionPoint.Advise(helper, out cookie);
        helper.m_dwCookie = cookie;
        // Each helper holds the handler of one add call, so a client subscribed to both
        // ElementMarked and ElementUnmarked has two advised connections and two list entries.
        helper.m_ElementUnmarkedDelegate = handler;
        m_aEventSinkHelpers.Add(helper);
      }
    }

    /// <summary>
    /// Only helpers whose ElementUnmarked field is set and equal to the handler are candidates;
    /// entries added for other events are stepped over.
    /// </summary>
    public void remove_ElementUnmarked(
        _DIBrowseXEvents_ElementUnmarkedEventHandler handler) {
      lock (this) {
        if (null == m_aEventSinkHelpers)
          return;

        Int32 count = m_aEventSinkHelpers.Count;
        for (Int32 index = 0; index < count; index++) {
          _DIBrowseXEvents_SinkHelper helper =
              (_DIBrowseXEvents_SinkHelper)m_aEventSinkHelpers[index];
          if (null != helper.m_ElementUnmarkedDelegate &&
              helper.m_ElementUnmarkedDelegate.Equals(handler)) {
            m_aEventSinkHelpers.RemoveAt(index);
            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
            // The removed helper was the only entry, so no advised helper remains and the
            // connection point can be let go.
            if (count == 1) {
              Marshal.ReleaseComObject(m_ConnectionPoint);
              m_ConnectionPoint = null;
              m_aEventSinkHelpers = null;
            }
            break;
          }
        }
      }
    }

    /// <summary>
    /// Subscribes an ErrorOccured handler. When no connection point is held yet, the Init lookup
    /// happens under the same lock, before Advise.
    /// </summary>
    public void add_ErrorOccured(
        _DIBrowseXEvents_ErrorOccuredEventHandler handler) {
      lock (this) {
        if (null == m_ConnectionPoint)
          Init();

        _DIBrowseXEvents_SinkHelper helper = new
            _DIBrowseXEvents_SinkHelper();
        Int32 cookie;
        // If Advise throws right after Init ran, the exception reaches the caller while the
        // connection point stays held with an empty list. The next add then skips Init.
        m_ConnectionPoint.Advise(helper, out cookie);
        helper.m_dwCookie = cookie;
        helper.m_ErrorOccuredDelegate = handler;
        m_aEventSinkHelpers.Add(helper);
      }
    }

    /// <summary>
    /// Searches all helpers linearly, whatever event they serve, and stops at the first
    /// ErrorOccured match.
    /// </summary>
    public void remove_ErrorOccured(
        _DIBrowseXEvents_ErrorOccuredEventHandler handler) {
      lock (this) {
        if (null == m_aEventSinkHelpers)
          return;

        Int32 count = m_aEventSinkHelpers.Count;
        for (Int32 index = 0; index < count; index++) {
          _DIBrowseXEvents_SinkHelper helper =
              (_DIBrowseXEvents_SinkHelper)m_aEventSinkHelpers[index];
          if (null != helper.m_ErrorOccuredDelegate &&
              helper.m_ErrorOccuredDelegate.Equals(handler)) {
            m_aEventSinkHelpers.RemoveAt(index);
            // Uses the cookie that add_ErrorOccured recorded on this helper, so only its
            // connection is broken and the others stay advised.
            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
            if (count == 1) {
              Marshal.ReleaseComObject(m_ConnectionPoint);
              m_ConnectionPoint = null;
              m_aEventSinkHelpers = null;
            }
            break;
          }
        }
      }
    }

    /// <summary>
    /// Each call adds one connection. Subscribing the same ElementDoubleClicked handler twice
    /// creates two list entries with two different cookies.
    /// </summary>
    public void add_ElementDoubleClicked(
        _DIBrowseXEvents_ElementDoubleClickedEventHandler handler) {
      lock (this) {
        if (null == m_ConnectionPoint)
          Init();

        _DIBrowseXEvents_SinkHelper helper = new
            _DIBrowseXEvents_SinkHelper();
        Int32 cookie;
        m_ConnectionPoint.Advise(helper, out cookie);
        helper.m_dwCookie = cookie;
        helper.m_ElementDoubleClickedDelegate = handler;
        m_aEventSinkHelpers.Add(helper);
      }
    }

    /// <summary>
    /// Removes at most one ElementDoubleClicked subscription per call, the one added earliest among
    /// equal handlers.
    /// </summary>
    public void remove_ElementDoubleClicked(
        _DIBrowseXEvents_ElementDoubleClickedEventHandler handler) {
      lock (this) {
        if (null == m_aEventSinkHelpers)
          return;

        Int32 count = m_aEventSinkHelpers.Count;
        for (Int32 index = 0; index < count; index++) {
          _DIBrowseXEvents_SinkHelper helper =
              (_DIBrowseXEvents_SinkHelper)m_aEventSinkHelpers[index];
          if (null != helper.m_ElementDoubleClickedDelegate &&
              helper.m_ElementDoubleClickedDelegate.Equals(handler)) {
            m_aEventSinkHelpers.RemoveAt(index);
            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
            // The last subscription of any kind has gone, so the connection point is released
            // here, not in Dispose.
            if (count == 1) {
              Marshal.ReleaseComObject(m_ConnectionPoint);
              m_ConnectionPoint = null;
              m_aEventSinkHelpers = null;
            }
            break;
          }
        }
      }
    }

    /// <summary>
    /// Subscribes an ElementSelected handler by advising a fresh helper; nothing is shared between
    /// subscriptions except the connection point and the list.
    /// </summary>
    public void add_ElementSelected(
        _DIBrowseXEvents_ElementSelectedEventHandler handler) {
      lock (this) {
        if (null == m_ConnectionPoint)
          Init();

        _DIBrowseXEvents_SinkHelper helper = new
            _DIBrowseXEvents_SinkHelper();
        Int32 cookie;
        m_ConnectionPoint.Advise(helper, out cookie);
        helper.m_dwCookie = cookie;
        helper.m_ElementSelectedDelegate = handler;
        m_aEventSinkHelpers.Add(helper);
      }
    }

    /// <summary>
    /// Unsubscribes one ElementSelected handler; an unknown handler leaves the list and connection
    /// point as they were.
    /// </summary>
    public void remove_ElementSelected(
        _DIBrowseXEvents_ElementSelectedEventHandler handler) {
      lock (this) {
        if (null == m_aEventSinkHelpers)
          return;

        Int32 count = m_aEventSinkHelpers.Count;
        for (Int32 index = 0; index < count; index++) {
          _DIBrowseXEvents_SinkHelper helper =
              (_DIBrowseXEvents_SinkHelper)m_aEventSinkHelpers[index];
          if (null != helper.m_ElementSelectedDelegate &&
              helper.m_ElementSelectedDelegate.Equals(handler)) {
            m_aEventSinkHelpers.RemoveAt(index);
            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
            // With more than one entry before removal, the connection point stays held for the
            // other subscriptions.
            if (count == 1) {
              Marshal.ReleaseComObject(m_ConnectionPoint);
              m_ConnectionPoint = null;
              m_aEventSinkHelpers = null;
            }
            break;
          }
        }
      }
    }

    /// <summary>
    /// Subscribes an ElementUnselected handler in its own advised helper.
    /// </summary>
    public void add_ElementUnselected(
        _DIBrowseXEvents_ElementUnselectedEventHandler handler) {
      lock (this) {
        if (null == m_ConnectionPoint)
          Init();

        _DIBrowseXEvents_SinkHelper helper = new
            _DIBrowseXEvents_SinkHelper();
        Int32 cookie;
        m_ConnectionPoint.Advise(helper, out cookie);
        helper.m_dwCookie = cookie;
        helper.m_ElementUnselectedDelegate = handler;
        m_aEventSinkHelpers.Add(helper);
      }
    }

    /// <summary>
    /// Unsubscribes one ElementUnselected handler by matching its delegate and unadvising that
    /// helper's cookie.
    /// </summary>
    public void remove_ElementUnselected(
        _DIBrowseXEvents_ElementUnselectedEventHandler handler) {
      lock (this) {
        if (null == m_aEventSinkHelpers)
          return;

        Int32 count = m_aEventSinkHelpers.Count;
        for (Int32 index = 0; index < count; index++) {
          _DIBrowseXEvents_SinkHelper helper =
              (_DIBrowseXEvents_SinkHelper)m_aEventSinkHelpers[index];
          if (null != helper.m_ElementUnselectedDelegate &&
              helper.m_ElementUnselectedDelegate.Equals(handler)) {
            m_aEventSinkHelpers.RemoveAt(index);
            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
            if (count == 1) {
              Marshal.ReleaseComObject(m_ConnectionPoint);
              m_ConnectionPoint = null;
              m_aEventSinkHelpers = null;
            }
            break;
          }
        }
      }
    }

    /// <summary>
    /// Subscribes an ElementDeleted handler. The lock is the instance itself, the same one that all
    /// other add and remove methods take.
    /// </summary>
    public void add_ElementDeleted(
        _DIBrowseXEvents_ElementDeletedEventHandler handler) {
      lock (this) {
        if (null == m_ConnectionPoint)
          Init();

        _DIBrowseXEvents_SinkHelper helper = new
            _DIBrowseXEvents_SinkHelper();
        Int32 cookie;
        m_ConnectionPoint.Advise(helper, out cookie);
        helper.m_dwCookie = cookie;
        helper.m_ElementDeletedDelegate = handler;
        m_aEventSinkHelpers.Add(helper);
      }
    }

    /// <summary>
    /// Unsubscribes one ElementDeleted handler; the loop examines every entry up to the first
    /// match.
    /// </summary>
    public void remove_ElementDeleted(
        _DIBrowseXEvents_ElementDeletedEventHandler handler) {
      lock (this) {
        if (null == m_aEventSinkHelpers)
          return;

        Int32 count = m_aEventSinkHelpers.Count;
        for (Int32 index = 0; index < count; index++) {
          _DIBrowseXEvents_SinkHelper helper =
              (_DIBrowseXEvents_SinkHelper)m_aEventSinkHelpers[index];
          if (null != helper.m_ElementDeletedDelegate &&
              helper.m_ElementDeletedDelegate.Equals(handler)) {
            m_aEventSinkHelpers.RemoveAt(index);
            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
            if (count == 1) {
              Marshal.ReleaseComObject(m_ConnectionPoint);
              m_ConnectionPoint = null;
              m_aEventSinkHelpers = null;
            }
            break;
          }
        }
      }
    }

    /// <summary>
    /// Subscribes an ElementNew handler, running Init first when the connection point is not held.
    /// </summary>
    public void add_ElementNew(_DIBrowseXEvents_ElementNewEventHandler handler) {
      lock (this) {
        if (null == m_ConnectionPoint)
          Init();

        _DIBrowseXEvents_SinkHelper helper = new
            _DIBrowseXEvents_SinkHelper();
        Int32 cookie;
        m_ConnectionPoint.Advise(helper, out cookie);
        helper.m_dwCookie = cookie;
        helper.m_ElementNewDelegate = handler;
        m_aEventSinkHelpers.Add(helper);
      }
    }

    /// <summary>
    /// Unsubscribes one ElementNew handler. The list is changed before Unadvise runs, and both
    /// steps happen under the lock.
    /// </summary>
    public void remove_ElementNew(
        _DIBrowseXEvents_ElementNewEventHandler handler) {
      lock (this) {
        if (null == m_aEventSinkHelpers)
          return;

        Int32 count = m_aEventSinkHelpers.Count;
        for (Int32 index = 0; index < count; index++) {
          _DIBrowseXEvents_SinkHelper helper =
              (_DIBrowseXEvents_SinkHelper)m_aEventSinkHelpers[index];
          if (null != helper.m_ElementNewDelegate &&
              helper.m_ElementNewDelegate.Equals(handler)) {
            m_aEventSinkHelpers.RemoveAt(index);
            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
            if (count == 1) {
              Marshal.ReleaseComObject(m_ConnectionPoint);
              m_ConnectionPoint = null;
              m_aEventSinkHelpers = null;
            }
            break;
          }
        }
      }
    }

    /// <summary>
    /// Subscribes a HelpClicked handler with its own cookie.
    /// </summary>
    public void add_HelpClicked(
        _DIBrowseXEvents_HelpClickedEventHandler handler) {
      lock (this) {
        if (null == m_ConnectionPoint)
          Init();

        _DIBrowseXEvents_SinkHelper helper = new
            _DIBrowseXEvents_SinkHelper();
        Int32 cookie;
        m_ConnectionPoint.Advise(helper, out cookie);
        helper.m_dwCookie = cookie;
        helper.m_HelpClickedDelegate = handler;
        m_aEventSinkHelpers.Add(helper);
      }
    }

    /// <summary>
    /// Unsubscribes one HelpClicked handler; if it was the only subscription left, the connection
    /// point is also released.
    /// </summary>
    public void remove_HelpClicked(
        _DIBrowseXEvents_HelpClickedEventHandler handler) {
      lock (this) {
        if (null == m_aEventSinkHelpers)
          return;

        Int32 count = m_aEventSinkHelpers.Count;
        for (Int32 index = 0; index < count; index++) {
          _DIBrowseXEvents_SinkHelper helper =
              (_DIBrowseXEvents_SinkHelper)m_aEventSinkHelpers[index];
          if (null != helper.m_HelpClickedDelegate &&
              helper.m_HelpClickedDelegate.Equals(handler)) {
            m_aEventSinkHelpers.RemoveAt(index);
            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
            if (count == 1) {
              Marshal.ReleaseComObject(m_ConnectionPoint);
              m_ConnectionPoint = null;
              m_aEventSinkHelpers = null;
            }
            break;
          }
        }
      }
    }

    /// <summary>
    /// Subscribes an ElementChildrenGet handler through a newly advised helper.
    /// </summary>
    public void add_ElementChildrenGet(
        _DIBrowseXEvents_ElementChildrenGetEventHandler handler) {
      lock (this) {
        if (null == m_ConnectionPoint)
          Init();

        _DIBrowseXEvents_SinkHelper helper = new
            _DIBrowseXEvents_SinkHelper();
        Int32 cookie;
        m_ConnectionPoint.Advise(helper, out cookie);
        helper.m_dwCookie = cookie;
        helper.m_ElementChildrenGetDelegate = handler;
        m_aEventSinkHelpers.Add(helper);
      }
    }

    /// <summary>
    /// Unsubscribes one ElementChildrenGet handler by delegate equality on that helper field.
    /// </summary>
    public void remove_ElementChildrenGet(
        _DIBrowseXEvents_ElementChildrenGetEventHandler handler) {
      lock (this) {
        if (null == m_aEventSinkHelpers)
          return;

        Int32 count = m_aEventSinkHelpers.Count;
        for (Int32 index = 0; index < count; index++) {
          _DIBrowseXEvents_SinkHelper helper =
              (_DIBrowseXEvents_SinkHelper)m_aEventSinkHelpers[index];
          if (null != helper.m_ElementChildrenGetDelegate &&
              helper.m_ElementChildrenGetDelegate.Equals(handler)) {
            m_aEventSinkHelpers.RemoveAt(index);
            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
            if (count == 1) {
              Marshal.ReleaseComObject(m_ConnectionPoint);
              m_ConnectionPoint = null;
              m_aEventSinkHelpers = null;
            }
            break;
          }
        }
      }
    }

    /// <summary>
    /// Subscribes a FilterLoad handler through a newly advised helper.
    /// </summary>
    public void add_FilterLoad(
        _DIBrowseXEvents_FilterLoadEventHandler handler) {
      lock (this) {
        if (null == m_ConnectionPoint)
          Init();

        _DIBrowseXEvents_SinkHelper helper = new
            _DIBrowseXEvents_SinkHelper();
        Int32 cookie;
        m_ConnectionPoint.Advise(helper, out cookie);
        helper.m_dwCookie = cookie;
        helper.m_FilterLoadDelegate = handler;
        m_aEventSinkHelpers.Add(helper);
      }
    }

    /// <summary>
    /// Unsubscribes one FilterLoad handler; a null list returns without touching the connection
    /// point.
    /// </summary>
    public void remove_FilterLoad(
        _DIBrowseXEvents_FilterLoadEventHandler handler) {
      lock (this) {
        if (null == m_aEventSinkHelpers)
          return;

        Int32 count = m_aEventSinkHelpers.Count;
        for (Int32 index = 0; index < count; index++) {
          _DIBrowseXEvents_SinkHelper helper =
              (_DIBrowseXEvents_SinkHelper)m_aEventSinkHelpers[index];
          if (null != helper.m_FilterLoadDelegate &&
              helper.m_FilterLoadDelegate.Equals(handler)) {
            m_aEventSinkHelpers.RemoveAt(index);
            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
            if (count == 1) {
              Marshal.ReleaseComObject(m_ConnectionPoint);
              m_ConnectionPoint = null;
              m_aEventSinkHelpers = null;
            }
            break;
          }
        }
      }
    }

    /// <summary>
    /// Subscribes an ElementFocused handler through a newly advised helper.
    /// </summary>
    public void add_ElementFocused(
        _DIBrowseXEvents_ElementFocusedEventHandler handler) {
      lock (this) {
        if (null == m_ConnectionPoint)
          Init();

        _DIBrowseXEvents_SinkHelper helper = new
            _DIBrowseXEvents_SinkHelper();
        Int32 cookie;
        m_ConnectionPoint.Advise(helper, out cookie);
        helper.m_dwCookie = cookie;
        helper.m_ElementFocusedDelegate = handler;
        m_aEventSinkHelpers.Add(helper);
      }
    }

    /// <summary>
    /// Unsubscribes one ElementFocused handler, matched on that event's delegate field only.
    /// </summary>
    public void remove_ElementFocused(
        _DIBrowseXEvents_ElementFocusedEventHandler handler) {
      lock (this) {
        if (null == m_aEventSinkHelpers)
          return;

        Int32 count = m_aEventSinkHelpers.Count;
        for (Int32 index = 0; index < count; index++) {
          _DIBrowseXEvents_SinkHelper helper =
              (_DIBrowseXEvents_SinkHelper)m_aEventSinkHelpers[index];
          if (null != helper.m_ElementFocusedDelegate &&
              helper.m_ElementFocusedDelegate.Equals(handler)) {
            m_aEventSinkHelpers.RemoveAt(index);
            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
            if (count == 1) {
              Marshal.ReleaseComObject(m_ConnectionPoint);
              m_ConnectionPoint = null;
              m_aEventSinkHelpers = null;
            }
            break;
          }
        }
      }
    }

    /// <summary>
    /// Subscribes an ElementKeyDown handler through a newly advised helper.
    /// </summary>
    public void add_ElementKeyDown(
        _DIBrowseXEvents_ElementKeyDownEventHandler handler) {
      lock (this) {
        if (null == m_ConnectionPoint)
          Init();

        _DIBrowseXEvents_SinkHelper helper = new
            _DIBrowseXEvents_SinkHelper();
        Int32 cookie;
        m_ConnectionPoint.Advise(helper, out cookie);
        helper.m_dwCookie = cookie;
        helper.m_ElementKeyDownDelegate = handler;
        m_aEventSinkHelpers.Add(helper);
      }
    }

    /// <summary>
    /// Unsubscribes one ElementKeyDown handler and unadvises the cookie stored when it was added.
    /// </summary>
    public void remove_ElementKeyDown(
        _DIBrowseXEvents_ElementKeyDownEventHandler handler) {
      lock (this) {
        if (null == m_aEventSinkHelpers)
          return;

        Int32 count = m_aEventSinkHelpers.Count;
        for (Int32 index = 0; index < count; index++) {
          _DIBrowseXEvents_SinkHelper helper =
              (_DIBrowseXEvents_SinkHelper)m_aEventSinkHelpers[index];
          if (null != helper.m_ElementKeyDownDelegate &&
              helper.m_ElementKeyDownDelegate.Equals(handler)) {
            m_aEventSinkHelpers.RemoveAt(index);
            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
            if (count == 1) {
              Marshal.ReleaseComObject(m_ConnectionPoint);
              m_ConnectionPoint = null;
              m_aEventSinkHelpers = null;
            }
            break;
          }
        }
      }
    }

    /// <summary>
    /// Subscribes a ContextMenuShow handler through a newly advised helper.
    /// </summary>
    public void add_ContextMenuShow(
        _DIBrowseXEvents_ContextMenuShowEventHandler handler) {
      lock (this) {
        if (null == m_ConnectionPoint)
          Init();

        _DIBrowseXEvents_SinkHelper helper = new
            _DIBrowseXEvents_SinkHelper();
        Int32 cookie;
        m_ConnectionPoint.Advise(helper, out cookie);
        helper.m_dwCookie = cookie;
        helper.m_ContextMenuShowDelegate = handler;
        m_aEventSinkHelpers.Add(helper);
      }
    }

    /// <summary>
    /// Unsubscribes one ContextMenuShow handler; other entries keep their positions apart from the
    /// shift caused by RemoveAt.
    /// </summary>
    public void remove_ContextMenuShow(
        _DIBrowseXEvents_ContextMenuShowEventHandler handler) {
      lock (this) {
        if (null == m_aEventSinkHelpers)
          return;

        Int32 count = m_aEventSinkHelpers.Count;
        for (Int32 index = 0; index < count; index++) {
          _DIBrowseXEvents_SinkHelper helper =
              (_DIBrowseXEvents_SinkHelper)m_aEventSinkHelpers[index];
          if (null != helper.m_ContextMenuShowDelegate &&
              helper.m_ContextMenuShowDelegate.Equals(handler)) {
            m_aEventSinkHelpers.RemoveAt(index);
            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
            if (count == 1) {
              Marshal.ReleaseComObject(m_ConnectionPoint);
              m_ConnectionPoint = null;
              m_aEventSinkHelpers = null;
            }
            break;
          }
        }
      }
    }

    /// <summary>
    /// Subscribes a ContextMenuSelected handler through a newly advised helper.
    /// </summary>
    public void add_ContextMenuSelected(
        _DIBrowseXEvents_ContextMenuSelectedEventHandler handler) {
      lock (this) {
        if (null == m_ConnectionPoint)
          Init();

        _DIBrowseXEvents_SinkHelper helper = new
            _DIBrowseXEvents_SinkHelper();
        Int32 cookie;
        m_ConnectionPoint.Advise(helper, out cookie);
        helper.m_dwCookie = cookie;
        helper.m_ContextMenuSelectedDelegate = handler;
        m_aEventSinkHelpers.Add(helper);
      }
    }

    /// <summary>
    /// Unsubscribes one ContextMenuSelected handler under the same release rule as every other
    /// remove method.
    /// </summary>
    public void remove_ContextMenuSelected(
        _DIBrowseXEvents_ContextMenuSelectedEventHandler handler) {
      lock (this) {
        if (null == m_aEventSinkHelpers)
          return;

        Int32 count = m_aEventSinkHelpers.Count;
        for (Int32 index = 0; index < count; index++) {
          _DIBrowseXEvents_SinkHelper helper =
              (_DIBrowseXEvents_SinkHelper)m_aEventSinkHelpers[index];
          if (null != helper.m_ContextMenuSelectedDelegate &&
              helper.m_ContextMenuSelectedDelegate.Equals(handler)) {
            m_aEventSinkHelpers.RemoveAt(index);
            m_ConnectionPoint.Unadvise(helper.m_dwCookie);
            if (count == 1) {
              Marshal.ReleaseComObject(m_ConnectionPoint);
              m_ConnectionPoint = null;
              m_aEventSinkHelpers = null;
            }
            break;
          }
        }
      }
    }

    /// <summary>
    /// Only stores the container. No COM call happens until the first add, so creating a provider
    /// performs no connection point lookup.
    /// </summary>
    public _DIBrowseXEvents_EventProvider(object container) {
      // The cast throws InvalidCastException when the object does not implement
      // IConnectionPointContainer, so a wrong container fails here rather than later in Init.
      m_ConnectionPointContainer =
          (IConnectionPointContainer)container;
    }

    /// <summary>
    /// Runs the finalize logic immediately instead of leaving it to the garbage collector.
    /// </summary>
    public void Dispose() {
      // Reflection with Instance and NonPublic is needed because Finalize is not public. GetType()
      // returns this sealed class, and Invoke with null passes no arguments.
      GetType().GetMethod("Finalize",
          BindingFlags.Instance | BindingFlags.NonPublic).Invoke(this, null);
      // Without this call, the garbage collector would run Finalize a second time when the object
      // is collected.
      GC.SuppressFinalize(this);
    }
  }
}
