// Stand-in for the COM component behind the four interop libraries (001 to 004); not part of
// them. Creating a COM class fails without COM, so this plays the component's connection points:
// the libraries' event providers advise their sink helpers on it, and it raises events through
// the advised sinks as the component would.
using System;
using System.Collections.Generic;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;

namespace ComponentStandIn
{
	public sealed class StandInComponent : IConnectionPointContainer
	{
		private readonly Dictionary<Guid, StandInConnectionPoint> points = new Dictionary<Guid, StandInConnectionPoint>();

		/// <summary>
		/// Does the runtime's part for an X_Event interface: reads its ComEventInterfaceAttribute and
		/// creates that event provider on this component.
		/// </summary>
		public T Events<T>()
		{
			var eventInterface = (ComEventInterfaceAttribute)Attribute.GetCustomAttribute(typeof(T), typeof(ComEventInterfaceAttribute));
			return (T)Activator.CreateInstance(eventInterface.EventProvider, BindingFlags.Instance | BindingFlags.Public | BindingFlags.NonPublic, null, new object[] { this }, null);
		}

		/// <summary>
		/// Calls the source interface's method on every sink advised for that interface, and hands
		/// back the arguments as the handlers left them (ref arguments carry their new values).
		/// </summary>
		public object[] Raise(Type source, string name, params object[] args)
		{
			MethodInfo method = source.GetMethod(name);
			StandInConnectionPoint point;
			if (points.TryGetValue(source.GUID, out point))
			{
				foreach (object sink in new List<object>(point.Sinks.Values))
				{
					method.Invoke(sink, args);
				}
			}
			return args;
		}

		public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP)
		{
			StandInConnectionPoint point;
			if (!points.TryGetValue(riid, out point))
			{
				point = new StandInConnectionPoint();
				points.Add(riid, point);
			}
			ppCP = point;
		}

		public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum)
		{
			throw new NotSupportedException();
		}
	}

	internal sealed class StandInConnectionPoint : IConnectionPoint
	{
		internal readonly Dictionary<int, object> Sinks = new Dictionary<int, object>();

		private int lastCookie;

		public void Advise(object pUnkSink, out int pdwCookie)
		{
			pdwCookie = ++lastCookie;
			Sinks.Add(pdwCookie, pUnkSink);
		}

		/// <summary>
		/// A cookie that is not advised fails, as CONNECT_E_NOCONNECTION does.
		/// </summary>
		public void Unadvise(int dwCookie)
		{
			if (!Sinks.Remove(dwCookie))
			{
				throw new COMException("No connection for this cookie.", unchecked((int)0x80040200));
			}
		}

		public void GetConnectionInterface(out Guid pIID)
		{
			throw new NotSupportedException();
		}

		public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC)
		{
			throw new NotSupportedException();
		}

		public void EnumConnections(out IEnumConnections ppEnum)
		{
			throw new NotSupportedException();
		}
	}
}
