using System;
using System.Collections.Generic;
using System.Linq;
using ComponentStandIn;
using MXCTRLLib;
using Xunit;

// The viewer has one event. A second SelectionChanged handler stays advised in each test: the
// removal that empties the provider's list releases the connection point with
// Marshal.ReleaseComObject, which only a real COM object passes.
public class MxuViewerEventsTests
{
	readonly StandInComponent component = new StandInComponent();
	readonly List<string> calls = new List<string>();

	void RaiseSelectionChanged()
	{
		component.Raise(typeof(_ImxuViewerEvents), "SelectionChanged", "Devices/PXI1Slot2");
	}

	[Fact]
	public void HandlerReceivesTheEventUntilRemoved()
	{
		_ImxuViewerEvents_Event viewer = component.Events<_ImxuViewerEvents_Event>();
		viewer.SelectionChanged += newSelection => { };
		// Held in a variable because removal needs this same delegate instance, and a new lambda
		// would not match.
		_ImxuViewerEvents_SelectionChangedEventHandler onSelectionChanged = newSelection => calls.Add(newSelection);
		viewer.SelectionChanged += onSelectionChanged;
		RaiseSelectionChanged();
		viewer.SelectionChanged -= onSelectionChanged;
		RaiseSelectionChanged();
		Assert.Equal(new[] { "Devices/PXI1Slot2" }, calls);
	}

	[Fact]
	public void EachRemovalUnadvisesOneOfItsOwnHandlersAndDisposeTheRest()
	{
		_ImxuViewerEvents_Event viewer = component.Events<_ImxuViewerEvents_Event>();
		_ImxuViewerEvents_SelectionChangedEventHandler twice = newSelection => calls.Add("twice");
		_ImxuViewerEvents_SelectionChangedEventHandler once = newSelection => calls.Add("once");
		viewer.SelectionChanged += newSelection => calls.Add("kept");
		viewer.SelectionChanged += twice;
		viewer.SelectionChanged += twice;
		viewer.SelectionChanged += once;
		// Adding twice registers two copies, and one removal drops only one, so the raise below
		// still reaches twice once.
		viewer.SelectionChanged -= twice;
		// A fresh lambda equals no added handler, so this removal changes nothing.
		viewer.SelectionChanged -= newSelection => calls.Add("never added");
		RaiseSelectionChanged();
		// Sorted because the test asserts which handlers ran, not the order they ran in.
		Assert.Equal(new[] { "kept", "once", "twice" }, calls.OrderBy(call => call));
		calls.Clear();
		viewer.SelectionChanged -= twice;
		viewer.SelectionChanged -= once;
		RaiseSelectionChanged();
		Assert.Equal(new[] { "kept" }, calls);
		calls.Clear();
		((IDisposable)viewer).Dispose();
		// After Dispose, even the handler that was never removed is not called.
		RaiseSelectionChanged();
		Assert.Empty(calls);
	}
}
