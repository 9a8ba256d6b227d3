using System.Runtime.InteropServices;

namespace MXCTRLLib
{
	/// <summary>
	/// The attribute object that ImxItem.GetAttribute returns. No member of it is called, so none is
	/// declared. No file gives its IID: this Guid is a new one, not the type library's.
	/// </summary>
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	[Guid("EC069343-DFDD-4535-A05A-034FAF35C2C9")]
	public interface ImxItemAttribute
	{
	}
}
