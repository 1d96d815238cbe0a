// The device stand-in's I/O module.
using System.Net.Sockets;

namespace DeviceStandIn
{
    public class IoModule : Device
    {
        public IoModule()
        {
            MAC = "00:0A:59:00:00:01";
            Name = "IO module";
            DevType = "I/O module";
            DevTypeNum = 1;
        }

        protected override void Serve(TcpClient client)
        {
        }
    }
}
