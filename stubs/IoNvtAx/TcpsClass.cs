// Stand-in for the TCP setup component (TcpsClass of IoNvtAx): Open connects to IP on the device's
// TCP setup port, the environment variable TCPS_PORT (default 9999), and reports it through ITcpsEvents.
using System;
using System.Net.Sockets;
using System.Runtime.InteropServices.ComTypes;
using System.Threading;
using ComStandIn;

namespace IoNvtAx
{
    public class TcpsClass : Tcps, IConnectionPointContainer
    {
        private readonly ConnectionPoint events;
        private readonly ITcpsEvents_EventProvider provider;
        private TcpClient client;

        public TcpsClass()
        {
            events = new ConnectionPoint(this, typeof(ITcpsEvents));
            provider = new ITcpsEvents_EventProvider(this);
        }

        public string IP { get; set; }

        public event ITcpsEvents_OnStatusEventHandler OnStatus { add { provider.add_OnStatus(value); } remove { provider.remove_OnStatus(value); } }
        public event ITcpsEvents_OnErrorEventHandler OnError { add { provider.add_OnError(value); } remove { provider.remove_OnError(value); } }
        public event ITcpsEvents_OnWriteEventHandler OnWrite { add { provider.add_OnWrite(value); } remove { provider.remove_OnWrite(value); } }
        public event ITcpsEvents_OnReadEventHandler OnRead { add { provider.add_OnRead(value); } remove { provider.remove_OnRead(value); } }
        public event ITcpsEvents_OnCmdEventHandler OnCmd { add { provider.add_OnCmd(value); } remove { provider.remove_OnCmd(value); } }

        /// <summary>
        /// EnumConnectionPoints throws NotImplementedException in this stub. A COM connection point
        /// container is expected to return an enumerator over its connection points.
        /// </summary>
        public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum)
        {
            throw new NotImplementedException();
        }

        /// <summary>
        /// If the IID is not ITcpsEvents, this stub throws ArgumentException, where a COM container
        /// would return CONNECT_E_NOCONNECTION.
        /// </summary>
        public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP)
        {
            events.Find(ref riid, out ppCP);
        }

        public int Open()
        {
            string ip = IP;
            string setting = Environment.GetEnvironmentVariable("TCPS_PORT");
            int port = string.IsNullOrEmpty(setting) ? 9999 : int.Parse(setting);
            new Thread(() =>
            {
                var connection = new TcpClient();
                try
                {
                    connection.Connect(ip, port);
                    events.Post(() =>
                    {
                        client = connection;
                        events.Call<ITcpsEvents>(sink => sink.OnStatus(TcpsStatusEventT.TCPS_STATUS_EVENT_OPEN));
                    });
                }
                catch (Exception e)
                {
                    connection.Close();
                    int code = e is SocketException ? (int)((SocketException)e).SocketErrorCode : 0;
                    events.Raise<ITcpsEvents>(sink => sink.OnError(TcpsErrorT.TCPS_ERROR_OPEN, code, e.Message));
                }
            }) { IsBackground = true }.Start();
            return 0;
        }

        public int Close()
        {
            if (client == null) return 1;
            client.Close();
            client = null;
            events.Raise<ITcpsEvents>(sink => sink.OnStatus(TcpsStatusEventT.TCPS_STATUS_EVENT_CLOSE));
            return 0;
        }

        public TcpsStatusT GetStatus()
        {
            return client == null ? TcpsStatusT.TCPS_STATUS_CLOSE : TcpsStatusT.TCPS_STATUS_OPEN;
        }

        public void GetLastError(out int ASdkCode, out int ASysCode, out string ASdkDesc, out string ASysDesc, int AGlobal) { throw new NotImplementedException(); }
        public int GetConfig(out string AMAC, out string AIP, out string ARemoteIP, out TcpsConfigT AConfig) { throw new NotImplementedException(); }
        public int Read() { throw new NotImplementedException(); }
        public int Write(string AIP, string ARemoteIP, ref TcpsConfigT AConfig, int AReset) { throw new NotImplementedException(); }
        public int ResetDevice() { throw new NotImplementedException(); }
        public void ClrConfig(ref TcpsConfigT AConfig) { throw new NotImplementedException(); }
    }
}
