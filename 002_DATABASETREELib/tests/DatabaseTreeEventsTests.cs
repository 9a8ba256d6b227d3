using System;
using System.Collections.Generic;
using System.Linq;
using ComponentStandIn;
using DATABASETREELib;
using Xunit;

// A Delete handler stays advised in each test: the removal that empties the provider's list
// releases the connection point with Marshal.ReleaseComObject, which only a real COM object passes.
public class DatabaseTreeEventsTests
{
	readonly StandInComponent component = new StandInComponent();
	readonly List<string> calls = new List<string>();

	/// <summary>
	/// New and Delete each take just the server name, so one helper reaches both the New handlers
	/// under test and the Delete handler.
	/// </summary>
	void RaiseNewAndDelete()
	{
		component.Raise(typeof(_DDatabaseTreeEvents), "New", "SALES01");
		component.Raise(typeof(_DDatabaseTreeEvents), "Delete", "SALES01");
	}

	[Fact]
	public void HandlerReceivesTheEventUntilRemoved()
	{
		_DDatabaseTreeEvents_Event tree = component.Events<_DDatabaseTreeEvents_Event>();
		tree.Delete += serverName => { };
		_DDatabaseTreeEvents_RenameEventHandler onRename = (serverName, oldServerName) => calls.Add(serverName + "|" + oldServerName);
		tree.Rename += onRename;
		component.Raise(typeof(_DDatabaseTreeEvents), "Rename", "SALES01", "SALES00");
		tree.Rename -= onRename;
		component.Raise(typeof(_DDatabaseTreeEvents), "Rename", "SALES01", "SALES00");
		// There is one record, from the first raise: after removal the second Rename reaches no
		// handler.
		Assert.Equal(new[] { "SALES01|SALES00" }, calls);
	}

	[Fact]
	public void EachRemovalUnadvisesOneOfItsOwnHandlersAndDisposeTheRest()
	{
		_DDatabaseTreeEvents_Event tree = component.Events<_DDatabaseTreeEvents_Event>();
		_DDatabaseTreeEvents_NewEventHandler twice = serverName => calls.Add("twice");
		_DDatabaseTreeEvents_NewEventHandler once = serverName => calls.Add("once");
		tree.Delete += serverName => calls.Add("delete");
		tree.New += twice;
		tree.New += twice;
		tree.New += once;
		tree.New -= twice;
		tree.New -= serverName => calls.Add("never added");
		RaiseNewAndDelete();
		// Sorting lets the assert hold whatever order the handlers run in. twice appears once
		// because one of its two registrations is left.
		Assert.Equal(new[] { "delete", "once", "twice" }, calls.OrderBy(call => call));
		calls.Clear();
		tree.New -= twice;
		tree.New -= once;
		RaiseNewAndDelete();
		Assert.Equal(new[] { "delete" }, calls);
		calls.Clear();
		((IDisposable)tree).Dispose();
		// Dispose removed the Delete handler too, so this raise records nothing.
		RaiseNewAndDelete();
		Assert.Empty(calls);
	}
}
