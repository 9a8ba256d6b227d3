// Usage: DorsaVia.Example.exe SOURCE STATUSBYTE MESSAGE
// Handles an I/O session's SRQ and Trace events through IIOEvents_Event, on the stand-in component.
using System;
using ComponentStandIn;
using DorsaVia;

class Program
{
	static void Main(string[] args)
	{
		var component = new StandInComponent();
		IIOEvents_Event session = component.Events<IIOEvents_Event>();
		int traceCalls = 0;
		IIOEvents_SRQEventHandler onSRQ = (source, statusByte) =>
			Console.WriteLine("SRQ handler: source {0}, status byte {1}", source, statusByte);
		IIOEvents_TraceEventHandler onTrace = (source, message) =>
		{
			traceCalls++;
			Console.WriteLine("Trace handler: source {0}, message {1}", source, message);
		};
		session.SRQ += onSRQ;
		session.Trace += onTrace;
		component.Raise(typeof(IIOEvents), "SRQ", args[0], byte.Parse(args[1]));
		component.Raise(typeof(IIOEvents), "Trace", args[0], args[2]);

		// The SRQ handler stays: the removal that empties the provider's list releases the
		// connection point with Marshal.ReleaseComObject, which only a real COM object passes.
		session.Trace -= onTrace;
		component.Raise(typeof(IIOEvents), "Trace", args[0], args[2]);
		Console.WriteLine("Trace raised again after removal: the handler was called {0} time(s) in all", traceCalls);
	}
}
