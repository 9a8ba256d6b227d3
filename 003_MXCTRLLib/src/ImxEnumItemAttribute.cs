/*
 * An imported dual COM enumerator with Clone, Next, Reset and Skip, working over the same VARIANT
 * array convention as the item enumerator.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MXCTRLLib
{
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	[Guid("8F0FD9CF-7B02-410F-A90A-04FC214EA95E")]
	public interface ImxEnumItemAttribute
	{
		[DispId(1)]
		[return: MarshalAs(UnmanagedType.Interface)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		ImxEnumItemAttribute Clone();

		/// <summary>
		/// Unlike the item enumerator, this Next returns the fetched count directly instead of
		/// through an out parameter.
		/// </summary>
		[DispId(2)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		uint Next([In] uint celt, [In][Out][MarshalAs(UnmanagedType.Struct)] ref object itemAttribArray);

		[DispId(3)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void Reset();

		[DispId(4)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void Skip([In] uint celt);
	}
}
