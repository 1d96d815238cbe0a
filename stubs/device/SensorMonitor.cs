// The device stand-in's sensor monitor: an HTTP server on its TCP port (option --http, default 8080)
// that keeps a log of timed records of its sensors, binary inputs and outputs, normal and alarm.
// With the options --user and --password every request needs them (basic authentication); else none.
//
//   GET /log/info                     "records N": checks access
//   GET /log.csv?type=T&group=G       the records as lines "id;yyyy-MM-dd HH:mm:ss;type;group;name;value"
//                                     (type Normal or Alarm, group Sensor, Input or Output)
//   GET /log.bin?type=T&group=G       the same records, each: int32 id, int32 time (Unix seconds),
//                                     byte type (0 normal, 1 alarm), byte group (1 sensor, 2 input,
//                                     3 output), name and value (a length byte and UTF-8 each)
//                                     T: 0 all, 1 normal, 2 alarm; G: 0 all, 1 sensors, 2 binaries,
//                                     3 inputs, 4 outputs
//   GET /log/delete?ids=1,2           deletes those records      GET /log/deleteall   deletes them all
//   GET /values.xml, GET /setup.xml   its sensors: <sensors device mac ip port> holding a <sensor> each
//                                     with attributes Id, Name, SensType, Units, Value, Min, Max, Hyst,
//                                     State, Counter, Time and, in the setup only, Calib, Alarm, Mode
//                                     (enums as the numbers of the interop's Xml*T types)
//   GET /set?id=N&output=V | &min=A&max=B | &name=S | &calib=C   changes sensor N
// The command "sensor ID VALUE" changes a sensor's value and sends a sensor trap.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Net.Sockets;
using System.Text;
using System.Xml.Linq;

namespace DeviceStandIn
{
    /// <summary>
    /// Serves one HTTP request per connection. It reads the request line and headers, decodes a
    /// Basic authorization header and splits the query string. It answers 401 when a user or
    /// password is set and the decoded "user:password" differs; otherwise it passes the path and
    /// query to Answer under the lock on Log. Answer filters the seeded log through Fits, where
    /// type T keeps records of type T-1 and group 2 keeps every record outside group 1, so
    /// type=2&amp;group=2 gives records 5 and 7. The matching records are written as CSV lines or
    /// as packed binary records. The sensor command and /set change Sensors, and reported values
    /// add Calib. State (analog sensors only) and the trap's alarm flag are 1 outside Min to Max.
    /// Unknown paths, and /set with an unknown id, give 404.
    /// </summary>
    public class SensorMonitor : Device
    {
        public string User = "", Password = "";

        public class Record
        {
            public int Id, Time, Type, Group;
            public string Name, Value;
        }

        public readonly List<Record> Log = new List<Record>();

        public class Sensor
        {
            public int Id, SensType, Units, Counter, Alarm, Mode;
            public string Name;
            public double Value, Min, Max, Hyst, Calib;
        }

        // Two temperatures, a humidity, two binary inputs and two relay outputs
        public readonly List<Sensor> Sensors = new List<Sensor>
        {
            new Sensor { Id = 1, Name = "Temperature 1", SensType = 0, Units = 0, Value = 21.5, Min = 10, Max = 30, Hyst = 0.5 },
            new Sensor { Id = 2, Name = "Temperature 2", SensType = 0, Units = 0, Value = 22, Min = 10, Max = 30, Hyst = 0.5 },
            new Sensor { Id = 3, Name = "Humidity", SensType = 0, Units = 3, Value = 45, Min = 20, Max = 80, Hyst = 1 },
            new Sensor { Id = 4, Name = "Input 1", SensType = 2, Units = 6, Value = 0, Alarm = 1 },
            new Sensor { Id = 5, Name = "Input 2", SensType = 2, Units = 6, Value = 1, Counter = 3 },
            new Sensor { Id = 6, Name = "Relay 1", SensType = 4, Units = 6, Value = 0 },
            new Sensor { Id = 7, Name = "Relay 2", SensType = 4, Units = 6, Value = 1 },
        };

