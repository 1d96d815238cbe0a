// The device stand-in's buffer device: a buffer of data (a PortStore) that grows with "data TEXT" lines
// on the standard input (TEXT and a line feed).
//
// Protocol on its TCP port: UTF-8 text lines ending in "\n", with the login of the I/O module (READY,
// or TEA with the option --key). Then one request:
//   GET RAW     -> the whole buffer            GET REPBUF -> the data added since the last GET REPBUF
//   GETALL      -> the whole buffer            DELETE     -> empties the buffer
//   AUTO        -> CONFIG repbuf nvt tea (its settings), then the client sends its GET in that mode
// A download is sent as DATA hex lines (at most 256 bytes each) followed by END.
// "push HOST:PORT" connects to a listening client and sends the whole buffer the same way, without login.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net.Sockets;
using System.Text;

namespace DeviceStandIn
{
    public class BufferDevice : Device
    {
        public readonly List<byte> Buffer = new List<byte>();
        public int Sent;
        public uint[] Key;

        public BufferDevice()
        {
            MAC = "00:0A:59:00:00:02";
            Name = "Buffer device";
            DevType = "Buffer device";
            DevTypeNum = 2;
            Nvt = 0;
        }

        public override string Command(string verb, string argument)
        {
            if (verb == "data")
            {
                lock (Buffer) Buffer.AddRange(Encoding.UTF8.GetBytes(argument + "\n"));
                return "buffer " + Buffer.Count + " bytes";
            }
            if (verb == "push")
            {
                string[] address = argument.Split(':');
                using (var client = new TcpClient(address[0], int.Parse(address[1])))
                    Send(new StreamWriter(client.GetStream()) { AutoFlush = true, NewLine = "\n" }, 0);
                return "pushed";
            }
            return null;
        }

        // Sends the buffer from the offset on, in DATA lines and END
        private void Send(StreamWriter writer, int offset)
        {
            byte[] data;
            lock (Buffer) data = Buffer.Skip(offset).ToArray();
            for (int i = 0; i < data.Length; i += 256)
                writer.WriteLine("DATA " + ComStandIn.Hex.Encode(data.Skip(i).Take(256).ToArray()));
            writer.WriteLine("END");
        }

        protected override void Serve(TcpClient client)
        {
            var reader = new StreamReader(client.GetStream(), Encoding.UTF8);
            var writer = new StreamWriter(client.GetStream(), new UTF8Encoding(false)) { AutoFlush = true, NewLine = "\n" };
            if (!ComStandIn.Tea.Answer(reader, writer, Key)) return;
            string request = reader.ReadLine();
            if (request == "AUTO")
            {
                writer.WriteLine(string.Format("CONFIG 1 {0} {1}", Nvt, Tea));
                request = reader.ReadLine();
            }
            lock (Buffer)
            {
                switch (request)
                {
                    case "GET RAW":
                    case "GETALL":
                        Send(writer, 0);
                        break;
                    case "GET REPBUF":
                        Send(writer, Sent);
                        Sent = Buffer.Count;
                        break;
                    case "DELETE":
                        Buffer.Clear();
                        Sent = 0;
                        writer.WriteLine("END");
                        break;
                }
            }
            reader.ReadLine();
        }
    }
}
