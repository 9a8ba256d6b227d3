/*
 * An imported dual COM interface that moves its state to and from a BSTR string through two
 * dispatch methods.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MXCTRLLib
{
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	[Guid("D723F6C5-A009-498A-8107-F90B38C1D377")]
	public interface ImxNIIM
	{
		/// <summary>
		/// Declared on the interface with DispId 5, so it is a COM method returning a BSTR.
		/// </summary>
		[DispId(5)]
		[return: MarshalAs(UnmanagedType.BStr)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		string ToString();

		[DispId(6)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void FromString([In][MarshalAs(UnmanagedType.BStr)] string pVal);
	}
}
