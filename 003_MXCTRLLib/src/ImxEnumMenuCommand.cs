/*
 * An imported dual COM enumerator with Clone, Next, Reset and Skip that hands back its elements
 * inside a VARIANT.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MXCTRLLib
{
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	[Guid("952504BF-2DEC-430D-97FB-AE113A178EBB")]
	public interface ImxEnumMenuCommand
	{
		[DispId(1)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		ImxEnumMenuCommand Clone();

		/// <summary>
		/// commandArray is marshaled as a VARIANT in both directions; pCeltFetched may be smaller
		/// than celt once the sequence runs out.
		/// </summary>
		[DispId(2)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void Next([In] uint celt, [Out][In][MarshalAs(UnmanagedType.Struct)] ref object commandArray, out uint pCeltFetched);

		[DispId(3)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void Reset();

		[DispId(4)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void Skip([In] uint celt);
	}
}
