/*
 * A dual COM interface that .NET imports rather than implements, through which managed code drives
 * a configuration object. Its members take filter, GUID and class-ID strings and hand back item
 * collections, single items or values from wizard dialogs. Each member is InternalCall with no
 * body, so every call goes through the runtime-callable wrapper to the COM object, and a failing
 * HRESULT comes back as an exception. Strings cross as BSTRs and object results as COM interface
 * pointers. The DispId on each member is the dispatch id that late-bound callers use, so it has to
 * match the COM type.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MXCTRLLib
{
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	[Guid("6209381C-5EC1-4CB2-8A73-51D80878D4E0")]
	public interface ImxConfiguration
	{
		/// <summary>
		/// The filter goes across unchanged as a BSTR, and the COM object decides what syntax it
		/// accepts.
		/// </summary>
		[DispId(1)]
		[return: MarshalAs(UnmanagedType.Interface)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		mxItems EnumItems([In][MarshalAs(UnmanagedType.BStr)] string filter);

		/// <summary>
		/// Takes a single url string; the interface itself sets no order of calls, so any sequence
		/// the other members need is up to the COM object.
		/// </summary>
		[DispId(2)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void Initialize([In][MarshalAs(UnmanagedType.BStr)] string url);

		[DispId(4)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void Commit();

		[DispId(5)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void RemoveItem([In][MarshalAs(UnmanagedType.BStr)] string guid);

		/// <summary>
		/// category crosses as the numeric value of the mxCategory enum; parent defaults to 0, so
		/// C# callers may leave it out.
		/// </summary>
		[DispId(6)]
		[return: MarshalAs(UnmanagedType.Interface)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		mxItem InvokeCreateNewWizard([In][ComAliasName("MXCTRLLib.mxCategory")] mxCategory category, [In][MarshalAs(UnmanagedType.BStr)] string selection, [In] int parent = 0);

		[DispId(7)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void PropertyPage([In][MarshalAs(UnmanagedType.BStr)] string guid, [In] int parent = 0);

		[DispId(8)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void InvokeCommand([In][MarshalAs(UnmanagedType.BStr)] string cmdId, [In] int index);

		[DispId(9)]
		[return: MarshalAs(UnmanagedType.Interface)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		mxItem CreateItem([In][MarshalAs(UnmanagedType.BStr)] string classIDstr);

		[DispId(10)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void InvokeMAX();

		/// <summary>
		/// Every parameter is Optional with a DefaultParameterValue: the first four are inputs, and
		/// items, filename, report and result are out values that the call fills in.
		/// </summary>
		[DispId(11)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void InvokeExportWizard([In][Optional][DefaultParameterValue(0)] int flags, [In][Optional][DefaultParameterValue(0)] int parentWnd, [In][Optional][DefaultParameterValue(null)][MarshalAs(UnmanagedType.Interface)] mxNIIMs defaultItems, [In][Optional][DefaultParameterValue("")][MarshalAs(UnmanagedType.BStr)] string defaultFilename, [Optional][DefaultParameterValue(null)][MarshalAs(UnmanagedType.Interface)] out mxNIIMs items, [Optional][DefaultParameterValue("0")][MarshalAs(UnmanagedType.BStr)] out string filename, [Optional][DefaultParameterValue("0")][MarshalAs(UnmanagedType.BStr)] out string report, [Optional][DefaultParameterValue(0)] out int result);

		/// <summary>
		/// Has the same parameter shape as InvokeExportWizard, so code written for one maps
		/// directly onto the other.
		/// </summary>
		[DispId(12)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void InvokeImportWizard([In][Optional][DefaultParameterValue(0)] int flags, [In][Optional][DefaultParameterValue(0)] int parentWnd, [In][Optional][DefaultParameterValue(null)][MarshalAs(UnmanagedType.Interface)] mxNIIMs defaultItems, [In][Optional][DefaultParameterValue("")][MarshalAs(UnmanagedType.BStr)] string defaultFilename, [Optional][DefaultParameterValue(null)][MarshalAs(UnmanagedType.Interface)] out mxNIIMs items, [Optional][DefaultParameterValue("0")][MarshalAs(UnmanagedType.BStr)] out string filename, [Optional][DefaultParameterValue("0")][MarshalAs(UnmanagedType.BStr)] out string report, [Optional][DefaultParameterValue(0)] out int result);

		/// <summary>
		/// Inputs and outputs pair up: defaultFlags, defaultSrc, defaultDst and defaultItems go in,
		/// and flags, src, dst and items come back, followed by report and result.
		/// </summary>
		[DispId(13)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void InvokePortCfg([In][Optional][DefaultParameterValue(0)] int parentWnd, [In][Optional][DefaultParameterValue(0)] int defaultFlags, [In][Optional][DefaultParameterValue("")][MarshalAs(UnmanagedType.BStr)] string defaultSrc, [In][Optional][DefaultParameterValue("")][MarshalAs(UnmanagedType.BStr)] string defaultDst, [In][Optional][DefaultParameterValue(null)][MarshalAs(UnmanagedType.Interface)] mxNIIMs defaultItems, [Optional][DefaultParameterValue(0)] out int flags, [Optional][DefaultParameterValue("0")][MarshalAs(UnmanagedType.BStr)] out string src, [Optional][DefaultParameterValue("0")][MarshalAs(UnmanagedType.BStr)] out string dst, [Optional][DefaultParameterValue(null)][MarshalAs(UnmanagedType.Interface)] out mxNIIMs items, [Optional][DefaultParameterValue("0")][MarshalAs(UnmanagedType.BStr)] out string report, [Optional][DefaultParameterValue(0)] out int result);
	}
}
