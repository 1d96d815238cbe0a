// Stand-in for the download component (PsDowlClass of IoNvtAx): downloads a buffer device's data as a
// client, or receives it as a server, with the device stand-in's protocol (stubs/device/BufferDevice.cs),
// and reports through IPsDowlEvents on the thread that created it.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Runtime.InteropServices.ComTypes;
using System.Text;
using System.Threading;
using ComStandIn;

namespace IoNvtAx
{
    public class PsDowlClass : PsDowl, IConnectionPointContainer
    {
        private readonly ConnectionPoint events;
        private PsDowlStatusT status = PsDowlStatusT.PSDOWL_STATUS_CLOSE;
        private TcpClient client;
        private TcpListener listener;
        private readonly List<byte> received = new List<byte>();

        public PsDowlClass()
        {
            events = new ConnectionPoint(this, typeof(IPsDowlEvents));
        }

        public string IP { get; set; }
        public int Port { get; set; }
        public int Tea { get; set; }
        public string TeaKeys { get; set; }
        public int Server { get; set; }
        public int Nvt { get; set; }
        public PsDowlModeT Mode { get; set; }

        private void Advise(IPsDowlEvents_SinkHelper sink)
        {
            events.Advise(sink, out sink.m_dwCookie);
        }

        public event IPsDowlEvents_OnStatusEventHandler OnStatus
        {
            add { Advise(new IPsDowlEvents_SinkHelper { m_OnStatusDelegate = value }); }
            remove { events.Unadvise<IPsDowlEvents_SinkHelper>(sink => sink.m_OnStatusDelegate, value); }
        }

        public event IPsDowlEvents_OnReceiveEventHandler OnReceive
        {
            add { Advise(new IPsDowlEvents_SinkHelper { m_OnReceiveDelegate = value }); }
            remove { events.Unadvise<IPsDowlEvents_SinkHelper>(sink => sink.m_OnReceiveDelegate, value); }
        }

        public event IPsDowlEvents_OnAutoDetectEventHandler OnAutoDetect
        {
            add { Advise(new IPsDowlEvents_SinkHelper { m_OnAutoDetectDelegate = value }); }
            remove { events.Unadvise<IPsDowlEvents_SinkHelper>(sink => sink.m_OnAutoDetectDelegate, value); }
        }

        public event IPsDowlEvents_OnDisconnectEventHandler OnDisconnect
        {
            add { Advise(new IPsDowlEvents_SinkHelper { m_OnDisconnectDelegate = value }); }
            remove { events.Unadvise<IPsDowlEvents_SinkHelper>(sink => sink.m_OnDisconnectDelegate, value); }
        }

        public event IPsDowlEvents_OnErrorEventHandler OnError
        {
            add { Advise(new IPsDowlEvents_SinkHelper { m_OnErrorDelegate = value }); }
            remove { events.Unadvise<IPsDowlEvents_SinkHelper>(sink => sink.m_OnErrorDelegate, value); }
        }

        /// <summary>
        /// In this stub, EnumConnectionPoints always throws NotImplementedException. A COM
        /// connection point container is expected to return an enumerator over its connection
        /// points, so callers that list the events that way get no result here.
        /// </summary>
        public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum)
        {
            throw new NotImplementedException();
        }

