// Usage: IBROWSEXLib.Example.exe RESULTKEY PARENTKEY ATTRIBNAME COUNT
// Handles the browser control's ElementSelected and ElementChildrenGet events through
// _DIBrowseXEvents_Event, on the stand-in component; the ElementChildrenGet handler answers
// COUNT children through the ref argument Count.
using System;
using ComponentStandIn;
using IBROWSEXLib;

class Program
{
	static void Main(string[] args)
	{
		var component = new StandInComponent();
		_DIBrowseXEvents_Event browser = component.Events<_DIBrowseXEvents_Event>();
		int selectedCalls = 0;
		_DIBrowseXEvents_ElementSelectedEventHandler onSelected = (ref object resultKey) =>
		{
			selectedCalls++;
			Console.WriteLine("ElementSelected handler: result key {0}", resultKey);
		};
		_DIBrowseXEvents_ElementChildrenGetEventHandler onChildrenGet = (ref object parentKey, ref object attribName, ref object index, ref object count) =>
		{
			Console.WriteLine("ElementChildrenGet handler: parent {0}, attribute {1}, index {2}, count {3}", parentKey, attribName, index, count);
			count = int.Parse(args[3]);
		};
		browser.ElementSelected += onSelected;
		browser.ElementChildrenGet += onChildrenGet;
		component.Raise(typeof(_DIBrowseXEvents), "ElementSelected", (object)args[0]);
		object[] back = component.Raise(typeof(_DIBrowseXEvents), "ElementChildrenGet", args[1], args[2], 0, 0);
		Console.WriteLine("Count came back to the control as {0}", back[3]);

		// The ElementChildrenGet handler stays: the removal that empties the provider's list
		// releases the connection point with Marshal.ReleaseComObject, which only a real COM
		// object passes.
		browser.ElementSelected -= onSelected;
		component.Raise(typeof(_DIBrowseXEvents), "ElementSelected", (object)args[0]);
		Console.WriteLine("ElementSelected raised again after removal: the handler was called {0} time(s) in all", selectedCalls);
	}
}
