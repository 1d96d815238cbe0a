// The device stand-in's sensor monitor.
using System.Net.Sockets;

namespace DeviceStandIn
{
    public class SensorMonitor : Device
    {
        public SensorMonitor()
        {
            MAC = "00:0A:59:00:00:03";
            Name = "Sensor monitor";
            DevType = "Sensor monitor";
            DevTypeNum = 3;
        }

        protected override void Serve(TcpClient client)
        {
        }
    }
}
