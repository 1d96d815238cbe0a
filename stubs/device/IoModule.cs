// The device stand-in's I/O module. While its TCP setup flag is on it also listens on its TCP setup
// port (option --setup, default 9999), holding each connection until the client closes it.
using System.Collections.Generic;
using System.Net;
using System.Net.Sockets;

namespace DeviceStandIn
{
    public class IoModule : Device
    {
        public int SetupPort;
        private TcpListener setup;

        public IoModule()
        {
            MAC = "00:0A:59:00:00:01";
            Name = "IO module";
            DevType = "I/O module";
            DevTypeNum = 1;
        }

        public override void Listen()
        {
            base.Listen();
            ListenSetup();
        }

        private void ListenSetup()
        {
            if (setup != null) setup.Stop();
            setup = null;
            if (TcpSetup == 0) return;
            setup = Accept(SetupPort, client => client.GetStream().Read(new byte[1], 0, 1));
            SetupPort = ((IPEndPoint)setup.LocalEndpoint).Port;
        }

        public override void Stop()
        {
            base.Stop();
            if (setup != null) setup.Stop();
        }

        public override void Apply(Dictionary<string, string> values)
        {
            int tcpSetup = TcpSetup;
            base.Apply(values);
            if (tcpSetup != TcpSetup) ListenSetup();
        }

        protected override void Serve(TcpClient client)
        {
        }
    }
}
