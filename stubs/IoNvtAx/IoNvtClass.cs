// Stand-in for the I/O component (IoNvtClass of IoNvtAx): connects to the device's I/O module over
// TCP with the device stand-in's line protocol (stubs/device/IoModule.cs), optionally logging in with
// TEA, and reports through IIoNvtEvents on the thread that created it.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net.Sockets;
using System.Runtime.InteropServices.ComTypes;
using System.Text;
using System.Threading;
using ComStandIn;

namespace IoNvtAx
{
    public class IoNvtClass : IoNvt, IConnectionPointContainer
    {
        private readonly ConnectionPoint events;
        private readonly IIoNvtEvents_EventProvider provider;
        private volatile IoNvtStatusT status = IoNvtStatusT.IONVT_STATUS_CLOSED;
        private TcpClient client;
        private StreamWriter writer;
        // Requests waiting for their answer: the answer's first word and the error if none comes in time
        private readonly List<KeyValuePair<string, IoNvtErrorT>> pending = new List<KeyValuePair<string, IoNvtErrorT>>();
        private readonly List<byte> received = new List<byte>();

        public IoNvtClass()
        {
            events = new ConnectionPoint(this, typeof(IIoNvtEvents));
            provider = new IIoNvtEvents_EventProvider(this);
        }

        public string IP { get; set; }
        public int Port { get; set; }
        public int Nvt { get; set; }
        public int Tea { get; set; }
        public string TeaKeys { get; set; }
        public IoNvtInCountT InCount { get; set; }

        public event IIoNvtEvents_OnStatusEventHandler OnStatus { add { provider.add_OnStatus(value); } remove { provider.remove_OnStatus(value); } }
        public event IIoNvtEvents_OnErrorEventHandler OnError { add { provider.add_OnError(value); } remove { provider.remove_OnError(value); } }
        public event IIoNvtEvents_OnBinaryEventEventHandler OnBinaryEvent { add { provider.add_OnBinaryEvent(value); } remove { provider.remove_OnBinaryEvent(value); } }
        public event IIoNvtEvents_OnReceiveEventHandler OnReceive { add { provider.add_OnReceive(value); } remove { provider.remove_OnReceive(value); } }
        public event IIoNvtEvents_OnSerialEventHandler OnSerial { add { provider.add_OnSerial(value); } remove { provider.remove_OnSerial(value); } }

        /// <summary>
        /// This stub throws NotImplementedException, whereas COM's IConnectionPointContainer
        /// contract has EnumConnectionPoints return an enumerator over the object's connection
        /// points.
        /// </summary>
        public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum)
        {
            throw new NotImplementedException();
        }

