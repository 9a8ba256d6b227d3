using System;
using System.Collections.Generic;
using System.Linq;
using ComponentStandIn;
using DorsaVia;
using Xunit;

// A Trace handler stays advised in each test: the removal that empties the provider's list releases
// the connection point with Marshal.ReleaseComObject, which only a real COM object passes.
public class IIOEventsTests
{
	readonly StandInComponent component = new StandInComponent();
	readonly List<string> calls = new List<string>();

	/// <summary>
	/// Fires one SRQ and one Trace from the same source, so a single call reaches the SRQ handlers
	/// under test and the Trace handler too.
	/// </summary>
	void RaiseSRQAndTrace()
	{
		component.Raise(typeof(IIOEvents), "SRQ", "GPIB0::7", (byte)64);
		component.Raise(typeof(IIOEvents), "Trace", "GPIB0::7", "read");
	}

	[Fact]
	public void HandlerReceivesTheEventUntilRemoved()
	{
		IIOEvents_Event session = component.Events<IIOEvents_Event>();
		session.Trace += (source, message) => { };
		IIOEvents_ErrorEventHandler onError = (source, message, code, location) => calls.Add(string.Join("|", source, message, code, location));
		session.Error += onError;
		component.Raise(typeof(IIOEvents), "Error", "GPIB0::7", "timeout", -12, "Enter");
		session.Error -= onError;
		component.Raise(typeof(IIOEvents), "Error", "GPIB0::7", "timeout", -12, "Enter");
		// Only the raise before removal is recorded, with its four arguments joined, so -12
		// appears as text.
		Assert.Equal(new[] { "GPIB0::7|timeout|-12|Enter" }, calls);
	}

	[Fact]
	public void EachRemovalUnadvisesOneOfItsOwnHandlersAndDisposeTheRest()
	{
		IIOEvents_Event session = component.Events<IIOEvents_Event>();
		IIOEvents_SRQEventHandler twice = (source, statusByte) => calls.Add("twice");
		IIOEvents_SRQEventHandler once = (source, statusByte) => calls.Add("once");
		session.Trace += (source, message) => calls.Add("trace");
		session.SRQ += twice;
		session.SRQ += twice;
		session.SRQ += once;
		// twice was added two times, so this removal leaves one registration and the next raise
		// still calls it.
		session.SRQ -= twice;
		// A new lambda equals no added delegate, so this removal matches nothing.
		session.SRQ -= (source, statusByte) => calls.Add("never added");
		RaiseSRQAndTrace();
		Assert.Equal(new[] { "once", "trace", "twice" }, calls.OrderBy(call => call));
		calls.Clear();
		session.SRQ -= twice;
		session.SRQ -= once;
		RaiseSRQAndTrace();
		Assert.Equal(new[] { "trace" }, calls);
		calls.Clear();
		((IDisposable)session).Dispose();
		RaiseSRQAndTrace();
		Assert.Empty(calls);
	}
}
