// Stand-in for the SNMP trap receiver (SnmpTrapsClass of PosDamAx): receives SNMPv1 Trap-PDUs on a UDP
// port of this machine, decodes them (BER) and reports through ISnmpTrapsEvents on the thread that
// created it. MibsDir is kept, not read. What it cannot decode is dropped.
//
// The convention of its own for the devices' traps:
//   generic-trap 0 (coldStart) and 3 (linkUp)  -> OnAgent, from the agent address
//   generic-trap 6 (enterpriseSpecific) under the enterprise 1.3.6.1.4.1.99999, whose variable
//   bindings are named enterprise.N (N the field) and hold INTEGERs or OCTET STRINGs:
//     specific-trap 1, an input:  1 name, 2 index, 3 value (0/1), 4 alarm (0/1), 5 device name, 6 MAC
//     specific-trap 2, a sensor:  1 name, 2 index, 3 id, 4 value in tenths, 5 unit (SnmpTrapsUnitT),
//                                 6 state (SnmpTrapsSensStateT), 7 device name, 8 MAC
//     specific-trap 3, an alarm:  1 new (1) or ended (0), 2 id, 3 description (SnmpTrapsAlarmDescT),
//                                 4 source index, 5 device name, 6 MAC
using System;
using System.Collections.Generic;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Runtime.InteropServices.ComTypes;
using System.Text;
using System.Threading;
using ComStandIn;

namespace PosDamAx
{
    public class SnmpTrapsClass : SnmpTraps, IConnectionPointContainer
    {
        public const string Enterprise = "1.3.6.1.4.1.99999";
        private readonly ConnectionPoint events;
        private SnmpTrapsStatusT status = SnmpTrapsStatusT.SnmpTrapsStStopped;
        private UdpClient socket;

        public SnmpTrapsClass()
        {
            events = new ConnectionPoint(this, typeof(ISnmpTrapsEvents));
        }

        public int Port { get; set; }
        public string MibsDir { get; set; }

        private void Advise(ISnmpTrapsEvents_SinkHelper sink)
        {
            events.Advise(sink, out sink.m_dwCookie);
        }

        public event ISnmpTrapsEvents_OnInputEventHandler OnInput
        {
            add { Advise(new ISnmpTrapsEvents_SinkHelper { m_OnInputDelegate = value }); }
            remove { events.Unadvise<ISnmpTrapsEvents_SinkHelper>(sink => sink.m_OnInputDelegate, value); }
        }

        public event ISnmpTrapsEvents_OnAlarmEventHandler OnAlarm
        {
            add { Advise(new ISnmpTrapsEvents_SinkHelper { m_OnAlarmDelegate = value }); }
            remove { events.Unadvise<ISnmpTrapsEvents_SinkHelper>(sink => sink.m_OnAlarmDelegate, value); }
        }

        public event ISnmpTrapsEvents_OnSensorEventHandler OnSensor
        {
            add { Advise(new ISnmpTrapsEvents_SinkHelper { m_OnSensorDelegate = value }); }
            remove { events.Unadvise<ISnmpTrapsEvents_SinkHelper>(sink => sink.m_OnSensorDelegate, value); }
        }

        public event ISnmpTrapsEvents_OnAgentEventHandler OnAgent
        {
            add { Advise(new ISnmpTrapsEvents_SinkHelper { m_OnAgentDelegate = value }); }
            remove { events.Unadvise<ISnmpTrapsEvents_SinkHelper>(sink => sink.m_OnAgentDelegate, value); }
        }

        public event ISnmpTrapsEvents_OnStatusEventHandler OnStatus
        {
            add { Advise(new ISnmpTrapsEvents_SinkHelper { m_OnStatusDelegate = value }); }
            remove { events.Unadvise<ISnmpTrapsEvents_SinkHelper>(sink => sink.m_OnStatusDelegate, value); }
        }

        public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum)
        {
            // COM's IConnectionPointContainer contract has EnumConnectionPoints hand back an
            // enumerator over the object's connection points, but this stub throws
            // NotImplementedException, so a caller has to reach the event interface through
            // FindConnectionPoint.
            throw new NotImplementedException();
        }

