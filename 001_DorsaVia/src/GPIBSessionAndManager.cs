/*
 * Declares the imported COM interfaces for a GPIB instrument session and for an instrument
 * manager, so managed code can call an unmanaged implementation through runtime callable wrappers.
 * Neither interface has a managed body: each member is marked InternalCall and is dispatched by
 * the runtime. Because no member uses PreserveSig, a failing HRESULT from the COM side surfaces as
 * an exception, and each declared return value is the callee's retval. IIOManager hands out IIO
 * objects, which callers cast to IIOGPIB to reach the GPIB-specific members.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace DorsaVia
{
	/// <summary>
	/// Being dual and dispatchable, this interface can be called through its vtable or late-bound
	/// through IDispatch by DispId. The Guid is the interface ID that QueryInterface looks for, so
	/// it must match the registered type library.
	/// </summary>
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	[Guid("AFF8D8EF-CE0D-11D3-98BB-00108301CB39")]
	public interface IIOGPIB : IIO
	{
		/// <summary>
		/// For vtable calls the runtime assigns slots in declaration order and does not carry
		/// base-interface members into this vtable. Inserting, removing or reordering any member
		/// here shifts every later slot and makes calls land on the wrong native method.
		/// </summary>
		[DispId(1)]
		string ComponentManufacturer
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(1)]
			[return: MarshalAs(UnmanagedType.BStr)]
			get;
		}

		[DispId(2)]
		string ComponentDescription
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(2)]
			[return: MarshalAs(UnmanagedType.BStr)]
			get;
		}

		[DispId(3)]
		string ComponentVersion
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(3)]
			[return: MarshalAs(UnmanagedType.BStr)]
			get;
		}

		[DispId(4)]
		string ComponentProgID
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(4)]
			[return: MarshalAs(UnmanagedType.BStr)]
			get;
		}

		/// <summary>
		/// A property's getter and setter share one DispId and are told apart by invoke kind, so
		/// each accessor repeats its property's DispId.
		/// </summary>
		[DispId(5)]
		bool LogInterface
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(5)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(5)]
			[param: In]
			set;
		}

		[DispId(6)]
		string InstanceName
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(6)]
			[return: MarshalAs(UnmanagedType.BStr)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(6)]
			[param: In]
			[param: MarshalAs(UnmanagedType.BStr)]
			set;
		}

		/// <summary>
		/// FHidden only hides the member from type-library browsers; it stays callable both early
		/// and late bound.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(101)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		bool CanHandleConnectionName([In] [MarshalAs(UnmanagedType.BStr)] string ConnectionName);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(102)]
		void Clear();

		/// <summary>
		/// UnmanagedType.Struct marshals the object as a VARIANT. When a C# caller omits an
		/// Optional object argument, the compiler passes Type.Missing, which reaches the COM side
		/// as an unsupplied VARIANT.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(103)]
		void Connect([In] [MarshalAs(UnmanagedType.Struct)] [Optional] object ConnectionName);

		[DispId(104)]
		string ConnectionName
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(104)]
			[return: MarshalAs(UnmanagedType.BStr)]
			get;
		}

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(105)]
		void DeviceLock();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(106)]
		void DeviceUnlock();

		/// <summary>
		/// Result is a VARIANT passed by reference in both directions, so the caller's value goes
		/// in and the callee may replace it. Omitting Format from C# supplies "K" through
		/// DefaultParameterValue.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(107)]
		void Enter([In] [Out] [MarshalAs(UnmanagedType.Struct)] ref object Result, [In] [Optional] [MarshalAs(UnmanagedType.BStr)] [DefaultParameterValue("K")] string Format);

		/// <summary>
		/// DispId 501 sits among the 100-series members, but vtable position follows declaration
		/// order, not DispId, so this member keeps its place between Enter and Initialize for
		/// early-bound calls.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(501)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		void Find([In] [MarshalAs(UnmanagedType.BStr)] string Expression, out int Count, out Array Addresses);

		[DispId(109)]
		TallalorIOFileInit Initialize
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(109)]
			[return: MarshalAs(UnmanagedType.Interface)]
			get;
		}

		[DispId(110)]
		string IOType
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(110)]
			[return: MarshalAs(UnmanagedType.BStr)]
			get;
		}

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(111)]
		void Output([In] [MarshalAs(UnmanagedType.Struct)] object OutputString);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		[DispId(112)]
		TallalorReadObject Read();

		[DispId(113)]
		int BufferSize
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(113)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(113)]
			[param: In]
			set;
		}

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(114)]
		void ReadBytes([In] [Out] ref int Length, [In] [Out] ref Array Bytes);

		[DispId(115)]
		short ReadTerminator
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(115)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(115)]
			[param: In]
			set;
		}

		/// <summary>
		/// Query's DispId 120 is declared between 114 and 116. Late-bound callers are unaffected,
		/// but moving the declaration to sort by DispId would change its vtable slot.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		[DispId(120)]
		object Query([In] [MarshalAs(UnmanagedType.Struct)] object OutputString);

		[DispId(116)]
		int Timeout
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(116)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(116)]
			[param: In]
			set;
		}

		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		[DispId(117)]
		TallalorWriteObject Write();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(118)]
		void WriteBytes([In] int Length, [In] ref Array Data);

		[DispId(119)]
		short WriteTerminator
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(119)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(119)]
			[param: In]
			set;
		}

		[DispId(201)]
		bool ATN
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(201)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(201)]
			[param: In]
			set;
		}

		[DispId(202)]
		bool AutoCheckErrors
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(202)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(202)]
			[param: In]
			set;
		}

		[DispId(203)]
		short BoardNumber
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(203)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(203)]
			[param: In]
			set;
		}

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(204)]
		void BusTrigger([In] [Optional] [MarshalAs(UnmanagedType.Struct)] object Addresses);

		/// <summary>
		/// ComAliasName only records the type-library alias of the enum; the enums still marshal as
		/// their underlying integer values. SecondaryValue is an optional VARIANT, as in
		/// EnableInterrupt.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(205)]
		void DisableInterrupt([In] [ComAliasName("DorsaVia.IOEventMechanism")] IOEventMechanism Mechanism, [In] [ComAliasName("DorsaVia.GPIBInterrupt")] GPIBInterrupt Interrupt, [In] [Optional] [MarshalAs(UnmanagedType.Struct)] object SecondaryValue);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(206)]
		void DisableSRQ([ComAliasName("DorsaVia.IOEventMechanism")] IOEventMechanism Mechanism);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(207)]
		void DiscardInterrupts();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(208)]
		void DiscardSRQs();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(209)]
		void EnableInterrupt([In] [ComAliasName("DorsaVia.IOEventMechanism")] IOEventMechanism Mechanism, [In] [ComAliasName("DorsaVia.GPIBInterrupt")] GPIBInterrupt Interrupt, [In] [Optional] [MarshalAs(UnmanagedType.Struct)] object SecondaryValue);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(210)]
		void EnableSRQ([ComAliasName("DorsaVia.IOEventMechanism")] IOEventMechanism Mechanism);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(212)]
		void GPIBLock();

		/// <summary>
		/// DispId 228 appears between 212 and 213. The same rule holds: the slot comes from this
		/// declaration's position between GPIBLock and GPIBStatus.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(228)]
		void GPIBControl([In] int Request, [In] int Valuie);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(213)]
		int GPIBStatus([In] [ComAliasName("DorsaVia.GPIBIOStatus")] GPIBIOStatus Request);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(214)]
		void GPIBUnlock();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(215)]
		void Local();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(216)]
		void LocalLockOut();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(217)]
		void PassControl([In] int BusAddress);

		[DispId(218)]
		short PrimaryAddress
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(218)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(218)]
			[param: In]
			set;
		}

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(219)]
		void Remote();

		[DispId(220)]
		bool REN
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(220)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(220)]
			[param: In]
			set;
		}

		[DispId(221)]
		short SecondaryAddress
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(221)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(221)]
			[param: In]
			set;
		}

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(222)]
		void SendCommand([In] [MarshalAs(UnmanagedType.Struct)] object Command, [In] int Length);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(223)]
		byte SerialPoll();

		[DispId(224)]
		int T1Delay
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(224)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall)]
			[DispId(224)]
			[param: In]
			set;
		}

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(225)]
		void Trigger();

		/// <summary>
		/// Both outputs are written by the callee; SecondaryValue arrives as a VARIANT, so its
		/// runtime type depends on what the COM side stores.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(226)]
		void WaitOnInterrupt([In] int Timeout, [ComAliasName("DorsaVia.GPIBInterrupt")] [Out] out GPIBInterrupt Interrupt, [Out] [MarshalAs(UnmanagedType.Struct)] out object SecondaryValue);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(227)]
		byte WaitOnSRQ([In] int Timeout);
	}

	/// <summary>
	/// Dual and dispatchable like IIOGPIB, with the same rule that its two members' declaration
	/// order fixes their vtable slots.
	/// </summary>
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	[Guid("AFF8D8F8-CE0D-11D3-98BB-00108301CB39")]
	public interface IIOManager
	{
		/// <summary>
		/// The result is typed as the base IIO. Casting it to another imported interface such as
		/// IIOGPIB performs a QueryInterface, which throws InvalidCastException if the object does
		/// not support that interface.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		[DispId(801)]
		IIO ConnectToInstrument([In] [MarshalAs(UnmanagedType.BStr)] string IOAddress);

		/// <summary>
		/// The enumerator comes back as an out interface pointer rather than a return value, and
		/// the runtime wraps it in its own runtime callable wrapper.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(803)]
		void FindSpecifiedInstrumentsIEnum([In] [MarshalAs(UnmanagedType.BStr)] string Expression, [MarshalAs(UnmanagedType.Interface)] out IEnumIO ppIEnumIO);
	}
}
