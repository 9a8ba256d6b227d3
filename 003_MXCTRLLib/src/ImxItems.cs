/*
 * An imported dual COM collection that exposes only its enumerator, so callers iterate it with
 * foreach.
 */
using System.Collections;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MXCTRLLib
{
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	[Guid("AB6A03DD-9290-41C5-AE0B-226112FAC9B8")]
	public interface ImxItems : IEnumerable
	{
		/// <summary>
		/// The COM IEnumVARIANT from DISPID_NEWENUM is turned into a managed IEnumerator by the
		/// EnumeratorToEnumVariantMarshaler.
		/// </summary>
		[DispId(-4)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		[MethodImpl(MethodImplOptions.InternalCall)]
		new IEnumerator GetEnumerator();
	}
}