        public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP)
        {
            events.Find(ref riid, out ppCP);
        }

        private void Error(IoNvtErrorT code)
        {
            events.Raise<IIoNvtEvents>(sink => sink.OnError(code));
        }

        public int Open()
        {
            if (status != IoNvtStatusT.IONVT_STATUS_CLOSED) return 1;
            status = IoNvtStatusT.IONVT_STATUS_CONNECTING;
            string ip = IP, keys = TeaKeys;
            int port = Port, tea = Tea;
            events.Raise<IIoNvtEvents>(sink => sink.OnStatus(ip, port, IoNvtStatusEventT.IONVT_STATUS_EVENT_CONNECTING));
            var connection = new TcpClient();
            client = connection;
            new Thread(() => Run(connection, ip, port, tea, keys)) { IsBackground = true }.Start();
            return 0;
        }

        private void Run(TcpClient connection, string ip, int port, int tea, string keys)
        {
            StreamReader reader;
            try
            {
                connection.Connect(ip, port);
                reader = new StreamReader(connection.GetStream(), Encoding.UTF8);
                writer = new StreamWriter(connection.GetStream(), new UTF8Encoding(false)) { AutoFlush = true, NewLine = "\n" };
            }
            catch (Exception)
            {
                if (Closed(connection)) return;
                Error(IoNvtErrorT.IONVT_ERROR_OPEN);
                return;
            }
            try
            {
                if (!ComStandIn.Tea.Login(reader, writer, tea, keys))
                {
                    if (Closed(connection)) return;
                    Error(IoNvtErrorT.IONVT_ERROR_TEA_AUTH);
                    return;
                }
                status = IoNvtStatusT.IONVT_STATUS_CONNECTED;
                events.Raise<IIoNvtEvents>(sink => sink.OnStatus(ip, port, IoNvtStatusEventT.IONVT_STATUS_EVENT_CONNECT));
                string line;
                while ((line = reader.ReadLine()) != null) Answer(line);
            }
            catch (Exception) { }
            if (!Closed(connection)) Error(IoNvtErrorT.IONVT_ERROR_THREAD_EXIT);
        }

        // Ends the connection unless Close has already ended it; true when it had
        private bool Closed(TcpClient connection)
        {
            lock (pending)
            {
                if (client != connection) return true;
                connection.Close();
                client = null;
                pending.Clear();
                status = IoNvtStatusT.IONVT_STATUS_CLOSED;
                return false;
            }
        }

        private void Answer(string line)
        {
            string[] words = line.Split(' ');
            if (words[0] == "DATA")
            {
                byte[] data = Hex.Decode(words[1]);
                events.Post(() =>
                {
                    lock (received) received.AddRange(data);
                    events.Call<IIoNvtEvents>(sink => sink.OnReceive(data.Length));
                });
                return;
            }
            if (words[0] == "INPUT-CHANGE")
            {
                int inputs = Inputs(words[1]);
                events.Raise<IIoNvtEvents>(sink => sink.OnBinaryEvent(IoNvtBinaryEventT.IONVT_EVENT_INPUT_CHANGE, inputs));
                return;
            }
            lock (pending)
            {
                int index = pending.FindIndex(p => p.Key == words[0]);
                if (index < 0) return;
                pending.RemoveAt(index);
            }
            int value = words.Length > 1 ? int.Parse(words[1]) : 0;
            switch (words[0])
            {
                case "INPUTS":
                    value = Inputs(words[1]);
                    events.Raise<IIoNvtEvents>(sink => sink.OnBinaryEvent(IoNvtBinaryEventT.IONVT_EVENT_GET_INPUTS, value));
                    break;
                case "OUTPUTS":
                    events.Raise<IIoNvtEvents>(sink => sink.OnBinaryEvent(IoNvtBinaryEventT.IONVT_EVENT_GET_OUTPUTS, value));
                    break;
                case "OUTPUTS-SET":
                    events.Raise<IIoNvtEvents>(sink => sink.OnBinaryEvent(IoNvtBinaryEventT.IONVT_EVENT_SET_OUTPUTS, value));
                    break;
                case "PIN-SET":
                    events.Raise<IIoNvtEvents>(sink => sink.OnBinaryEvent(IoNvtBinaryEventT.IONVT_EVENT_SET_OUTPUT_PIN, value));
                    break;
                case "SERIAL":
                case "SERIAL-SET":
                    int[] s = words.Skip(1).Select(int.Parse).ToArray();
                    int set = words[0] == "SERIAL-SET" ? 1 : 0;
                    events.Raise<IIoNvtEvents>(sink => sink.OnSerial((IoNvtBaudrateT)s[0], (IoNvtDatasizeT)s[1], (IoNvtParityT)s[2], (IoNvtHandshakeT)s[3], (IoNvtStopbitsT)s[4], set));
                    break;
            }
        }

        // The inputs that InCount reports: 8 or 12
        private int Inputs(string value)
        {
            return int.Parse(value) & (InCount == IoNvtInCountT.IONVT_IN_COUNT_12 ? 0xFFF : 0xFF);
        }

        // Sends a request; the answer starting with answer must come within timeout seconds, else error
        // (at once when not connected)
        private int Request(string request, string answer, IoNvtErrorT error, int timeout)
        {
            var entry = new KeyValuePair<string, IoNvtErrorT>(answer, error);
            lock (pending)
            {
                if (status != IoNvtStatusT.IONVT_STATUS_CONNECTED) return Send(request, error);
                pending.Add(entry);
            }
            Timer timer = null;
            timer = new Timer(_ =>
            {
                timer.Dispose();
                bool late;
                lock (pending) late = pending.Remove(entry);
                if (late) Error(error);
            }, null, timeout * 1000, Timeout.Infinite);
            return Send(request, error);
        }

        private int Send(string line, IoNvtErrorT error)
        {
            try
            {
                lock (pending)
                {
                    if (status != IoNvtStatusT.IONVT_STATUS_CONNECTED) throw new IOException("closed");
                    writer.WriteLine(line);
                }
                return 0;
            }
            catch (Exception)
            {
                Error(error);
                return 1;
            }
        }

        public int Close()
        {
            TcpClient connection = client;
            if (connection == null || Closed(connection)) return 1;
            events.Raise<IIoNvtEvents>(sink => sink.OnStatus(IP, Port, IoNvtStatusEventT.IONVT_STATUS_EVENT_DISCONNECT));
            return 0;
        }

        public IoNvtStatusT GetStatus()
        {
            return status;
        }

        public int GetInputs(int Timeout)
        {
            return Request("GET INPUTS", "INPUTS", IoNvtErrorT.IONVT_ERROR_GET_INPUTS, Timeout);
        }

        public int GetOutputs(int Timeout)
        {
            return Request("GET OUTPUTS", "OUTPUTS", IoNvtErrorT.IONVT_ERROR_GET_OUTPUTS, Timeout);
        }

        public int SetOutputs(int Value, int Timeout)
        {
            return Request("SET OUTPUTS " + Value, "OUTPUTS-SET", IoNvtErrorT.IONVT_ERROR_SET_OUTPUTS, Timeout);
        }

        public int SetOutputPin(int PinNum, int Value, int Timeout)
        {
            return Request("SET PIN " + PinNum + " " + Value, "PIN-SET", IoNvtErrorT.IONVT_ERROR_SET_OUTPUT_PIN, Timeout);
        }

        public int GetSerial(int ATimeout)
        {
            if (Nvt != 1)
            {
                Error(IoNvtErrorT.IONVT_ERROR_GET_SERIAL);
                return 1;
            }
            return Request("GET SERIAL", "SERIAL", IoNvtErrorT.IONVT_ERROR_GET_SERIAL, ATimeout);
        }

        public int SetSerial(ref IoNvtSerialT ASerial, int ATimeout)
        {
            if (Nvt != 1)
            {
                Error(IoNvtErrorT.IONVT_ERROR_SET_SERIAL);
                return 1;
            }
            return Request(string.Format("SET SERIAL {0} {1} {2} {3} {4}", (int)ASerial.Baudrate, (int)ASerial.Datasize,
                (int)ASerial.Parity, (int)ASerial.Handshake, (int)ASerial.Stopbits), "SERIAL-SET", IoNvtErrorT.IONVT_ERROR_SET_SERIAL, ATimeout);
        }

        public int WriteStr(string AData)
        {
            return WriteBytes(Encoding.UTF8.GetBytes(AData ?? ""));
        }

        public int WriteArray(ref object AData)
        {
            return WriteBytes(((Array)AData).Cast<object>().Select(Convert.ToByte).ToArray());
        }

        private int WriteBytes(byte[] data)
        {
            return Send("DATA " + Hex.Encode(data), IoNvtErrorT.IONVT_ERROR_SEND);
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

        public int Read(out object AData, int ASize)
        {
            AData = ReadArray(ASize);
            return ((byte[])AData).Length;
        }

        public int SetOutputsB(int Value, int Timeout) { throw new NotImplementedException(); }
        public int SetOutputPinB(int PinNum, int Value, int Timeout) { throw new NotImplementedException(); }
        public int GetInputsB(out int Value, int Timeout) { throw new NotImplementedException(); }
        public int GetOutputsB(out int Value, int Timeout) { throw new NotImplementedException(); }
        public void GetLastError(out int ASdkCode, out int ASysCode, out string ASdkDesc, out string ASysDesc, int AGlobal) { throw new NotImplementedException(); }
    }
}
