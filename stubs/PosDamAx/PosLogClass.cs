// Stand-in for the log component (PosLogClass of PosDamAx): downloads a sensor monitor's log over HTTP
// with basic authentication (the device stand-in's stubs/device/SensorMonitor.cs), as CSV lines or BIN
// records, writes it to a file and deletes it on the device. Reports through IPosLogEvents on the
// thread that created it.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Runtime.InteropServices.ComTypes;
using System.Text;
using System.Threading;
using ComStandIn;

namespace PosDamAx
{
    public class PosLogClass : PosLog, IConnectionPointContainer
    {
        private readonly ConnectionPoint events;
        private PosLogStatusT status = PosLogStatusT.posclose;
        private string lastError = "";
        private byte[] downloaded = new byte[0];
        private List<string> downloadedRecords = new List<string>();
        private List<string> lines = new List<string>();
        private int nextLine;

        public PosLogClass()
        {
            events = new ConnectionPoint(this, typeof(IPosLogEvents));
            Username = "";
            Password = "";
        }

        public string IP { get; set; }
        public int Port { get; set; }
        public string Username { get; set; }
        public string Password { get; set; }
        public int Csv { get; set; }
        public PosLogRecTypeT RecType { get; set; }
        public PosLogRecGroupT RecGroup { get; set; }

        private void Advise(IPosLogEvents_SinkHelper sink)
        {
            events.Advise(sink, out sink.m_dwCookie);
        }

        public event IPosLogEvents_OnStatusEventHandler OnStatus
        {
            add { Advise(new IPosLogEvents_SinkHelper { m_OnStatusDelegate = value }); }
            remove { events.Unadvise<IPosLogEvents_SinkHelper>(sink => sink.m_OnStatusDelegate, value); }
        }

        public event IPosLogEvents_OnReadEventHandler OnRead
        {
            add { Advise(new IPosLogEvents_SinkHelper { m_OnReadDelegate = value }); }
            remove { events.Unadvise<IPosLogEvents_SinkHelper>(sink => sink.m_OnReadDelegate, value); }
        }

        public event IPosLogEvents_OnDownloadEventHandler OnDownload
        {
            add { Advise(new IPosLogEvents_SinkHelper { m_OnDownloadDelegate = value }); }
            remove { events.Unadvise<IPosLogEvents_SinkHelper>(sink => sink.m_OnDownloadDelegate, value); }
        }

        public event IPosLogEvents_OnDeleteEventHandler OnDelete
        {
            add { Advise(new IPosLogEvents_SinkHelper { m_OnDeleteDelegate = value }); }
            remove { events.Unadvise<IPosLogEvents_SinkHelper>(sink => sink.m_OnDeleteDelegate, value); }
        }

