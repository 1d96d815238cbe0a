// The device stand-in's I/O module: 12 inputs, 8 outputs and a serial port that echoes what it receives.
//
// Protocol on its TCP port: UTF-8 text lines ending in "\n". On connection the module sends "READY";
// started with a key (option --key, four hex words separated by colons) it sends "TEA v0 v1" instead,
// a challenge of two 32-bit hex words, and the client answers "AUTH w0 w1", the challenge encrypted with
// TEA under the key: "READY" follows, or "DENIED" and the connection is closed. Then:
//   GET INPUTS -> INPUTS n            GET OUTPUTS -> OUTPUTS n       (bit i is input or output i)
//   SET OUTPUTS n -> OUTPUTS-SET n    SET PIN p v -> PIN-SET n       (n: the outputs after it)
//   GET SERIAL -> SERIAL b d p h s    SET SERIAL b d p h s -> SERIAL-SET b d p h s
//                                     (baud rate, data size, parity, handshake, stop bits as indexes)
//   DATA hex                          bytes for the serial port, which echoes them as DATA hex
// and on its own: INPUT-CHANGE n when its inputs change, DATA hex when its serial port receives.
// Commands: "in N" sets the inputs (and sends input traps); "serial TEXT" makes the serial port receive TEXT.
//
// While its TCP setup flag is on it also listens on its TCP setup port (option --setup, default 9999),
// holding each connection until the client closes it.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Text;

namespace DeviceStandIn
{
    public class IoModule : Device
    {
        public int SetupPort;
        public int Inputs, Outputs;
        public int[] Serial = { 5, 1, 0, 0, 0 };
        public uint[] Key;
        private TcpListener setup;
        private readonly List<StreamWriter> clients = new List<StreamWriter>();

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
            lock (clients) foreach (StreamWriter client in clients) client.BaseStream.Close();
        }

        public override void Apply(Dictionary<string, string> values)
        {
            int tcpSetup = TcpSetup;
            base.Apply(values);
            if (tcpSetup != TcpSetup) ListenSetup();
        }

        // Sends a line to every connected client
        private void Push(string line)
        {
            lock (clients) foreach (StreamWriter client in clients) client.WriteLine(line);
        }

        public override string Command(string verb, string argument)
        {
            if (verb == "in")
            {
                int changed;
                lock (clients)
                {
                    changed = Inputs ^ int.Parse(argument) & 0xFFF;
                    Inputs ^= changed;
                }
                Push("INPUT-CHANGE " + Inputs);
                for (int i = 0; i < 12; i++)
                    if ((changed >> i & 1) == 1) Traps.Send(6, 1, "Input " + (i + 1), i + 1, Inputs >> i & 1, 0, Name, MAC);
                return "inputs " + Inputs;
            }
            if (verb == "serial")
            {
                Push("DATA " + ComStandIn.Hex.Encode(Encoding.UTF8.GetBytes(argument)));
                return "serial sent";
            }
            return null;
        }

        protected override void Serve(TcpClient client)
        {
            var reader = new StreamReader(client.GetStream(), Encoding.UTF8);
            var writer = new StreamWriter(client.GetStream(), new UTF8Encoding(false)) { AutoFlush = true, NewLine = "\n" };
            if (!ComStandIn.Tea.Answer(reader, writer, Key)) return;
            lock (clients) clients.Add(writer);
            try
            {
                string line;
                while ((line = reader.ReadLine()) != null)
                {
                    string[] words = line.Split(' ');
                    string answer = null;
                    lock (clients)
                    {
                        switch (words[0] + " " + (words.Length > 1 ? words[1] : ""))
                        {
                            case "GET INPUTS": answer = "INPUTS " + Inputs; break;
                            case "GET OUTPUTS": answer = "OUTPUTS " + Outputs; break;
                            case "SET OUTPUTS":
                                Outputs = int.Parse(words[2]) & 0xFF;
                                answer = "OUTPUTS-SET " + Outputs;
                                break;
                            case "SET PIN":
                                int pin = 1 << int.Parse(words[2]);
                                Outputs = words[3] != "0" ? Outputs | pin : Outputs & ~pin;
                                answer = "PIN-SET " + Outputs;
                                break;
                            case "GET SERIAL": answer = "SERIAL " + string.Join(" ", Serial); break;
                            case "SET SERIAL":
                                Serial = words.Skip(2).Select(int.Parse).ToArray();
                                answer = "SERIAL-SET " + string.Join(" ", Serial);
                                break;
                        }
                        if (words[0] == "DATA") answer = line;
                        if (answer != null) writer.WriteLine(answer);
                    }
                }
            }
            finally
            {
                lock (clients) clients.Remove(writer);
            }
        }
    }
}
