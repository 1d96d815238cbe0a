// Stand-in for the UDP search and setup component (UdpsAx): finds the devices and changes their
// settings with the device stand-in's UDP protocol (stubs/device/Device.cs). The search datagram goes
// to the address in the environment variable UDPS_ADDRESS (default 127.0.0.1) and the port in
// UDPS_PORT (default 9801), never to a broadcast. Events are raised on the thread that created the object.
using System;
using System.Collections.Generic;
using System.Net;
using System.Net.Sockets;
using System.Runtime.InteropServices;
using System.Text;
using System.Threading;

namespace UdpsAx
{
    public enum UdpsErrorT
    {
        UDPS_ERROR_SEARCH,
        UDPS_ERROR_SETUP
    }

    [ComVisible(false)]
    public delegate void UdpsEventHandler();

    [ComVisible(false)]
    public delegate void UdpsErrorEventHandler(UdpsErrorT Code);

    [ComImport, Guid("6F0C4D2A-3B5E-4C71-9A8D-1E2F3A4B5C01"), CoClass(typeof(UdpsClass))]
    public interface Udps
    {
        event UdpsEventHandler OnSearching;
        event UdpsEventHandler OnSearch;
        event UdpsEventHandler OnSetupRunning;
        event UdpsEventHandler OnSetup;
        event UdpsErrorEventHandler OnError;
        void Search();
        int GetCount();
        int GetDevice(int Index);
        void Setup(int Index);
        string MAC { get; }
        string Name { get; set; }
        string IP { get; set; }
        int Port { get; set; }
        string Mask { get; set; }
        string Gateway { get; set; }
        int NvtEnable { get; set; }
        int TeaEnable { get; set; }
        int TcpSetupEnable { get; set; }
        int DhcpEnable { get; set; }
        int DhcpSupport { get; }
        string Firmware { get; }
        string DevType { get; }
        int DevTypeNum { get; }
    }

    public class UdpsClass : Udps
    {
        private const int WaitMs = 1000;
        private readonly SynchronizationContext context = SynchronizationContext.Current;
        private List<Dictionary<string, string>> devices = new List<Dictionary<string, string>>();
        private List<IPEndPoint> senders = new List<IPEndPoint>();
        private Dictionary<string, string> selected;

        public event UdpsEventHandler OnSearching;
        public event UdpsEventHandler OnSearch;
        public event UdpsEventHandler OnSetupRunning;
        public event UdpsEventHandler OnSetup;
        public event UdpsErrorEventHandler OnError;

        private void Raise(Action action)
        {
            if (context != null) context.Post(_ => action(), null);
            else action();
        }

        private static IPEndPoint SearchAddress()
        {
            string address = Environment.GetEnvironmentVariable("UDPS_ADDRESS");
            string port = Environment.GetEnvironmentVariable("UDPS_PORT");
            return new IPEndPoint(IPAddress.Parse(string.IsNullOrEmpty(address) ? "127.0.0.1" : address),
                string.IsNullOrEmpty(port) ? 9801 : int.Parse(port));
        }

        // Sends one datagram and gathers the replies that come within WaitMs
        private static List<KeyValuePair<IPEndPoint, string>> Exchange(IPEndPoint target, string request)
        {
            var replies = new List<KeyValuePair<IPEndPoint, string>>();
            using (var socket = new UdpClient(new IPEndPoint(IPAddress.Any, 0)))
            {
                byte[] data = Encoding.UTF8.GetBytes(request);
                socket.Send(data, data.Length, target);
                DateTime end = DateTime.Now.AddMilliseconds(WaitMs);
                while (DateTime.Now < end)
                {
                    socket.Client.ReceiveTimeout = Math.Max(1, (int)(end - DateTime.Now).TotalMilliseconds);
                    try
                    {
                        var from = new IPEndPoint(IPAddress.Any, 0);
                        byte[] reply = socket.Receive(ref from);
                        replies.Add(new KeyValuePair<IPEndPoint, string>(from, Encoding.UTF8.GetString(reply)));
                    }
                    catch (SocketException e)
                    {
                        if (e.SocketErrorCode == SocketError.TimedOut) break;
                        if (e.SocketErrorCode != SocketError.ConnectionReset) throw;
                    }
                }
            }
            return replies;
        }