        public SensorMonitor()
        {
            MAC = "00:0A:59:00:00:03";
            Name = "Sensor monitor";
            DevType = "Sensor monitor";
            DevTypeNum = 3;
            string[][] log =
            {
                new[] { "0", "1", "Temperature 1", "21.5 °C" }, new[] { "0", "2", "Input 1", "0" },
                new[] { "1", "1", "Temperature 1", "35.2 °C" }, new[] { "0", "3", "Relay 1", "1" },
                new[] { "1", "2", "Input 1", "1" }, new[] { "0", "1", "Humidity", "45.0 %RH" },
                new[] { "1", "3", "Relay 2", "0" }, new[] { "0", "1", "Temperature 2", "22.0 °C" },
            };
            for (int i = 0; i < log.Length; i++)
                Log.Add(new Record { Id = i + 1, Time = 1765800000 + 600 * i, Type = int.Parse(log[i][0]), Group = int.Parse(log[i][1]), Name = log[i][2], Value = log[i][3] });
        }

        private static bool Fits(Record record, int type, int group)
        {
            bool typeFits = type == 0 || record.Type == type - 1;
            bool groupFits = group == 0 || (group == 1 && record.Group == 1) || (group == 2 && record.Group > 1) || (group > 2 && record.Group == group - 1);
            return typeFits && groupFits;
        }

        private static string Csv(Record record)
        {
            return string.Join(";", record.Id, new DateTime(1970, 1, 1).AddSeconds(record.Time).ToString("yyyy-MM-dd HH:mm:ss"),
                record.Type == 1 ? "Alarm" : "Normal", new[] { "", "Sensor", "Input", "Output" }[record.Group], record.Name, record.Value) + "\n";
        }

        private static byte[] Bin(Record record)
        {
            var data = new MemoryStream();
            var writer = new BinaryWriter(data);
            byte[] name = Encoding.UTF8.GetBytes(record.Name), value = Encoding.UTF8.GetBytes(record.Value);
            writer.Write(record.Id);
            writer.Write(record.Time);
            writer.Write((byte)record.Type);
            writer.Write((byte)record.Group);
            writer.Write((byte)name.Length);
            writer.Write(name);
            writer.Write((byte)value.Length);
            writer.Write(value);
            return data.ToArray();
        }

        public override string Command(string verb, string argument)
        {
            if (verb != "sensor") return null;
            string[] words = argument.Split(' ');
            Sensor sensor;
            lock (Log)
            {
                sensor = Sensors.Find(s => s.Id.ToString() == words[0]);
                sensor.Value = Number(words[1]);
            }
            double value = sensor.Value + sensor.Calib;
            int unit = sensor.Units <= 5 ? sensor.Units : sensor.Units == 6 ? 8 : 9;
            Traps.Send(6, 2, sensor.Name, sensor.Id, sensor.Id, (int)Math.Round(value * 10), unit, value < sensor.Min || value > sensor.Max ? 1 : 0, Name, MAC);
            return sensor.Name + " " + value;
        }

        private string Xml(bool setup)
        {
            var document = new XElement("sensors", new XAttribute("device", Name), new XAttribute("mac", MAC),
                new XAttribute("ip", IP), new XAttribute("port", Port));
            foreach (Sensor sensor in Sensors)
            {
                double value = sensor.Value + sensor.Calib;
                bool analog = sensor.SensType == 0;
                var element = new XElement("sensor", new XAttribute("Id", sensor.Id), new XAttribute("Name", sensor.Name),
                    new XAttribute("SensType", sensor.SensType), new XAttribute("Units", sensor.Units), new XAttribute("Value", value),
                    new XAttribute("Min", sensor.Min), new XAttribute("Max", sensor.Max), new XAttribute("Hyst", sensor.Hyst),
                    new XAttribute("State", analog && (value < sensor.Min || value > sensor.Max) ? 1 : 0),
                    new XAttribute("Counter", sensor.Counter), new XAttribute("Time", 1765800000));
                if (setup)
                    element.Add(new XAttribute("Calib", sensor.Calib), new XAttribute("Alarm", sensor.Alarm), new XAttribute("Mode", sensor.Mode));
                document.Add(element);
            }
            return document.ToString();
        }

