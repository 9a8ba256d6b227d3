/*
 * An imported dual COM interface whose only member, Invoke, has dispatch id 3 and takes no
 * arguments.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MXCTRLLib
{
	[ComImport]
	[Guid("8A1ADCE5-A7A7-4E27-BF4B-EDCC284D9AE6")]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	public interface ImxMenuCommand
	{
		[DispId(3)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void Invoke();
	}
}
