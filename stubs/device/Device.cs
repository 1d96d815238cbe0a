// Device stand-in: one program that plays several networked devices on this machine (127.0.0.1):
// an I/O module, a buffer device and a sensor monitor. Each device has its settings (MAC, name, IP,
// TCP port, mask, gateway, flags, firmware, type) and listens on its own TCP port.
//
// UDP search and setup protocol (the device side of stubs/UdpsAx), on the UDP port (default 9801):
// datagrams of UTF-8 text lines separated by "\n".
//   request "SEARCH"            -> one datagram per device: "DEVICE" followed by lines KEY=VALUE
//                                   (MAC, Name, IP, Port, Mask, Gateway, Nvt, Tea, TcpSetup, Dhcp,
//                                   DhcpSupport, Firmware, DevType, DevTypeNum)
//   request "SETUP" + KEY=VALUE  -> the device whose MAC matches takes the values (a new Port moves
//                                   its listener) and answers "SETUP OK\nMAC=<mac>"; no other answer.
using System;
using System.Collections.Generic;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;

namespace DeviceStandIn
{
    public abstract class Device
    {
        public string MAC, Name, IP = "127.0.0.1", Mask = "255.0.0.0", Gateway = "127.0.0.1";
        public string Firmware = "1.0", DevType;
        public int Port, Nvt = 1, Tea, TcpSetup = 1, Dhcp, DhcpSupport = 1, DevTypeNum;
        private TcpListener listener;

        // Starts listening on Port (0 takes a free one and Port then holds it)
        public virtual void Listen()
        {
            if (listener != null) listener.Stop();
            listener = Accept(Port, Serve);
            Port = ((IPEndPoint)listener.LocalEndpoint).Port;
        }

        public virtual void Stop()
        {
            if (listener != null) listener.Stop();
        }

        // Serves one connection on the device's TCP port
        protected abstract void Serve(TcpClient client);

        public static TcpListener Accept(int port, Action<TcpClient> serve)
        {
            var listener = new TcpListener(IPAddress.Loopback, port);
            listener.Start();
            new Thread(() =>
            {
                while (true)
                {
                    TcpClient client;
                    try { client = listener.AcceptTcpClient(); }
                    catch (Exception) { return; }
                    new Thread(() =>
                    {
                        try { serve(client); }
                        catch (Exception) { }
                        finally { client.Close(); }
                    }) { IsBackground = true }.Start();
                }
            }) { IsBackground = true }.Start();
            return listener;
        }

        public string Describe()
        {
            return string.Format("DEVICE\nMAC={0}\nName={1}\nIP={2}\nPort={3}\nMask={4}\nGateway={5}\nNvt={6}\nTea={7}" +
                "\nTcpSetup={8}\nDhcp={9}\nDhcpSupport={10}\nFirmware={11}\nDevType={12}\nDevTypeNum={13}",
                MAC, Name, IP, Port, Mask, Gateway, Nvt, Tea, TcpSetup, Dhcp, DhcpSupport, Firmware, DevType, DevTypeNum);
        }

        // Takes one command line of the standard input; returns what it did, or null
        public virtual string Command(string verb, string argument)
        {
            return null;
        }

        public virtual void Apply(Dictionary<string, string> values)
        {
            Name = values["Name"];
            IP = values["IP"];
            Mask = values["Mask"];
            Gateway = values["Gateway"];
            Nvt = int.Parse(values["Nvt"]);
            Tea = int.Parse(values["Tea"]);
            TcpSetup = int.Parse(values["TcpSetup"]);
            Dhcp = int.Parse(values["Dhcp"]);
            int port = int.Parse(values["Port"]);
            if (port != Port)
            {
                Port = port;
                Listen();
            }
        }
    }

    // All devices and the UDP search and setup side
    public class Devices
    {
        public readonly List<Device> All = new List<Device>();
        public int UdpPort;
        private UdpClient udp;

        public Devices(int udpPort, params Device[] devices)
        {
            UdpPort = udpPort;
            All.AddRange(devices);
        }

        public void Start()
        {
            foreach (Device device in All) device.Listen();
            udp = new UdpClient(new IPEndPoint(IPAddress.Loopback, UdpPort));
            UdpPort = ((IPEndPoint)udp.Client.LocalEndPoint).Port;
            new Thread(ServeUdp) { IsBackground = true }.Start();
        }

        public void Stop()
        {
            udp.Close();
            foreach (Device device in All) device.Stop();
        }

        private void ServeUdp()
        {
            while (true)
            {
                var from = new IPEndPoint(IPAddress.Any, 0);
                string[] lines;
                try { lines = Encoding.UTF8.GetString(udp.Receive(ref from)).Split('\n'); }
                catch (ObjectDisposedException) { return; }
                catch (SocketException) { if (udp.Client == null) return; continue; }
                var values = new Dictionary<string, string>();
                foreach (string line in lines)
                {
                    int eq = line.IndexOf('=');
                    if (eq > 0) values[line.Substring(0, eq)] = line.Substring(eq + 1);
                }
                lock (All)
                {
                    foreach (Device device in All)
                    {
                        if (lines[0] == "SEARCH")
                            Send(device.Describe(), from);
                        else if (lines[0] == "SETUP" && values.ContainsKey("MAC") && values["MAC"] == device.MAC)
                        {
                            try { device.Apply(values); }
                            catch (Exception) { continue; }
                            Send("SETUP OK\nMAC=" + device.MAC, from);
                        }
                    }
                }
            }
        }

        public string Command(string line)
        {
            int space = line.IndexOf(' ');
            string verb = space < 0 ? line : line.Substring(0, space);
            string argument = space < 0 ? "" : line.Substring(space + 1);
            if (verb == "traps")
            {
                string[] address = argument.Split(':');
                Traps.Target = new IPEndPoint(IPAddress.Parse(address[0]), int.Parse(address[1]));
                Traps.Send(0, 0);
                return "traps to " + Traps.Target;
            }
            var done = new List<string>();
            lock (All)
                foreach (Device device in All)
                {
                    string result = device.Command(verb, argument);
                    if (result != null) done.Add(result);
                }
            return done.Count > 0 ? string.Join("\n", done) : "unknown command: " + line;
        }

        private void Send(string text, IPEndPoint to)
        {
            byte[] data = Encoding.UTF8.GetBytes(text);
            udp.Send(data, data.Length, to);
        }
    }
}
