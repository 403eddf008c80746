// Stands in for the COM server behind 005_SQLDMO: a connectable object, as each of its coclasses
// is. It keeps one connection point, for the sink interface of its coclass, and raises that
// interface's events on every sink advised there.
using System;
using System.Collections.Generic;
using System.Runtime.InteropServices;

namespace SQLDMOServer
{
    class HostObject : UCOMIConnectionPointContainer
    {
        // CONNECT_E_NOCONNECTION: no such connection point, or no such cookie.
        internal const int NoConnection = unchecked((int) 0x80040200);

        readonly ConnectionPoint point;

        public HostObject(Type sink)
        {
            point = new ConnectionPoint(this, sink);
        }

        public void EnumConnectionPoints(out UCOMIEnumConnectionPoints ppEnum)
        {
            throw new NotSupportedException("The stand-in does not enumerate its connection points.");
        }

        public void FindConnectionPoint(ref Guid riid, out UCOMIConnectionPoint ppCP)
        {
            if (riid != point.Sink.GUID)
                throw new COMException("No connection point for " + riid, NoConnection);
            ppCP = point;
        }

        /// <summary>Calls the sink method of that name on each advised sink, in the order of their
        /// cookies, and returns what each returned.</summary>
        internal object[] Raise(string eventName, params object[] args)
        {
            var method = point.Sink.GetMethod(eventName);
            if (method == null)
                throw new ArgumentException(point.Sink.Name + " has no event " + eventName, "eventName");
            var results = new List<object>();
            foreach (var sink in point.Sinks())
                results.Add(method.Invoke(sink, args));
            return results.ToArray();
        }

        protected static NotSupportedException NotCarriedOut()
        {
            return new NotSupportedException("The stand-in does not carry out this member.");
        }
    }

    class ConnectionPoint : UCOMIConnectionPoint
    {
        readonly UCOMIConnectionPointContainer container;
        readonly SortedDictionary<int, object> sinks = new SortedDictionary<int, object>();
        int lastCookie;

        internal readonly Type Sink;

        internal ConnectionPoint(UCOMIConnectionPointContainer container, Type sink)
        {
            this.container = container;
            Sink = sink;
        }

        internal List<object> Sinks()
        {
            lock (sinks)
                return new List<object>(sinks.Values);
        }

        public void GetConnectionInterface(out Guid pIID)
        {
            pIID = Sink.GUID;
        }

        public void GetConnectionPointContainer(out UCOMIConnectionPointContainer ppCPC)
        {
            ppCPC = container;
        }

        public void Advise(object pUnkSink, out int pdwCookie)
        {
            lock (sinks)
            {
                pdwCookie = ++lastCookie;
                sinks.Add(pdwCookie, pUnkSink);
            }
        }

        public void Unadvise(int dwCookie)
        {
            lock (sinks)
                if (!sinks.Remove(dwCookie))
                    throw new COMException("No sink is advised with cookie " + dwCookie, HostObject.NoConnection);
        }

        public void EnumConnections(out UCOMIEnumConnections ppEnum)
        {
            throw new NotSupportedException("The stand-in does not enumerate its connections.");
        }
    }
}