        public event IPosLogEvents_OnErrorEventHandler OnError
        {
            add { Advise(new IPosLogEvents_SinkHelper { m_OnErrorDelegate = value }); }
            remove { events.Unadvise<IPosLogEvents_SinkHelper>(sink => sink.m_OnErrorDelegate, value); }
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

        // Runs the request on its own thread; on failure the status goes back and the error is raised
        private void Run(PosLogStatusT back, PosLogErrorT error, Action request)
        {
            new Thread(() =>
            {
                try { request(); }
                catch (Exception e)
                {
                    events.Post(() =>
                    {
                        status = back;
                        lastError = e.Message;
                        events.Call<IPosLogEvents>(sink => sink.OnError(error));
                    });
                }
            }) { IsBackground = true }.Start();
        }

        private byte[] Request(string path)
        {
            return Http.Read(IP, Port, path, Username, Password);
        }

        public int Open()
        {
            if (status != PosLogStatusT.posclose) return 1;
            Run(PosLogStatusT.posclose, PosLogErrorT.poserropen, () =>
            {
                Request("/log/info");
                events.Post(() =>
                {
                    status = PosLogStatusT.posopen;
                    events.Call<IPosLogEvents>(sink => sink.OnStatus(PosLogStatusEventT.posopened, status));
                });
            });
            return 0;
        }

        public int Close()
        {
            if (status == PosLogStatusT.posclose) return 1;
            status = PosLogStatusT.posclose;
            events.Raise<IPosLogEvents>(sink => sink.OnStatus(PosLogStatusEventT.posclosed, PosLogStatusT.posclose));
            return 0;
        }

        public PosLogStatusT GetStatus()
        {
            return status;
        }

        // Starts an operation: posstart, then the request's own events
        private int Start(PosLogStatusT operation, PosLogErrorT error, Action request)
        {
            if (status != PosLogStatusT.posopen) return 1;
            status = operation;
            events.Raise<IPosLogEvents>(sink => sink.OnStatus(PosLogStatusEventT.posstart, operation));
            Run(PosLogStatusT.posopen, error, () =>
            {
                events.Raise<IPosLogEvents>(sink => sink.OnStatus(PosLogStatusEventT.posprogress, operation));
                request();
            });
            return 0;
        }

        public int GetLogFile()
        {
            int csv = Csv;
            string path = (csv == 1 ? "/log.csv" : "/log.bin") + "?type=" + (int)RecType + "&group=" + (int)RecGroup;
            return Start(csv == 1 ? PosLogStatusT.posdowncsv : PosLogStatusT.posdownbin,
                csv == 1 ? PosLogErrorT.poserrdowncsv : PosLogErrorT.poserrdownbin, () =>
            {
                var data = new MemoryStream();
                using (Stream response = Http.Get(IP, Port, path, Username, Password))
                {
                    var chunk = new byte[512];
                    for (int size; (size = response.Read(chunk, 0, chunk.Length)) > 0; )
                    {
                        int read = size;
                        data.Write(chunk, 0, read);
                        events.Raise<IPosLogEvents>(sink => sink.OnRead(read));
                    }
                }
                byte[] log = data.ToArray();
                List<string> records = csv == 1 ? CsvLines(log) : BinToCsv(log);
                events.Post(() =>
                {
                    downloaded = log;
                    downloadedRecords = records;
                    lines = csv == 1 ? records : new List<string>();
                    nextLine = 0;
                    status = PosLogStatusT.posopen;
                    events.Call<IPosLogEvents>(sink => sink.OnDownload(csv, records.Count));
                });
            });
        }

        private static List<string> CsvLines(byte[] data)
        {
            return Encoding.UTF8.GetString(data).Split('\n').Where(line => line != "").ToList();
        }

        // The device's BIN records: int id, int time (Unix seconds), byte type (0 normal, 1 alarm),
        // byte group (1 sensor, 2 input, 3 output), then name and value, each a length byte and UTF-8
        private static List<string> BinToCsv(byte[] data)
        {
            var records = new List<string>();
            var reader = new BinaryReader(new MemoryStream(data), Encoding.UTF8);
            while (reader.BaseStream.Position < data.Length)
            {
                int id = reader.ReadInt32();
                DateTime time = new DateTime(1970, 1, 1).AddSeconds(reader.ReadInt32());
                string type = reader.ReadByte() == 1 ? "Alarm" : "Normal";
                string group = new[] { "", "Sensor", "Input", "Output" }[reader.ReadByte()];
                string name = Encoding.UTF8.GetString(reader.ReadBytes(reader.ReadByte()));
                string value = Encoding.UTF8.GetString(reader.ReadBytes(reader.ReadByte()));
                records.Add(string.Join(";", id, time.ToString("yyyy-MM-dd HH:mm:ss"), type, group, name, value));
            }
            return records;
        }

        public int ConvertBin2Csv()
        {
            try
            {
                lines = BinToCsv(downloaded);
                nextLine = 0;
                return lines.Count;
            }
            catch (Exception e)
            {
                lastError = "BIN records cut short: " + e.Message;
                events.Raise<IPosLogEvents>(sink => sink.OnError(PosLogErrorT.poserrconvertbin2csv));
                return -1;
            }
        }

        public string ReadLnStr()
        {
            return nextLine < lines.Count ? lines[nextLine++] : "";
        }

        // Appends the download to the file, less the bytes at the file's end that it starts with
        public int WriteToFile(string AName, out int ASeek)
        {
            ASeek = 0;
            try
            {
                byte[] file = File.Exists(AName) ? File.ReadAllBytes(AName) : new byte[0];
                for (int held = Math.Min(file.Length, downloaded.Length); held > 0 && ASeek == 0; held--)
                    if (file.Skip(file.Length - held).SequenceEqual(downloaded.Take(held))) ASeek = held;
                using (var stream = new FileStream(AName, FileMode.Append))
                    stream.Write(downloaded, ASeek, downloaded.Length - ASeek);
                return 0;
            }
            catch (Exception e)
            {
                lastError = e.Message;
                events.Raise<IPosLogEvents>(sink => sink.OnError(PosLogErrorT.poserrwrite));
                return 1;
            }
        }

        public int Delete()
        {
            string ids = string.Join(",", downloadedRecords.Select(line => line.Split(';')[0]));
            return Start(PosLogStatusT.posdel, PosLogErrorT.poserrdel, () =>
            {
                Request("/log/delete?ids=" + ids);
                Deleted(0);
            });
        }

        public int DeleteAll()
        {
            return Start(PosLogStatusT.posdelall, PosLogErrorT.poserrdelall, () =>
            {
                Request("/log/deleteall");
                Deleted(1);
            });
        }

        private void Deleted(int all)
        {
            events.Post(() =>
            {
                status = PosLogStatusT.posopen;
                events.Call<IPosLogEvents>(sink => sink.OnDelete(all));
            });
        }

        public void GetLastError(out int ASdkCode, out int ASysCode, out string ASdkDesc, out string ASysDesc, int AGlobal)
        {
            ASdkCode = 0;
            ASysCode = 0;
            ASdkDesc = lastError;
            ASysDesc = lastError;
        }

        public object ReadLnArray() { throw new NotImplementedException(); }
        public void ResetLn() { throw new NotImplementedException(); }
        public int ReadLn(out object AData) { throw new NotImplementedException(); }
        public object ReadRecArray(out DateTime ATime, out PosLogRecTypeT AType, out PosLogRecGroupT AGroup) { throw new NotImplementedException(); }
        public int LoadFromCsvFile(string AName) { throw new NotImplementedException(); }
        public int LoadFromBinFile(string AName) { throw new NotImplementedException(); }
    }
}
