// The device stand-in's SNMPv1 traps (BER-encoded Trap-PDUs, community "public", agent 127.0.0.1),
// by the convention written at the top of stubs/PosDamAx/SnmpTrapsClass.cs. "traps HOST:PORT" on the
// standard input (or the option --traps) sets where they go and sends a coldStart; then the I/O
// module sends an input trap for each input that "in N" changes, and the sensor monitor a sensor trap
// for "sensor ID VALUE".
using System;
using System.Collections.Generic;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Text;

namespace DeviceStandIn
{
    public static class Traps
    {
        public const string Enterprise = "1.3.6.1.4.1.99999";
        public static IPEndPoint Target;

        private static byte[] Tlv(byte tag, params byte[][] contents)
        {
            byte[] body = contents.SelectMany(c => c).ToArray();
            var length = new List<byte>();
            if (body.Length < 0x80) length.Add((byte)body.Length);
            else
            {
                for (int rest = body.Length; rest > 0; rest >>= 8) length.Insert(0, (byte)rest);
                length.Insert(0, (byte)(0x80 + length.Count));
            }
            return new[] { tag }.Concat(length).Concat(body).ToArray();
        }

        private static byte[] Integer(int value)
        {
            byte[] bytes = BitConverter.GetBytes(value).Reverse().ToArray();
            int skip = 0;
            while (skip < 3 && ((bytes[skip] == 0 && bytes[skip + 1] < 0x80) || (bytes[skip] == 0xFF && bytes[skip + 1] >= 0x80))) skip++;
            return Tlv(0x02, bytes.Skip(skip).ToArray());
        }

        private static byte[] Oid(string oid)
        {
            int[] parts = oid.Split('.').Select(int.Parse).ToArray();
            var body = new List<byte> { (byte)(parts[0] * 40 + parts[1]) };
            foreach (int part in parts.Skip(2))
            {
                var encoded = new List<byte> { (byte)(part & 0x7F) };
                for (int rest = part >> 7; rest > 0; rest >>= 7) encoded.Insert(0, (byte)(0x80 | rest & 0x7F));
                body.AddRange(encoded);
            }
            return Tlv(0x06, body.ToArray());
        }

        // Sends the trap; the fields (ints or strings) become the bindings enterprise.1, .2, ...
        public static void Send(int generic, int specific, params object[] fields)
        {
            if (Target == null) return;
            var bindings = fields.Select((field, i) => Tlv(0x30, Oid(Enterprise + "." + (i + 1)),
                field is int ? Integer((int)field) : Tlv(0x04, Encoding.UTF8.GetBytes((string)field))));
            byte[] pdu = Tlv(0xA4, Oid(Enterprise), Tlv(0x40, new byte[] { 127, 0, 0, 1 }), Integer(generic), Integer(specific),
                Tlv(0x43, Integer(Environment.TickCount & 0x7FFFFFFF).Skip(2).ToArray()), Tlv(0x30, bindings.ToArray()));
            byte[] message = Tlv(0x30, Integer(0), Tlv(0x04, Encoding.UTF8.GetBytes("public")), pdu);
            using (var udp = new UdpClient())
                udp.Send(message, message.Length, Target);
        }
    }
}