        public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP)
        {
            events.Find(ref riid, out ppCP);
        }

        private void Status(SnmpTrapsStatusT newStatus, SnmpTrapsCodeT code)
        {
            status = newStatus;
            events.Raise<ISnmpTrapsEvents>(sink => sink.OnStatus(newStatus, code));
        }

        public int Start()
        {
            if (status != SnmpTrapsStatusT.SnmpTrapsStStopped) return 1;
            Status(SnmpTrapsStatusT.SnmpTrapsStStarting, SnmpTrapsCodeT.SnmpTrapsCdOk);
            try
            {
                // Mono's UdpClient shares its port by default; the receiver takes it alone
                socket = new UdpClient(AddressFamily.InterNetwork);
                socket.Client.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, false);
                socket.Client.Bind(new IPEndPoint(IPAddress.Loopback, Port));
            }
            catch (Exception)
            {
                socket.Close();
                socket = null;
                Status(SnmpTrapsStatusT.SnmpTrapsStError, SnmpTrapsCodeT.SnmpTrapsCdBind);
                status = SnmpTrapsStatusT.SnmpTrapsStStopped;
                return 1;
            }
            UdpClient receiver = socket;
            new Thread(() =>
            {
                while (true)
                {
                    var from = new IPEndPoint(IPAddress.Any, 0);
                    byte[] datagram;
                    try { datagram = receiver.Receive(ref from); }
                    catch (Exception) { return; }
                    try { Decode(datagram, from.Port); }
                    catch (Exception) { }
                }
            }) { IsBackground = true }.Start();
            Status(SnmpTrapsStatusT.SnmpTrapsStStarted, SnmpTrapsCodeT.SnmpTrapsCdOk);
            return 0;
        }

        public void Stop()
        {
            if (socket == null) return;
            socket.Close();
            socket = null;
            Status(SnmpTrapsStatusT.SnmpTrapsStStopped, SnmpTrapsCodeT.SnmpTrapsCdOk);
        }

        public SnmpTrapsStatusT GetStatus()
        {
            return status;
        }

        // One BER element: its tag and contents, from the offset on (which then points past it)
        private static KeyValuePair<byte, byte[]> Element(byte[] data, ref int offset)
        {
            byte tag = data[offset++];
            int length = data[offset++];
            if (length > 0x80)
            {
                int bytes = length - 0x80;
                length = 0;
                for (int i = 0; i < bytes; i++) length = length << 8 | data[offset++];
            }
            byte[] contents = new byte[length];
            Array.Copy(data, offset, contents, 0, length);
            offset += length;
            return new KeyValuePair<byte, byte[]>(tag, contents);
        }

        private static List<KeyValuePair<byte, byte[]>> Elements(byte[] data)
        {
            var elements = new List<KeyValuePair<byte, byte[]>>();
            for (int offset = 0; offset < data.Length; ) elements.Add(Element(data, ref offset));
            return elements;
        }

        private static int Integer(byte[] contents)
        {
            int value = (sbyte)contents[0];
            for (int i = 1; i < contents.Length; i++) value = value << 8 | contents[i];
            return value;
        }

        private static string Oid(byte[] contents)
        {
            var parts = new List<long> { contents[0] / 40, contents[0] % 40 };
            long part = 0;
            for (int i = 1; i < contents.Length; i++)
            {
                part = part << 7 | (uint)(contents[i] & 0x7F);
                if ((contents[i] & 0x80) == 0)
                {
                    parts.Add(part);
                    part = 0;
                }
            }
            return string.Join(".", parts);
        }

        // Message: SEQUENCE { version 0, community, Trap-PDU [4] { enterprise, agent-addr [APPLICATION 0],
        // generic-trap, specific-trap, time-stamp [APPLICATION 3], variable-bindings } }
        private void Decode(byte[] datagram, int port)
        {
            int offset = 0;
            List<KeyValuePair<byte, byte[]>> message = Elements(Element(datagram, ref offset).Value);
            if (Integer(message[0].Value) != 0 || message[2].Key != 0xA4) return;
            string community = Encoding.UTF8.GetString(message[1].Value);
            List<KeyValuePair<byte, byte[]>> pdu = Elements(message[2].Value);
            string enterprise = Oid(pdu[0].Value);
            string ip = new IPAddress(pdu[1].Value).ToString();
            int generic = Integer(pdu[2].Value), specific = Integer(pdu[3].Value);
            var fields = new Dictionary<int, KeyValuePair<byte, byte[]>>();
            foreach (var binding in Elements(pdu[5].Value))
            {
                List<KeyValuePair<byte, byte[]>> pair = Elements(binding.Value);
                string name = Oid(pair[0].Value);
                if (name.StartsWith(Enterprise + ".")) fields[int.Parse(name.Substring(Enterprise.Length + 1))] = pair[1];
            }
            Func<int, int> number = n => Integer(fields[n].Value);
            Func<int, string> text = n => Encoding.UTF8.GetString(fields[n].Value);
            if (generic == 0 || generic == 3)
            {
                var type = generic == 0 ? SnmpTrapsAgentTypeT.SnmpTrapsAtColdStart : SnmpTrapsAgentTypeT.SnmpTrapsAtLinkUp;
                events.Raise<ISnmpTrapsEvents>(sink => sink.OnAgent(type, ip, port, "", ""));
            }
            else if (generic != 6 || enterprise != Enterprise) return;
            else if (specific == 1)
            {
                string name = text(1), devName = text(5), mac = text(6);
                int index = number(2);
                bool value = number(3) != 0, alarm = number(4) != 0;
                events.Raise<ISnmpTrapsEvents>(sink => sink.OnInput(name, alarm, value, index, ip, port, devName, mac));
            }
            else if (specific == 2)
            {
                string name = text(1), devName = text(7), mac = text(8);
                int index = number(2), id = number(3);
                double value = number(4) / 10.0;
                var unit = (SnmpTrapsUnitT)number(5);
                var state = (SnmpTrapsSensStateT)number(6);
                events.Raise<ISnmpTrapsEvents>(sink => sink.OnSensor(name, id, state, value, unit, index, ip, port, devName, mac));
            }
            else if (specific == 3)
            {
                bool newAlarm = number(1) != 0;
                int id = number(2), index = number(4);
                var description = (SnmpTrapsAlarmDescT)number(3);
                string devName = text(5), mac = text(6);
                events.Raise<ISnmpTrapsEvents>(sink => sink.OnAlarm(newAlarm, id, description, index, community, ip, port, devName, mac));
            }
        }
    }
}
