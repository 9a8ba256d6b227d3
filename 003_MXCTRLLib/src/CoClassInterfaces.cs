/*
 * Gives each of nine classes an interface type that code can declare and construct with new. None
 * of these interfaces adds a member, so every call goes through the interface it extends.
 */
using System.Runtime.InteropServices;

namespace MXCTRLLib
{
	/// <summary>
	/// Coclass interfaces: each carries the Guid of its class's first interface and names the class
	/// that new creates.
	/// </summary>
	[ComImport]
	[Guid("9F4BA45A-93B8-49CC-B5B9-1D33243EE840")]
	[CoClass(typeof(MxuViewerClass))]
	public interface MxuViewer : ImxuViewer
	{
	}

	/// <summary>
	/// A cast to mxConfiguration queries for this Guid, so it must stay equal to
	/// ImxConfiguration's.
	/// </summary>
	[ComImport]
	[Guid("6209381C-5EC1-4CB2-8A73-51D80878D4E0")]
	[CoClass(typeof(mxConfigurationClass))]
	public interface mxConfiguration : ImxConfiguration
	{
	}

	[ComImport]
	[Guid("AB6A03DD-9290-41C5-AE0B-226112FAC9B8")]
	[CoClass(typeof(mxItemsClass))]
	public interface mxItems : ImxItems
	{
	}

	[ComImport]
	[Guid("377760B8-4925-49BB-A938-01AFDE84542D")]
	[CoClass(typeof(mxItemClass))]
	public interface mxItem : ImxItem
	{
	}

	[ComImport]
	[Guid("FF0241C2-5DAC-4114-97BE-E407176BBACF")]
	[CoClass(typeof(mxItemAttributesClass))]
	public interface mxItemAttributes : ImxItemAttributes
	{
	}

	[ComImport]
	[Guid("06E38D84-3B2C-4D53-98EB-80CD6CDD0389")]
	[CoClass(typeof(mxMenuCommandsClass))]
	public interface mxMenuCommands : ImxMenuCommands
	{
	}

	[ComImport]
	[Guid("8A1ADCE5-A7A7-4E27-BF4B-EDCC284D9AE6")]
	[CoClass(typeof(mxMenuCommandClass))]
	public interface mxMenuCommand : ImxMenuCommand
	{
	}

	[ComImport]
	[Guid("736AC296-28FA-460B-9F8E-B78EA794F508")]
	[CoClass(typeof(mxNIIMsClass))]
	public interface mxNIIMs : ImxNIIMs
	{
	}

	/// <summary>
	/// new mxNIIM() creates an mxNIIMClass and hands it back typed as this interface.
	/// </summary>
	[ComImport]
	[Guid("D723F6C5-A009-498A-8107-F90B38C1D377")]
	[CoClass(typeof(mxNIIMClass))]
	public interface mxNIIM : ImxNIIM
	{
	}
}
