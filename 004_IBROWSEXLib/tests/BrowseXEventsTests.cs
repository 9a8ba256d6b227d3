/*
 * Checks that handlers added through the BrowseX event interface receive events raised on the
 * component, that ref arguments come back changed, and that removals and disposal stop delivery.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using ComponentStandIn;
using IBROWSEXLib;
using Xunit;

// A HelpClicked handler stays advised in each test: the removal that empties the provider's list
// releases the connection point with Marshal.ReleaseComObject, which only a real COM object passes.
public class BrowseXEventsTests
{
	/// <summary>
	/// xUnit builds a new test class instance for each test, so every test starts with an empty
	/// component and call list.
	/// </summary>
	readonly StandInComponent component = new StandInComponent();
	readonly List<string> calls = new List<string>();

	void RaiseMarkedAndHelpClicked()
	{
		component.Raise(typeof(_DIBrowseXEvents), "ElementMarked", (object)"KEY42");
		component.Raise(typeof(_DIBrowseXEvents), "HelpClicked", (object)17);
	}

	[Fact]
	public void HandlerReceivesTheEventAndAnswersThroughCountUntilRemoved()
	{
		_DIBrowseXEvents_Event browser = component.Events<_DIBrowseXEvents_Event>();
		browser.HelpClicked += (ref object helpID) => { };
		_DIBrowseXEvents_ElementChildrenGetEventHandler onChildrenGet = (ref object parentKey, ref object attribName, ref object index, ref object count) =>
		{
			calls.Add(string.Join("|", parentKey, attribName, index, count));
			// count is a ref argument, so Raise hands back 3 in slot 3 of its array.
			count = 3;
		};
		browser.ElementChildrenGet += onChildrenGet;
		object[] back = component.Raise(typeof(_DIBrowseXEvents), "ElementChildrenGet", "ROOT1", "Children", 0, 0);
		Assert.Equal(3, back[3]);
		browser.ElementChildrenGet -= onChildrenGet;
		back = component.Raise(typeof(_DIBrowseXEvents), "ElementChildrenGet", "ROOT1", "Children", 0, 0);
		// With no handler left, count keeps the 0 it was raised with, and calls still holds only
		// the first call.
		Assert.Equal(0, back[3]);
		Assert.Equal(new[] { "ROOT1|Children|0|0" }, calls);
	}

	[Fact]
	public void EachRemovalUnadvisesOneOfItsOwnHandlersAndDisposeTheRest()
	{
		_DIBrowseXEvents_Event browser = component.Events<_DIBrowseXEvents_Event>();
		_DIBrowseXEvents_ElementMarkedEventHandler twice = (ref object resultKey) => calls.Add("twice");
		_DIBrowseXEvents_ElementMarkedEventHandler once = (ref object resultKey) => calls.Add("once");
		browser.HelpClicked += (ref object helpID) => calls.Add("help");
		browser.ElementMarked += twice;
		// Adding twice twice and removing it once at 51 leaves one twice handler, so one raise
		// gives "once" and "twice" a single time each.
		browser.ElementMarked += twice;
		browser.ElementMarked += once;
		browser.ElementMarked -= twice;
		// Removing a lambda that was never added changes nothing.
		browser.ElementMarked -= (ref object resultKey) => calls.Add("never added");
		RaiseMarkedAndHelpClicked();
		// Sorted, because the order in which the sinks are called is not asserted.
		Assert.Equal(new[] { "help", "once", "twice" }, calls.OrderBy(call => call));
		calls.Clear();
		browser.ElementMarked -= twice;
		browser.ElementMarked -= once;
		RaiseMarkedAndHelpClicked();
		Assert.Equal(new[] { "help" }, calls);
		calls.Clear();
		((IDisposable)browser).Dispose();
		// After Dispose, even the HelpClicked handler receives nothing.
		RaiseMarkedAndHelpClicked();
		Assert.Empty(calls);
	}
}
