// Stand-in for the XML values component (IoXmlClass of PosDamAx): reads a sensor monitor's values and
// setup documents over HTTP with basic authentication (the device stand-in's stubs/device/SensorMonitor.cs)
// into XmlSensorT, and changes outputs, ranges, names and calibrations there. Reports through
// IIoXmlEvents on the thread that created it.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Runtime.InteropServices.ComTypes;
using System.Threading;
using System.Xml;
using ComStandIn;

namespace PosDamAx
{
    public class IoXmlClass : IoXml, IConnectionPointContainer
    {
        private class Sensor
        {
            public string Name, DevName, IP, MAC;
            public XmlSensorT Values;
        }

        private readonly ConnectionPoint events;
        private IoXmlStatusT status = IoXmlStatusT.OpcxIdle;
        private string lastError = "";
        private List<Sensor> values = new List<Sensor>(), setup = new List<Sensor>();

        public IoXmlClass()
        {
            events = new ConnectionPoint(this, typeof(IIoXmlEvents));
            Username = "";
            Password = "";
        }

        public string IP { get; set; }
        public int Port { get; set; }
        public string Username { get; set; }
        public string Password { get; set; }
        public int OldVerSupport { get; set; }

        private void Advise(IIoXmlEvents_SinkHelper sink)
        {
            events.Advise(sink, out sink.m_dwCookie);
        }

        public event IIoXmlEvents_OnStatusEventHandler OnStatus
        {
            add { Advise(new IIoXmlEvents_SinkHelper { m_OnStatusDelegate = value }); }
            remove { events.Unadvise<IIoXmlEvents_SinkHelper>(sink => sink.m_OnStatusDelegate, value); }
        }

        public event IIoXmlEvents_OnValuesXmlEventHandler OnValuesXml
        {
            add { Advise(new IIoXmlEvents_SinkHelper { m_OnValuesXmlDelegate = value }); }
            remove { events.Unadvise<IIoXmlEvents_SinkHelper>(sink => sink.m_OnValuesXmlDelegate, value); }
        }

        public event IIoXmlEvents_OnSetupXmlEventHandler OnSetupXml
        {
            add { Advise(new IIoXmlEvents_SinkHelper { m_OnSetupXmlDelegate = value }); }
            remove { events.Unadvise<IIoXmlEvents_SinkHelper>(sink => sink.m_OnSetupXmlDelegate, value); }
        }

        public event IIoXmlEvents_OnErrorEventHandler OnError
        {
            add { Advise(new IIoXmlEvents_SinkHelper { m_OnErrorDelegate = value }); }
            remove { events.Unadvise<IIoXmlEvents_SinkHelper>(sink => sink.m_OnErrorDelegate, value); }
        }

        /// <summary>
        /// In this stub, EnumConnectionPoints always throws NotImplementedException. A COM
        /// connection point container is expected to return an enumerator over its connection
        /// points.
        /// </summary>
        public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum)
        {
            throw new NotImplementedException();
        }

