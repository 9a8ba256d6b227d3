// Usage: MXCTRLLib.Example.exe SELECTION
// The viewer has one event, SelectionChanged: two handlers take it through
// _ImxuViewerEvents_Event, on the stand-in component.
using System;
using ComponentStandIn;
using MXCTRLLib;

class Program
{
	static void Main(string[] args)
	{
		var component = new StandInComponent();
		_ImxuViewerEvents_Event viewer = component.Events<_ImxuViewerEvents_Event>();
		int firstCalls = 0;
		_ImxuViewerEvents_SelectionChangedEventHandler first = newSelection =>
		{
			firstCalls++;
			Console.WriteLine("First SelectionChanged handler: {0}", newSelection);
		};
		_ImxuViewerEvents_SelectionChangedEventHandler second = newSelection =>
			Console.WriteLine("Second SelectionChanged handler: {0}", newSelection);
		viewer.SelectionChanged += first;
		viewer.SelectionChanged += second;
		component.Raise(typeof(_ImxuViewerEvents), "SelectionChanged", args[0]);

		// The second handler stays: the removal that empties the provider's list releases the
		// connection point with Marshal.ReleaseComObject, which only a real COM object passes.
		viewer.SelectionChanged -= first;
		component.Raise(typeof(_ImxuViewerEvents), "SelectionChanged", args[0]);
		Console.WriteLine("Raised again after removal: the first handler was called {0} time(s) in all", firstCalls);
	}
}