        private static Dictionary<string, string> Parse(string[] lines)
        {
            var values = new Dictionary<string, string>();
            foreach (string line in lines)
            {
                int eq = line.IndexOf('=');
                if (eq > 0) values[line.Substring(0, eq)] = line.Substring(eq + 1);
            }
            return values;
        }

        public void Search()
        {
            if (OnSearching != null) OnSearching();
            new Thread(() =>
            {
                try
                {
                    var found = new List<Dictionary<string, string>>();
                    var from = new List<IPEndPoint>();
                    foreach (var reply in Exchange(SearchAddress(), "SEARCH"))
                    {
                        string[] lines = reply.Value.Split('\n');
                        if (lines[0] != "DEVICE") continue;
                        found.Add(Parse(lines));
                        from.Add(reply.Key);
                    }
                    Raise(() =>
                    {
                        devices = found;
                        senders = from;
                        selected = null;
                        if (OnSearch != null) OnSearch();
                    });
                }
                catch (Exception)
                {
                    Raise(() => { if (OnError != null) OnError(UdpsErrorT.UDPS_ERROR_SEARCH); });
                }
            }) { IsBackground = true }.Start();
        }

        public int GetCount()
        {
            return devices.Count;
        }

        public int GetDevice(int Index)
        {
            if (Index < 0 || Index >= devices.Count) return -1;
            selected = devices[Index];
            return 0;
        }

        public void Setup(int Index)
        {
            if (Index < 0 || Index >= devices.Count)
            {
                if (OnError != null) OnError(UdpsErrorT.UDPS_ERROR_SETUP);
                return;
            }
            var request = new StringBuilder("SETUP");
            foreach (var value in devices[Index]) request.Append('\n').Append(value.Key).Append('=').Append(value.Value);
            string mac = devices[Index]["MAC"];
            IPEndPoint device = senders[Index];
            if (OnSetupRunning != null) OnSetupRunning();
            new Thread(() =>
            {
                bool done = false;
                try
                {
                    foreach (var reply in Exchange(device, request.ToString()))
                        done |= reply.Value == "SETUP OK\nMAC=" + mac;
                }
                catch (Exception) { }
                Raise(() =>
                {
                    if (done) { if (OnSetup != null) OnSetup(); }
                    else if (OnError != null) OnError(UdpsErrorT.UDPS_ERROR_SETUP);
                });
            }) { IsBackground = true }.Start();
        }

        private string Get(string key)
        {
            string value;
            return selected != null && selected.TryGetValue(key, out value) ? value : "";
        }

        private int GetInt(string key)
        {
            int value;
            return int.TryParse(Get(key), out value) ? value : 0;
        }

        private void Set(string key, object value)
        {
            if (selected != null) selected[key] = Convert.ToString(value);
        }

        public string MAC { get { return Get("MAC"); } }
        public string Name { get { return Get("Name"); } set { Set("Name", value); } }
        public string IP { get { return Get("IP"); } set { Set("IP", value); } }
        public int Port { get { return GetInt("Port"); } set { Set("Port", value); } }
        public string Mask { get { return Get("Mask"); } set { Set("Mask", value); } }
        public string Gateway { get { return Get("Gateway"); } set { Set("Gateway", value); } }
        public int NvtEnable { get { return GetInt("Nvt"); } set { Set("Nvt", value); } }
        public int TeaEnable { get { return GetInt("Tea"); } set { Set("Tea", value); } }
        public int TcpSetupEnable { get { return GetInt("TcpSetup"); } set { Set("TcpSetup", value); } }
        public int DhcpEnable { get { return GetInt("Dhcp"); } set { Set("Dhcp", value); } }
        public int DhcpSupport { get { return GetInt("DhcpSupport"); } }
        public string Firmware { get { return Get("Firmware"); } }
        public string DevType { get { return Get("DevType"); } }
        public int DevTypeNum { get { return GetInt("DevTypeNum"); } }
    }
}
