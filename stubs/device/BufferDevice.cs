// The device stand-in's buffer device.
using System.Net.Sockets;

namespace DeviceStandIn
{
    public class BufferDevice : Device
    {
        public BufferDevice()
        {
            MAC = "00:0A:59:00:00:02";
            Name = "Buffer device";
            DevType = "Buffer device";
            DevTypeNum = 2;
        }

        protected override void Serve(TcpClient client)
        {
        }
    }
}