        private static double Number(string text)
        {
            return double.Parse(text, CultureInfo.InvariantCulture);
        }

        protected override void Serve(TcpClient client)
        {
            var reader = new StreamReader(client.GetStream(), Encoding.ASCII);
            string[] request = reader.ReadLine().Split(' ');
            string authorization = "", line;
            while ((line = reader.ReadLine()) != null && line != "")
                if (line.StartsWith("Authorization: Basic ", StringComparison.OrdinalIgnoreCase))
                    authorization = Encoding.UTF8.GetString(Convert.FromBase64String(line.Substring(21).Trim()));
            string[] target = request[1].Split('?');
            var query = new Dictionary<string, string>();
            if (target.Length > 1)
                foreach (string pair in target[1].Split('&'))
                    query[pair.Split('=')[0]] = Uri.UnescapeDataString(pair.Substring(pair.IndexOf('=') + 1));
            int code = 200;
            byte[] body;
            if ((User != "" || Password != "") && authorization != User + ":" + Password)
            {
                code = 401;
                body = Encoding.UTF8.GetBytes("wrong user or password");
            }
            else
                lock (Log) body = Answer(target[0], query, ref code);
            var head = Encoding.ASCII.GetBytes(string.Format("HTTP/1.0 {0} {1}\r\nContent-Length: {2}\r\nConnection: close\r\n{3}\r\n",
                code, code == 200 ? "OK" : code == 401 ? "Unauthorized" : "Not Found", body.Length,
                code == 401 ? "WWW-Authenticate: Basic realm=\"device\"\r\n" : ""));
            client.GetStream().Write(head, 0, head.Length);
            client.GetStream().Write(body, 0, body.Length);
        }

        private byte[] Answer(string path, Dictionary<string, string> query, ref int code)
        {
            switch (path)
            {
                case "/log/info":
                    return Encoding.UTF8.GetBytes("records " + Log.Count);
                case "/log.csv":
                case "/log.bin":
                    IEnumerable<Record> records = Log.Where(r => Fits(r, int.Parse(query["type"]), int.Parse(query["group"])));
                    return path == "/log.csv" ? Encoding.UTF8.GetBytes(string.Concat(records.Select(Csv))) : records.SelectMany(Bin).ToArray();
                case "/log/delete":
                    var ids = query["ids"].Split(',');
                    Log.RemoveAll(r => ids.Contains(r.Id.ToString()));
                    return Encoding.UTF8.GetBytes("records " + Log.Count);
                case "/log/deleteall":
                    Log.Clear();
                    return Encoding.UTF8.GetBytes("records 0");
                case "/values.xml":
                case "/setup.xml":
                    return Encoding.UTF8.GetBytes(Xml(path == "/setup.xml"));
                case "/set":
                    Sensor sensor = Sensors.Find(s => s.Id.ToString() == query["id"]);
                    if (sensor == null) break;
                    if (query.ContainsKey("output")) sensor.Value = Number(query["output"]) != 0 ? 1 : 0;
                    if (query.ContainsKey("min")) sensor.Min = Number(query["min"]);
                    if (query.ContainsKey("max")) sensor.Max = Number(query["max"]);
                    if (query.ContainsKey("name")) sensor.Name = query["name"];
                    if (query.ContainsKey("calib")) sensor.Calib = Number(query["calib"]);
                    return Encoding.UTF8.GetBytes("set");
            }
            code = 404;
            return Encoding.UTF8.GetBytes("no such page");
        }
    }
}
