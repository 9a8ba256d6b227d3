// Usage: DATABASETREELib.Example.exe SERVERNAME OLDSERVERNAME
// Handles the tree control's New and Rename events through _DDatabaseTreeEvents_Event, on the
// stand-in component.
using System;
using ComponentStandIn;
using DATABASETREELib;

class Program
{
	static void Main(string[] args)
	{
		var component = new StandInComponent();
		_DDatabaseTreeEvents_Event tree = component.Events<_DDatabaseTreeEvents_Event>();
		int newCalls = 0;
		_DDatabaseTreeEvents_NewEventHandler onNew = serverName =>
		{
			newCalls++;
			Console.WriteLine("New handler: server {0}", serverName);
		};
		_DDatabaseTreeEvents_RenameEventHandler onRename = (serverName, oldServerName) =>
			Console.WriteLine("Rename handler: server {0}, formerly {1}", serverName, oldServerName);
		tree.New += onNew;
		tree.Rename += onRename;
		component.Raise(typeof(_DDatabaseTreeEvents), "New", args[0]);
		component.Raise(typeof(_DDatabaseTreeEvents), "Rename", args[0], args[1]);

		// The Rename handler stays: the removal that empties the provider's list releases the
		// connection point with Marshal.ReleaseComObject, which only a real COM object passes.
		tree.New -= onNew;
		component.Raise(typeof(_DDatabaseTreeEvents), "New", args[0]);
		Console.WriteLine("New raised again after removal: the handler was called {0} time(s) in all", newCalls);
	}
}