        /// <summary>
        /// If the IID is not IPsDowlEvents, this stub throws ArgumentException. A COM container
        /// answers that case with the CONNECT_E_NOCONNECTION result instead.
        /// </summary>
        public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP)
        {
            events.Find(ref riid, out ppCP);
        }

        // Takes the new status on the creating thread, then calls the sinks
        private void Raise(PsDowlStatusT newStatus, Action<IPsDowlEvents> call)
        {
            events.Post(() =>
            {
                status = newStatus;
                events.Call(call);
            });
        }

        private void Error(PsDowlStatusT newStatus, PsDowlErrorT code, Exception e)
        {
            int sdkCode = e is SocketException ? (int)((SocketException)e).SocketErrorCode : 0;
            Raise(newStatus, sink => sink.OnError(code, sdkCode, e.Message));
        }

        public int Get()
        {
            string request = Mode == PsDowlModeT.PSDOWL_MODE_AUTO ? "AUTO" : Mode == PsDowlModeT.PSDOWL_MODE_REPBUF ? "GET REPBUF" : "GET RAW";
            return Download(request, PsDowlStatusT.PSDOWL_STATUS_DOWNLOAD);
        }

        public int GetAll()
        {
            return Download("GETALL", PsDowlStatusT.PSDOWL_STATUS_DOWNLOAD_ALL);
        }

        public int Delete()
        {
            return Download("DELETE", PsDowlStatusT.PSDOWL_STATUS_DELETE);
        }

        // A client session: connects, logs in, sends the request and takes the data until END
        private int Download(string request, PsDowlStatusT session)
        {
            if (status != PsDowlStatusT.PSDOWL_STATUS_CLOSE) return 1;
            string ip = IP, keys = TeaKeys;
            // Autodetect finds out by itself whether the device wants a TEA login, and answers it with the keys
            int port = Port, tea = Mode == PsDowlModeT.PSDOWL_MODE_AUTO ? 1 : Tea;
            var connection = new TcpClient();
            client = connection;
            status = PsDowlStatusT.PSDOWL_STATUS_CONNECTING;
            events.Raise<IPsDowlEvents>(sink => sink.OnStatus(ip, port, PsDowlStatusT.PSDOWL_STATUS_CONNECTING));
            new Thread(() =>
            {
                StreamReader reader;
                StreamWriter writer;
                try
                {
                    connection.Connect(ip, port);
                    reader = new StreamReader(connection.GetStream(), Encoding.UTF8);
                    writer = new StreamWriter(connection.GetStream(), new UTF8Encoding(false)) { AutoFlush = true, NewLine = "\n" };
                    if (!ComStandIn.Tea.Login(reader, writer, tea, keys))
                    {
                        connection.Close();
                        Error(PsDowlStatusT.PSDOWL_STATUS_CLOSE, PsDowlErrorT.PSDOWL_ERROR_TEA_AUTH, new IOException("TEA authorization failed"));
                        return;
                    }
                }
                catch (Exception e)
                {
                    connection.Close();
                    Error(PsDowlStatusT.PSDOWL_STATUS_CLOSE, PsDowlErrorT.PSDOWL_ERROR_CONNECT, e);
                    return;
                }
                Raise(session, sink => sink.OnStatus(ip, port, session));
                bool ready = false;
                try
                {
                    writer.WriteLine(request);
                    if (request == "AUTO")
                    {
                        int[] config = reader.ReadLine().Split(' ').Skip(1).Select(int.Parse).ToArray();
                        Raise(session, sink => sink.OnAutoDetect(config[0], config[1], config[2]));
                        writer.WriteLine(config[0] == 1 ? "GET REPBUF" : "GET RAW");
                    }
                    ready = Receive(reader);
                }
                catch (Exception) { }
                connection.Close();
                Raise(PsDowlStatusT.PSDOWL_STATUS_CLOSE, sink => sink.OnDisconnect(ip, port, session, ready ? 1 : 0));
            }) { IsBackground = true }.Start();
            return 0;
        }

        // Takes DATA lines until END (true) or the end of the connection (false)
        private bool Receive(StreamReader reader)
        {
            string line;
            while ((line = reader.ReadLine()) != null && line != "END")
            {
                if (!line.StartsWith("DATA ")) continue;
                byte[] data = Hex.Decode(line.Substring(5));
                events.Post(() =>
                {
                    lock (received) received.AddRange(data);
                    events.Call<IPsDowlEvents>(sink => sink.OnReceive(data.Length));
                });
            }
            return line == "END";
        }

        // The server: devices connect to Port and send their data
        public int Listen()
        {
            if (status != PsDowlStatusT.PSDOWL_STATUS_CLOSE) return 1;
            int port = Port;
            status = PsDowlStatusT.PSDOWL_STATUS_TRYING_LISTEN;
            try
            {
                listener = new TcpListener(IPAddress.Loopback, port);
                listener.Start();
            }
            catch (Exception e)
            {
                listener = null;
                Error(PsDowlStatusT.PSDOWL_STATUS_CLOSE, PsDowlErrorT.PSDOWL_ERROR_LISTEN, e);
                return 1;
            }
            TcpListener server = listener;
            Raise(PsDowlStatusT.PSDOWL_STATUS_LISTEN, sink => sink.OnStatus("", port, PsDowlStatusT.PSDOWL_STATUS_LISTEN));
            new Thread(() =>
            {
                while (true)
                {
                    TcpClient connection;
                    try { connection = server.AcceptTcpClient(); }
                    catch (Exception) { return; }
                    client = connection;
                    var device = (IPEndPoint)connection.Client.RemoteEndPoint;
                    string ip = device.Address.ToString();
                    Raise(PsDowlStatusT.PSDOWL_STATUS_DOWNLOAD, sink => sink.OnStatus(ip, device.Port, PsDowlStatusT.PSDOWL_STATUS_DOWNLOAD));
                    bool ready = false;
                    try { ready = Receive(new StreamReader(connection.GetStream(), Encoding.UTF8)); }
                    catch (Exception) { }
                    connection.Close();
                    Raise(PsDowlStatusT.PSDOWL_STATUS_LISTEN, sink => sink.OnDisconnect(ip, device.Port, PsDowlStatusT.PSDOWL_STATUS_DOWNLOAD, ready ? 1 : 0));
                }
            }) { IsBackground = true }.Start();
            return 0;
        }

        public int Close()
        {
            if (listener != null)
            {
                listener.Stop();
                listener = null;
                CloseClient();
                int port = Port;
                Raise(PsDowlStatusT.PSDOWL_STATUS_CLOSE, sink => sink.OnStatus("", port, PsDowlStatusT.PSDOWL_STATUS_CLOSE));
                return 0;
            }
            return CloseClient();
        }

        public int CloseClient()
        {
            if (client == null) return 1;
            client.Close();
            return 0;
        }

        public PsDowlStatusT GetStatus()
        {
            return status;
        }

        public object ReadArray(int ASize)
        {
            lock (received)
            {
                byte[] data = received.Take(ASize).ToArray();
                received.RemoveRange(0, data.Length);
                return data;
            }
        }

        public int Read(out object AData, int ASize) { throw new NotImplementedException(); }
        public void GetLastError(ref int ASdkCode, ref int ASysCode, ref string ASdkDesc, ref string ASysDesc, int AGlobal) { throw new NotImplementedException(); }
    }
}
