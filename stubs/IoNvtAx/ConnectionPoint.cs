// Stand-in plumbing shared by the component stand-ins (IoNvtAx, PosDamAx): the one connection point
// of a stand-in object, advised by the project's event providers and sink helpers. Events are raised
// on the thread that created the object.
using System;
using System.Collections.Generic;
using System.Linq;
using System.Runtime.InteropServices.ComTypes;
using System.Threading;

namespace ComStandIn
{
    internal sealed class ConnectionPoint : IConnectionPoint
    {
        private readonly IConnectionPointContainer container;
        private readonly Guid iid;
        private readonly SynchronizationContext context = SynchronizationContext.Current;
        private readonly Dictionary<int, object> sinks = new Dictionary<int, object>();
        private int lastCookie;

        public ConnectionPoint(IConnectionPointContainer container, Type events)
        {
            this.container = container;
            iid = events.GUID;
        }

        // What the container's FindConnectionPoint answers
        public void Find(ref Guid riid, out IConnectionPoint ppCP)
        {
            if (riid != iid) throw new ArgumentException("no connection point for " + riid);
            ppCP = this;
        }

        public void Advise(object pUnkSink, out int pdwCookie)
        {
            lock (sinks)
            {
                pdwCookie = ++lastCookie;
                sinks[pdwCookie] = pUnkSink;
            }
        }

        public void Unadvise(int dwCookie)
        {
            lock (sinks) sinks.Remove(dwCookie);
        }

        // Unadvises the first sink helper whose delegate field holds the value: what the stand-ins'
        // event remove accessors do
        public void Unadvise<T>(Func<T, Delegate> field, Delegate value)
        {
            lock (sinks)
                foreach (var sink in sinks)
                    if (sink.Value is T && Equals(field((T)sink.Value), value))
                    {
                        sinks.Remove(sink.Key);
                        return;
                    }
        }

        public void GetConnectionInterface(out Guid pIID)
        {
            pIID = iid;
        }

        public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC)
        {
            ppCPC = container;
        }

        public void EnumConnections(out IEnumConnections ppEnum)
        {
            throw new NotImplementedException();
        }

        // Runs the action on the thread that created the object
        public void Post(Action action)
        {
            if (context != null) context.Post(_ => action(), null);
            else action();
        }

        // Calls every advised sink now
        public void Call<T>(Action<T> call)
        {
            object[] advised;
            lock (sinks) advised = sinks.Values.ToArray();
            foreach (T sink in advised) call(sink);
        }

        // Calls every advised sink on the thread that created the object
        public void Raise<T>(Action<T> call)
        {
            Post(() => Call(call));
        }
    }
}
