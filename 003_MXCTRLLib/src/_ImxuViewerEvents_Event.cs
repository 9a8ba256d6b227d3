using System;
using System.Runtime.InteropServices;

namespace MXCTRLLib
{
	/// <summary>
	/// .NET event of the _ImxuViewerEvents source interface. The runtime creates the provider named
	/// here on the viewer and hands every add and remove to it.
	/// </summary>
	[ComEventInterface(typeof(_ImxuViewerEvents), typeof(_ImxuViewerEvents_EventProvider))]
	[TypeLibType(TypeLibTypeFlags.FHidden)]
	[ComVisible(false)]
	public interface _ImxuViewerEvents_Event
	{
		event _ImxuViewerEvents_SelectionChangedEventHandler SelectionChanged;
	}

	internal sealed partial class _ImxuViewerEvents_EventProvider
	{
		event _ImxuViewerEvents_SelectionChangedEventHandler _ImxuViewerEvents_Event.SelectionChanged
		{
			add { add_SelectionChanged(value); }
			remove { remove_SelectionChanged(value); }
		}

		/// <summary>
		/// Unadvises every sink helper still advised and releases the connection point. The garbage
		/// collector runs this too, so no exception may leave it.
		/// </summary>
		~_ImxuViewerEvents_EventProvider()
		{
			lock (this)
			{
				try
				{
					if (m_ConnectionPoint != null)
					{
						int count = m_aEventSinkHelpers.Count;
						for (int index = 0; index < count; index++)
						{
							_ImxuViewerEvents_SinkHelper sinkHelper = (_ImxuViewerEvents_SinkHelper)m_aEventSinkHelpers[index];
							m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
						}
						Marshal.ReleaseComObject(m_ConnectionPoint);
					}
				}
				catch (Exception)
				{
				}
			}
		}
	}
}
