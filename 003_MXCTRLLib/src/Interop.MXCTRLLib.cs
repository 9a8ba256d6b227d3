/*
 * Connects managed delegates to the COM connection point for _ImxuViewerEvents. The provider finds
 * the connection point lazily on the first add, and each added handler gets its own sink object
 * registered with Advise, whose cookie is kept for Unadvise. Removing the last sink releases the
 * connection point and clears the list, so the next add starts over with Init.
 */
using System;
using System.Reflection;
using System.Runtime.InteropServices;

namespace MXCTRLLib
{
	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FHidden)]
	public sealed class _ImxuViewerEvents_SinkHelper : _ImxuViewerEvents
	{
		/// <summary>
		/// Set only after Advise has returned, so a callback arriving in between finds null and is
		/// dropped.
		/// </summary>
		public _ImxuViewerEvents_SelectionChangedEventHandler m_SelectionChangedDelegate;

		/// <summary>
		/// Cookie returned by Advise; remove_SelectionChanged passes it to Unadvise to detach
		/// exactly this sink.
		/// </summary>
		public int m_dwCookie;

		public void SelectionChanged(string newSelection)
		{
			if (m_SelectionChangedDelegate != null)
			{
				m_SelectionChangedDelegate(newSelection);
			}
		}

		internal _ImxuViewerEvents_SinkHelper()
		{
			m_dwCookie = 0;
			m_SelectionChangedDelegate = null;
		}
	}

	internal sealed partial class _ImxuViewerEvents_EventProvider : _ImxuViewerEvents_Event, IDisposable
	{
		private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;

		private System.Collections.ArrayList m_aEventSinkHelpers;

		private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

		/// <summary>
		/// Looks up the connection point by the GUID of _ImxuViewerEvents and starts an empty sink
		/// list; it runs only while m_ConnectionPoint is null.
		/// </summary>
		private void Init()
		{
			System.Runtime.InteropServices.ComTypes.IConnectionPoint pCP = null;
			Guid guid = typeof(_ImxuViewerEvents).GUID;
			m_ConnectionPointContainer.FindConnectionPoint(ref guid, out pCP);
			m_ConnectionPoint = pCP;
			m_aEventSinkHelpers = new System.Collections.ArrayList();
		}

		/// <summary>
		/// lock(this) makes adding and removing handlers mutually exclusive, so Init and the list
		/// are never touched by two threads at once.
		/// </summary>
		public void add_SelectionChanged(_ImxuViewerEvents_SelectionChangedEventHandler handler)
		{
			lock (this)
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				_ImxuViewerEvents_SinkHelper sinkHelper = new _ImxuViewerEvents_SinkHelper();
				int pdwCookie = 0;
				m_ConnectionPoint.Advise(sinkHelper, out pdwCookie);
				sinkHelper.m_dwCookie = pdwCookie;
				sinkHelper.m_SelectionChangedDelegate = handler;
				m_aEventSinkHelpers.Add(sinkHelper);
			}
		}

		/// <summary>
		/// Removes only the first sink whose delegate Equals handler, so a handler added twice
		/// needs two removes; an unknown handler or an empty provider does nothing.
		/// </summary>
		public void remove_SelectionChanged(_ImxuViewerEvents_SelectionChangedEventHandler handler)
		{
			lock (this)
			{
				if (m_aEventSinkHelpers != null)
				{
					int index = 0;
					int count = m_aEventSinkHelpers.Count;
					while (index < count)
					{
						_ImxuViewerEvents_SinkHelper sinkHelper = (_ImxuViewerEvents_SinkHelper)m_aEventSinkHelpers[index];
						if (sinkHelper.m_SelectionChangedDelegate != null && sinkHelper.m_SelectionChangedDelegate.Equals(handler))
						{
							m_aEventSinkHelpers.RemoveAt(index);
							m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
							// count was taken before RemoveAt, so a value of 1 means the list is
							// now empty and the connection point can be released.
							if (count <= 1)
							{
								Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
						index++;
					}
				}
			}
		}

		public _ImxuViewerEvents_EventProvider(object connectionPointContainer)
		{
			m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)connectionPointContainer;
		}

		/// <summary>
		/// Runs the instance's Finalize method through reflection, then suppresses finalization so
		/// the garbage collector does not run it a second time.
		/// </summary>
		public void Dispose()
		{
			GetType().GetMethod("Finalize", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(this, null);
			GC.SuppressFinalize(this);
		}
	}
}