        /// <summary>
        /// If the IID is not IIoXmlEvents, this stub throws ArgumentException. A COM container
        /// answers that case with the CONNECT_E_NOCONNECTION result instead.
        /// </summary>
        public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP)
        {
            events.Find(ref riid, out ppCP);
        }

        public int Open()
        {
            if (status != IoXmlStatusT.OpcxIdle) return 1;
            status = IoXmlStatusT.OpcxReady;
            events.Raise<IIoXmlEvents>(sink => sink.OnStatus(IoXmlStatusEventT.OpcxOpened, IoXmlStatusT.OpcxReady));
            return 0;
        }

        public int Close()
        {
            if (status == IoXmlStatusT.OpcxIdle) return 1;
            status = IoXmlStatusT.OpcxIdle;
            events.Raise<IIoXmlEvents>(sink => sink.OnStatus(IoXmlStatusEventT.OpcxClosed, IoXmlStatusT.OpcxIdle));
            return 0;
        }

        public IoXmlStatusT GetStatus()
        {
            return status;
        }

        // Runs an action of the device: busy, the action, the request on its own thread, then ready
        private int Action(IoXmlStatusT action, IoXmlErrorT error, string set)
        {
            if (status != IoXmlStatusT.OpcxReady) return 1;
            status = action;
            events.Raise<IIoXmlEvents>(sink => sink.OnStatus(IoXmlStatusEventT.OpcxBusy, action));
            events.Raise<IIoXmlEvents>(sink => sink.OnStatus(IoXmlStatusEventT.OpcxAction, action));
            string ip = IP, user = Username, password = Password;
            int port = Port;
            new Thread(() =>
            {
                try
                {
                    if (set != null) Http.Read(ip, port, "/set?" + set, user, password);
                    bool isValues = action == IoXmlStatusT.OpcxReadValuesXml;
                    List<Sensor> sensors = Parse(Http.Read(ip, port, isValues ? "/values.xml" : "/setup.xml", user, password));
                    events.Post(() =>
                    {
                        status = IoXmlStatusT.OpcxReady;
                        if (isValues)
                        {
                            values = sensors;
                            events.Call<IIoXmlEvents>(sink => sink.OnValuesXml(sensors.Count));
                        }
                        else
                        {
                            setup = sensors;
                            events.Call<IIoXmlEvents>(sink => sink.OnSetupXml(action, sensors.Count));
                        }
                    });
                }
                catch (Exception e)
                {
                    events.Post(() =>
                    {
                        status = IoXmlStatusT.OpcxReady;
                        lastError = e.Message;
                        events.Call<IIoXmlEvents>(sink => sink.OnError(error));
                    });
                }
            }) { IsBackground = true }.Start();
            return 0;
        }

        // The device's document: <sensors device mac ip port> with a <sensor> each, its XmlSensorT
        // fields as attributes named like them (enums as numbers) and its name
        private static List<Sensor> Parse(byte[] document)
        {
            var xml = new XmlDocument();
            xml.LoadXml(System.Text.Encoding.UTF8.GetString(document));
            XmlElement root = xml.DocumentElement;
            var sensors = new List<Sensor>();
            foreach (XmlElement element in root.GetElementsByTagName("sensor"))
            {
                Func<string, float> number = name => element.HasAttribute(name) ? float.Parse(element.GetAttribute(name), CultureInfo.InvariantCulture) : 0;
                sensors.Add(new Sensor
                {
                    Name = element.GetAttribute("Name"),
                    DevName = root.GetAttribute("device"),
                    IP = root.GetAttribute("ip"),
                    MAC = root.GetAttribute("mac"),
                    Values = new XmlSensorT
                    {
                        Family = (XmlFamilyT)number("Family"), Port = int.Parse(root.GetAttribute("port")), Id = (int)number("Id"),
                        Value = number("Value"), Units = (XmlSensorUnitsT)number("Units"), Min = number("Min"), Max = number("Max"),
                        Hyst = number("Hyst"), Counter = (int)number("Counter"), SensType = (XmlSensorTypeT)number("SensType"),
                        Alarm = (XmlSensorAlarmT)number("Alarm"), State = (XmlSensorStateT)number("State"), Time = (int)number("Time"),
                        XmlVer = XmlVersionT.XMLVER_UNKNOWN, Mode = (XmlSensorModeT)number("Mode"), Calib = number("Calib"),
                    },
                });
            }
            return sensors;
        }

        public int GetValuesXml()
        {
            return Action(IoXmlStatusT.OpcxReadValuesXml, IoXmlErrorT.OpcxErrReadValuesXml, null);
        }

        public int GetSetupXml()
        {
            return Action(IoXmlStatusT.OpcxReadSetupXml, IoXmlErrorT.OpcxErrReadSetupXml, null);
        }

        private static string Number(float value)
        {
            return value.ToString(CultureInfo.InvariantCulture);
        }

        public int SetOutput(int AId, int AValue)
        {
            return Action(IoXmlStatusT.OpcxSetOutput, IoXmlErrorT.OpcxErrSetOutput, "id=" + AId + "&output=" + AValue);
        }

        public int SetRange(int AId, float AMin, float AMax)
        {
            return Action(IoXmlStatusT.OpcxSetRange, IoXmlErrorT.OpcxErrSetRange, "id=" + AId + "&min=" + Number(AMin) + "&max=" + Number(AMax));
        }

        public int SetSensName(int AId, string AName)
        {
            return Action(IoXmlStatusT.OpcxSetName, IoXmlErrorT.OpcxErrSetName, "id=" + AId + "&name=" + Uri.EscapeDataString(AName));
        }

        public int SetCalib(int AId, float ACalib)
        {
            return Action(IoXmlStatusT.OpcxSetCalib, IoXmlErrorT.OpcxErrSetCalib, "id=" + AId + "&calib=" + Number(ACalib));
        }

        private static int Get(List<Sensor> sensors, int i, out string AName, out string ADevName, out string AIP, out string AMAC, out XmlSensorT ASensor)
        {
            Sensor sensor = i >= 0 && i < sensors.Count ? sensors[i] : new Sensor();
            AName = sensor.Name;
            ADevName = sensor.DevName;
            AIP = sensor.IP;
            AMAC = sensor.MAC;
            ASensor = sensor.Values;
            return i >= 0 && i < sensors.Count ? 0 : 1;
        }

        public int GetValuesCount()
        {
            return values.Count;
        }

        public int GetValuesSensor(int i, out string AName, out string ADevName, out string AIP, out string AMAC, out XmlSensorT ASensor)
        {
            return Get(values, i, out AName, out ADevName, out AIP, out AMAC, out ASensor);
        }

        public int GetSetupCount()
        {
            return setup.Count;
        }

        public int GetSetupSensor(int i, out string AName, out string ADevName, out string AIP, out string AMAC, out XmlSensorT ASensor)
        {
            return Get(setup, i, out AName, out ADevName, out AIP, out AMAC, out ASensor);
        }

        public int GetCount(int ASetup)
        {
            return ASetup == 1 ? setup.Count : values.Count;
        }

        public int GetSensor(int i, out string AName, out string ADevName, out string AIP, out string AMAC, out XmlSensorT ASensor, int ASetup)
        {
            return Get(ASetup == 1 ? setup : values, i, out AName, out ADevName, out AIP, out AMAC, out ASensor);
        }

        public int IsBinaryInput(XmlSensorTypeT AType)
        {
            return AType == XmlSensorTypeT.TYPE_BINARY_INPUT || AType == XmlSensorTypeT.TYPE_BINARY_INPUT_COUNTER ? 1 : 0;
        }

        public int IsBinaryOutput(XmlSensorTypeT AType)
        {
            return AType == XmlSensorTypeT.TYPE_RELAY_OUTPUT || AType == XmlSensorTypeT.TYPE_RTS_OUTPUT
                || AType == XmlSensorTypeT.TYPE_DTR_OUTPUT || AType == XmlSensorTypeT.TYPE_BINARY_OUTPUT ? 1 : 0;
        }

        public int IsAnalogInput(XmlSensorTypeT AType)
        {
            return AType == XmlSensorTypeT.TYPE_ANALOG_SENSOR_INPUT ? 1 : 0;
        }

        private static readonly string[] Units =
        {
            "°C", "°F", "K", "%RH", "V", "mA", "", "", "", "°C", "kPa", "", "A", "W", "kWh", "Wh", "kW", "MWh", "J", "kJ", "MJ", "GJ", "m3", "m3/h", "lx",
        };

        // One field of the sensor as text
        public string XmlSensorEnumToStr(ref XmlSensorT ASensor, XmlSensorEnumToStrT AField)
        {
            bool binary = IsBinaryInput(ASensor.SensType) == 1 || IsBinaryOutput(ASensor.SensType) == 1;
            switch (AField)
            {
                case XmlSensorEnumToStrT.XMLE2S_FAMILY: return ASensor.Family.ToString();
                case XmlSensorEnumToStrT.XMLE2S_ID: return ASensor.Id.ToString();
                case XmlSensorEnumToStrT.XMLE2S_VALUE: return binary ? (ASensor.Value != 0 ? "On" : "Off") : ASensor.Value.ToString("0.0", CultureInfo.InvariantCulture);
                case XmlSensorEnumToStrT.XMLE2S_MIN: return binary ? "" : ASensor.Min.ToString("0.0", CultureInfo.InvariantCulture);
                case XmlSensorEnumToStrT.XMLE2S_MAX: return binary ? "" : ASensor.Max.ToString("0.0", CultureInfo.InvariantCulture);
                case XmlSensorEnumToStrT.XMLE2S_HYST: return binary ? "" : ASensor.Hyst.ToString("0.0", CultureInfo.InvariantCulture);
                case XmlSensorEnumToStrT.XMLE2S_CALIB: return binary ? "" : ASensor.Calib.ToString("0.0", CultureInfo.InvariantCulture);
                case XmlSensorEnumToStrT.XMLE2S_SENSTYPE: return ASensor.SensType.ToString().Substring(5).Replace('_', ' ').ToLowerInvariant();
                case XmlSensorEnumToStrT.XMLE2S_ALARM: return ASensor.Alarm.ToString().Substring(6).Replace('_', ' ').ToLowerInvariant();
                case XmlSensorEnumToStrT.XMLE2S_STATE: return ASensor.State.ToString().Substring(6).Replace('_', ' ').Trim().ToLowerInvariant();
                case XmlSensorEnumToStrT.XMLE2S_MODE: return ASensor.Mode.ToString().Substring(5).Replace('_', ' ').ToLowerInvariant();
                case XmlSensorEnumToStrT.XMLE2S_TIME: return new DateTime(1970, 1, 1).AddSeconds(ASensor.Time).ToString("yyyy-MM-dd HH:mm:ss");
                case XmlSensorEnumToStrT.XMLE2S_UNITS: return (int)ASensor.Units < Units.Length ? Units[(int)ASensor.Units] : "";
                case XmlSensorEnumToStrT.XMLE2S_COUNTER: return ASensor.Counter.ToString();
            }
            return "";
        }

        public void GetLastError(out int ASdkCode, out int ASysCode, out string ASdkDesc, out string ASysDesc, int AGlobal)
        {
            ASdkCode = 0;
            ASysCode = 0;
            ASdkDesc = lastError;
            ASysDesc = lastError;
        }
    }
}
