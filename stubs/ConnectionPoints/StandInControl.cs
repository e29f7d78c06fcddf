// Stand-in for an ActiveX control's connection points, which the interop event providers talk to. There is
// no COM here, so no real control can be created: this object plays the control's part. It is a connection
// point container (through both the old UCOMI and the ComTypes interfaces, as the providers use both) that
// hands out one connection point per interface id; Advise keeps a sink and gives it a cookie, Unadvise drops
// it; and Sinks lets the control's side call the advised sinks of an interface id, as the control does when
// an event happens.
namespace ConnectionPoints
{
    using System;
    using System.Collections.Generic;
    using System.Runtime.InteropServices;
    using ComTypes = System.Runtime.InteropServices.ComTypes;

#pragma warning disable 618 // the UCOMI interfaces are obsolete, but the providers use them
    public sealed class StandInControl : UCOMIConnectionPointContainer, ComTypes.IConnectionPointContainer
    {
        private readonly Dictionary<Guid, ConnectionPoint> points = new Dictionary<Guid, ConnectionPoint>();

        /// <summary>The connection point of this interface id, made on the first request.</summary>
        private ConnectionPoint Point(Guid iid)
        {
            lock (points)
            {
                if (!points.TryGetValue(iid, out ConnectionPoint point))
                    points.Add(iid, point = new ConnectionPoint(this, iid));
                return point;
            }
        }

        /// <summary>The sinks now advised on this interface id, by cookie: what the control calls when an event happens.</summary>
        public IReadOnlyDictionary<int, object> Sinks(Guid iid) => Point(iid).Sinks;

        public void FindConnectionPoint(ref Guid riid, out UCOMIConnectionPoint ppCP) => ppCP = Point(riid);

        void ComTypes.IConnectionPointContainer.FindConnectionPoint(ref Guid riid, out ComTypes.IConnectionPoint ppCP) => ppCP = Point(riid);

        public void EnumConnectionPoints(out UCOMIEnumConnectionPoints ppEnum) => throw new NotSupportedException();

        void ComTypes.IConnectionPointContainer.EnumConnectionPoints(out ComTypes.IEnumConnectionPoints ppEnum) => throw new NotSupportedException();
    }

    public sealed class ConnectionPoint : UCOMIConnectionPoint, ComTypes.IConnectionPoint
    {
        private readonly StandInControl container;
        private readonly Guid iid;
        private readonly Dictionary<int, object> sinks = new Dictionary<int, object>();
        private int lastCookie;

        internal ConnectionPoint(StandInControl container, Guid iid)
        {
            this.container = container;
            this.iid = iid;
        }

        internal IReadOnlyDictionary<int, object> Sinks
        {
            get { lock (sinks) return new Dictionary<int, object>(sinks); }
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
            {
                // A real connection point answers CONNECT_E_NOCONNECTION for a cookie it does not hold.
                if (!sinks.Remove(dwCookie)) throw new COMException("No connection for this cookie.", unchecked((int)0x80040200));
            }
        }

        public void GetConnectionInterface(out Guid pIID) => pIID = iid;

        public void GetConnectionPointContainer(out UCOMIConnectionPointContainer ppCPC) => ppCPC = container;

        void ComTypes.IConnectionPoint.GetConnectionPointContainer(out ComTypes.IConnectionPointContainer ppCPC) => ppCPC = container;

        public void EnumConnections(out UCOMIEnumConnections ppEnum) => throw new NotSupportedException();

        void ComTypes.IConnectionPoint.EnumConnections(out ComTypes.IEnumConnections ppEnum) => throw new NotSupportedException();
    }
#pragma warning restore 618
}
