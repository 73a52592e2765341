// STAND-IN: not Microsoft's DBGrid ActiveX control, which can't be had here. A plain replacement
// that AxDBGrid creates where COM is missing (it carries the CLSID AxDBGrid names): it takes one
// sink on its connection point for the grid's events and, when told to raise an event, calls
// that sink.
using System;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;

namespace MSDBGrid.StandIn
{
    [Guid("2C3E90E3-64DD-4DCF-98A9-D40ACF61F2B7")]
    public class DBGrid : IConnectionPointContainer, IConnectionPoint
    {
        private DBGridEvents sink;

        public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP)
        {
            ppCP = riid == typeof(DBGridEvents).GUID ? this : null;
        }

        public void GetConnectionInterface(out Guid pIID)
        {
            pIID = typeof(DBGridEvents).GUID;
        }

        public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC)
        {
            ppCPC = this;
        }

        public void Advise(object pUnkSink, out int pdwCookie)
        {
            sink = (DBGridEvents)pUnkSink;
            pdwCookie = 1;
        }

        public void Unadvise(int dwCookie)
        {
            sink = null;
        }

        public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum)
        {
            throw new NotImplementedException();
        }

        public void EnumConnections(out IEnumConnections ppEnum)
        {
            throw new NotImplementedException();
        }

        /// <summary>
        /// Raises the event named (a DBGridEvents method) to the connected sink; the arguments it
        /// takes by reference come back as the handlers left them.
        /// </summary>
        public object[] Raise(string eventName, params object[] args)
        {
            typeof(DBGridEvents).GetMethod(eventName).Invoke(sink, args);
            return args;
        }
    }
}
