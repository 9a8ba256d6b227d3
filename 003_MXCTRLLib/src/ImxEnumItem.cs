/*
 * An imported dual COM enumerator with the usual Clone, Next, Reset and Skip shape; Next fills the
 * VARIANT passed by ref with up to celt entries and reports how many it fetched through
 * pCeltFetched.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MXCTRLLib
{
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	[Guid("C6F9516A-834B-432A-8825-9EF1A5F7B53B")]
	public interface ImxEnumItem
	{
		[DispId(1)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		ImxEnumItem Clone();

		[DispId(2)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void Next([In] uint celt, [Out][In][MarshalAs(UnmanagedType.Struct)] ref object itemArray, out uint pCeltFetched);

		[DispId(3)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void Reset();

		[DispId(4)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void Skip([In] uint celt);
	}
}
