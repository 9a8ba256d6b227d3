/*
 * An imported dual COM interface for a single item. It reaches child collections, attribute
 * collections and menu-command collections, and it reads or writes individual attributes by
 * integer id. Commit is a separate call from SetAttributeValue, so writes and commits are distinct
 * steps on the COM side. Optional parent arguments default to 0.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MXCTRLLib
{
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	[Guid("377760B8-4925-49BB-A938-01AFDE84542D")]
	public interface ImxItem
	{
		[DispId(1)]
		[return: MarshalAs(UnmanagedType.Interface)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		mxItems EnumItemChildren([In][MarshalAs(UnmanagedType.BStr)] string filter);

		[DispId(2)]
		[return: MarshalAs(UnmanagedType.Interface)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		mxItemAttributes EnumItemAttributes();

		[DispId(3)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void Commit();

		[DispId(4)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void PropertyPage([In] int parent = 0);

		/// <summary>
		/// Returns an attribute interface for the id, whereas GetAttributeValue returns only the
		/// value, marshaled as a VARIANT into an object.
		/// </summary>
		[DispId(7)]
		[return: MarshalAs(UnmanagedType.Interface)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		ImxItemAttribute GetAttribute([In] int AttributeID);

		[DispId(8)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void ItemView([In] int parent = 0);

		[DispId(9)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void Menu([In] int parent = 0);

		[DispId(10)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		object GetAttributeValue([In] int AttributeID);

		/// <summary>
		/// newVal crosses as a VARIANT, so its boxed .NET type decides which VARIANT type the COM
		/// object receives.
		/// </summary>
		[DispId(11)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void SetAttributeValue([In] int AttributeID, [In][MarshalAs(UnmanagedType.Struct)] object newVal);

		[DispId(12)]
		[return: MarshalAs(UnmanagedType.Interface)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		mxMenuCommands EnumMenuCommands();

		/// <summary>
		/// Selects the command by integer id, while InvokeCommandByGUID takes a string id plus an
		/// index.
		/// </summary>
		[DispId(13)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void InvokeCommand([In] int commandID, [In] int parent = 0);

		[DispId(15)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void InvokeCommandByGUID([In][MarshalAs(UnmanagedType.BStr)] string cmdId, [In] int index = 0, [In] int parent = 0);
	}
}
