using System.Runtime.InteropServices;

namespace PosDamAx
{
    /// <summary>
    /// COM event sink: each method is called when the device control raises the matching event, and
    /// forwards it to the delegate the host registered, if any. Hidden from the type library and
    /// exposing no class interface, so COM sees it only through IPosLogEvents.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class IPosLogEvents_SinkHelper : IPosLogEvents
    {
        public IPosLogEvents_OnStatusEventHandler m_OnStatusDelegate;

        public IPosLogEvents_OnReadEventHandler m_OnReadDelegate;

        public IPosLogEvents_OnDownloadEventHandler m_OnDownloadDelegate;

        public IPosLogEvents_OnDeleteEventHandler m_OnDeleteDelegate;

        public IPosLogEvents_OnErrorEventHandler m_OnErrorDelegate;

        /// <summary>
        /// Connection cookie for this sink's advise; keep it so the same connection can be
        /// unadvised later.
        /// </summary>
        public int m_dwCookie;

        public void OnStatus(PosLogStatusEventT a, PosLogStatusT b)
        {
            // An event with no registered handler is dropped silently instead of throwing, since
            // the sink implements every interface method whether or not the host subscribed.
            if (this.m_OnStatusDelegate != null)
            {
                this.m_OnStatusDelegate(a, b);
            }
        }

        public void OnRead(int a)
        {
            if (this.m_OnReadDelegate != null)
            {
                this.m_OnReadDelegate(a);
            }
        }

        public void OnDownload(int a, int b)
        {
            if (this.m_OnDownloadDelegate != null)
            {
                this.m_OnDownloadDelegate(a, b);
            }
        }

        public void OnDelete(int a)
        {
            if (this.m_OnDeleteDelegate != null)
            {
                this.m_OnDeleteDelegate(a);
            }
        }

        public void OnError(PosLogErrorT a)
        {
            if (this.m_OnErrorDelegate != null)
            {
                this.m_OnErrorDelegate(a);
            }
        }

        /// <summary>
        /// Internal so only this assembly creates sinks; host code subscribes through the delegates
        /// instead.
        /// </summary>
        internal IPosLogEvents_SinkHelper()
        {
        }
    }

    /// <summary>
    /// Sink for trap events: forwards input, alarm, sensor, agent and status notifications
    /// unchanged, in the same argument order, to the registered delegates.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class ISnmpTrapsEvents_SinkHelper : ISnmpTrapsEvents
    {
        public ISnmpTrapsEvents_OnInputEventHandler m_OnInputDelegate;

        public ISnmpTrapsEvents_OnAlarmEventHandler m_OnAlarmDelegate;

        public ISnmpTrapsEvents_OnSensorEventHandler m_OnSensorDelegate;

        public ISnmpTrapsEvents_OnAgentEventHandler m_OnAgentDelegate;

        public ISnmpTrapsEvents_OnStatusEventHandler m_OnStatusDelegate;

        /// <summary>
        /// Cookie from advising this sink on the connection point; needed to disconnect it.
        /// </summary>
        public int m_dwCookie;

        public void OnInput(string a, bool b, bool c, int d, string e, int f, string g, string h)
        {
            if (this.m_OnInputDelegate != null)
            {
                this.m_OnInputDelegate(a, b, c, d, e, f, g, h);
            }
        }

        public void OnAlarm(bool a, int b, SnmpTrapsAlarmDescT c, int d, string e, string f, int g, string h, string i)
        {
            if (this.m_OnAlarmDelegate != null)
            {
                this.m_OnAlarmDelegate(a, b, c, d, e, f, g, h, i);
            }
        }

        public void OnSensor(string a, int b, SnmpTrapsSensStateT c, double d, SnmpTrapsUnitT e, int f, string g, int h, string i, string j)
        {
            if (this.m_OnSensorDelegate != null)
            {
                this.m_OnSensorDelegate(a, b, c, d, e, f, g, h, i, j);
            }
        }

        public void OnAgent(SnmpTrapsAgentTypeT a, string b, int c, string d, string e)
        {
            if (this.m_OnAgentDelegate != null)
            {
                this.m_OnAgentDelegate(a, b, c, d, e);
            }
        }

        public void OnStatus(SnmpTrapsStatusT a, SnmpTrapsCodeT b)
        {
            if (this.m_OnStatusDelegate != null)
            {
                this.m_OnStatusDelegate(a, b);
            }
        }

        internal ISnmpTrapsEvents_SinkHelper()
        {
        }
    }

    /// <summary>
    /// Sink for XML events: status, values, setup and error notifications go to the registered
    /// delegates; an unset delegate means the event is ignored.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class IIoXmlEvents_SinkHelper : IIoXmlEvents
    {
        public IIoXmlEvents_OnStatusEventHandler m_OnStatusDelegate;

        public IIoXmlEvents_OnValuesXmlEventHandler m_OnValuesXmlDelegate;

        public IIoXmlEvents_OnSetupXmlEventHandler m_OnSetupXmlDelegate;

        public IIoXmlEvents_OnErrorEventHandler m_OnErrorDelegate;

        /// <summary>
        /// Cookie identifying this sink's connection, kept for unadvising.
        /// </summary>
        public int m_dwCookie;

        public void OnStatus(IoXmlStatusEventT a, IoXmlStatusT b)
        {
            if (this.m_OnStatusDelegate != null)
            {
                this.m_OnStatusDelegate(a, b);
            }
        }

        public void OnValuesXml(int a)
        {
            if (this.m_OnValuesXmlDelegate != null)
            {
                this.m_OnValuesXmlDelegate(a);
            }
        }

        public void OnSetupXml(IoXmlStatusT a, int b)
        {
            if (this.m_OnSetupXmlDelegate != null)
            {
                this.m_OnSetupXmlDelegate(a, b);
            }
        }

        public void OnError(IoXmlErrorT a)
        {
            if (this.m_OnErrorDelegate != null)
            {
                this.m_OnErrorDelegate(a);
            }
        }

        internal IIoXmlEvents_SinkHelper()
        {
        }
    }
}
