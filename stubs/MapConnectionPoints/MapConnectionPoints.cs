// Stand-in for the map ActiveX control's connection points, which need COM and so cannot be
// had on this machine. One object is both the container and its single connection point, for
// the _DMapXEvents source interface: Advise hands out cookies, Unadvise forgets them, and Raise
// calls an event on every sink still advised, as the control would.
using System;
using System.Collections.Generic;
using System.Runtime.InteropServices;

namespace ZentaTix.StandIns
{
    public class MapConnectionPoints : UCOMIConnectionPointContainer, UCOMIConnectionPoint
    {
        private readonly Dictionary<int, _DMapXEvents> sinks = new Dictionary<int, _DMapXEvents>();
        private int lastCookie;

        /// <summary>The cookies of the sinks advised now.</summary>
        public ICollection<int> Cookies => sinks.Keys;

        /// <summary>Calls the event on every advised sink.</summary>
        public void Raise(Action<_DMapXEvents> call)
        {
            foreach (_DMapXEvents sink in new List<_DMapXEvents>(sinks.Values))
                call(sink);
        }

        public void FindConnectionPoint(ref Guid riid, out UCOMIConnectionPoint ppCP)
        {
            if (riid != typeof(_DMapXEvents).GUID)
                throw new COMException("No connection point for " + riid, unchecked((int)0x80040200)); // CONNECT_E_NOCONNECTION
            ppCP = this;
        }

        public void Advise(object pUnkSink, out int pdwCookie)
        {
            pdwCookie = ++lastCookie;
            sinks.Add(pdwCookie, (_DMapXEvents)pUnkSink);
        }

        public void Unadvise(int dwCookie)
        {
            if (!sinks.Remove(dwCookie))
                throw new COMException("Unknown cookie " + dwCookie, unchecked((int)0x80040200));
        }

        public void EnumConnectionPoints(out UCOMIEnumConnectionPoints ppEnum) => throw new NotSupportedException();
        public void GetConnectionInterface(out Guid pIID) => throw new NotSupportedException();
        public void GetConnectionPointContainer(out UCOMIConnectionPointContainer ppCPC) => throw new NotSupportedException();
        public void EnumConnections(out UCOMIEnumConnections ppEnum) => throw new NotSupportedException();
    }
}
