/*
 * An imported dual COM interface that shows a view, chosen either by a string view id or by an
 * mxView enum value.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MXCTRLLib
{
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	[Guid("9F4BA45A-93B8-49CC-B5B9-1D33243EE840")]
	public interface ImxuViewer
	{
		[DispId(2)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void ShowViewByViewID([In][MarshalAs(UnmanagedType.BStr)] string viewID);

		/// <summary>
		/// view crosses as the numeric value of the mxView enum.
		/// </summary>
		[DispId(4)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void ShowView([ComAliasName("MXCTRLLib.mxView")] mxView view);
	}
}
