/*
 * An imported dual COM collection that is enumerable from C# through the standard DISPID_NEWENUM
 * member.
 */
using System.Collections;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MXCTRLLib
{
	[ComImport]
	[Guid("06E38D84-3B2C-4D53-98EB-80CD6CDD0389")]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	public interface ImxMenuCommands : IEnumerable
	{
		/// <summary>
		/// The custom marshaler converts the returned IEnumVARIANT into an IEnumerator, so foreach
		/// works with no manual Next calls.
		/// </summary>
		[DispId(-4)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		[MethodImpl(MethodImplOptions.InternalCall)]
		new IEnumerator GetEnumerator();
	}
}
