/*
 * Three sealed adapter classes each implement an event interface and forward every incoming call,
 * with its arguments unchanged, to a matching public delegate field. A caller fills in those
 * fields and hands the object to whatever raises the interface's events. A field left null turns
 * that event into a silent no-op. The classes share no state, and each keeps its own delegates and
 * its own m_dwCookie integer.
 */
using System.Runtime.InteropServices;

namespace PosDamAx
{
    /// <summary>
    /// FHidden marks the type as hidden in the type library, and ClassInterfaceType.None stops COM
    /// from generating a class interface, so COM clients see only the implemented event interface.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class IPosLogEvents_SinkHelper : IPosLogEvents
    {
        /// <summary>
        /// Each delegate field may hold a combined multicast delegate, and invoking it runs every
        /// attached handler in the order they were combined.
        /// </summary>
        public IPosLogEvents_OnStatusEventHandler m_OnStatusDelegate;

        public IPosLogEvents_OnReadEventHandler m_OnReadDelegate;

        public IPosLogEvents_OnDownloadEventHandler m_OnDownloadDelegate;

        public IPosLogEvents_OnDeleteEventHandler m_OnDeleteDelegate;

        public IPosLogEvents_OnErrorEventHandler m_OnErrorDelegate;

        /// <summary>
        /// Holds an integer set from outside, and nothing in this class reads or interprets it.
        /// </summary>
        public int m_dwCookie;

        public void OnStatus(PosLogStatusEventT AStatusEvent, PosLogStatusT AStatus)
        {
            // The null check makes an unsubscribed event return quietly. Without it the call would
            // throw a NullReferenceException back to whoever raised the event.
            if (this.m_OnStatusDelegate != null)
            {
                this.m_OnStatusDelegate(AStatusEvent, AStatus);
            }
        }

        public void OnRead(int ASize)
        {
            if (this.m_OnReadDelegate != null)
            {
                this.m_OnReadDelegate(ASize);
            }
        }

        public void OnDownload(int ACsv, int ACount)
        {
            if (this.m_OnDownloadDelegate != null)
            {
                this.m_OnDownloadDelegate(ACsv, ACount);
            }
        }

        public void OnDelete(int AAll)
        {
            if (this.m_OnDeleteDelegate != null)
            {
                this.m_OnDeleteDelegate(AAll);
            }
        }

        public void OnError(PosLogErrorT ACode)
        {
            if (this.m_OnErrorDelegate != null)
            {
                this.m_OnErrorDelegate(ACode);
            }
        }

        /// <summary>
        /// Internal, so only code in this assembly can construct the helper, while COM still
        /// reaches it through its interface.
        /// </summary>
        internal IPosLogEvents_SinkHelper()
        {
        }
    }

    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class ISnmpTrapsEvents_SinkHelper : ISnmpTrapsEvents
    {
        /// <summary>
        /// Follows the same pattern as the log sink, with one delegate per interface method, each
        /// invoked only when non-null.
        /// </summary>
        public ISnmpTrapsEvents_OnInputEventHandler m_OnInputDelegate;

        public ISnmpTrapsEvents_OnAlarmEventHandler m_OnAlarmDelegate;

        public ISnmpTrapsEvents_OnSensorEventHandler m_OnSensorDelegate;

        public ISnmpTrapsEvents_OnAgentEventHandler m_OnAgentDelegate;

        public ISnmpTrapsEvents_OnStatusEventHandler m_OnStatusDelegate;

        public int m_dwCookie;

        /// <summary>
        /// All eight arguments pass straight through with no validation, so null or empty strings
        /// reach the handler exactly as received.
        /// </summary>
        public void OnInput(string AName, bool AAlarm, bool AValue, int ASrcIdx, string AIP, int APort, string ADevName, string AMAC)
        {
            if (this.m_OnInputDelegate != null)
            {
                this.m_OnInputDelegate(AName, AAlarm, AValue, ASrcIdx, AIP, APort, ADevName, AMAC);
            }
        }

        public void OnAlarm(bool ANewAlarm, int AId, SnmpTrapsAlarmDescT ADesc, int ASrcIdx, string ACommunity, string AIP, int APort, string ADevName, string AMAC)
        {
            if (this.m_OnAlarmDelegate != null)
            {
                this.m_OnAlarmDelegate(ANewAlarm, AId, ADesc, ASrcIdx, ACommunity, AIP, APort, ADevName, AMAC);
            }
        }

        /// <summary>
        /// AValue arrives as a double, and its unit travels separately in AUnit, so handlers must
        /// pair the two themselves.
        /// </summary>
        public void OnSensor(string AName, int AId, SnmpTrapsSensStateT AState, double AValue, SnmpTrapsUnitT AUnit, int ASrcIdx, string AIP, int APort, string ADevName, string AMAC)
        {
            if (this.m_OnSensorDelegate != null)
            {
                this.m_OnSensorDelegate(AName, AId, AState, AValue, AUnit, ASrcIdx, AIP, APort, ADevName, AMAC);
            }
        }

        public void OnAgent(SnmpTrapsAgentTypeT AType, string AIP, int APort, string ADevName, string AMAC)
        {
            if (this.m_OnAgentDelegate != null)
            {
                this.m_OnAgentDelegate(AType, AIP, APort, ADevName, AMAC);
            }
        }

        public void OnStatus(SnmpTrapsStatusT AStatus, SnmpTrapsCodeT ACode)
        {
            if (this.m_OnStatusDelegate != null)
            {
                this.m_OnStatusDelegate(AStatus, ACode);
            }
        }

        internal ISnmpTrapsEvents_SinkHelper()
        {
        }
    }

    /// <summary>
    /// Uses the same COM visibility settings as the other two helpers.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class IIoXmlEvents_SinkHelper : IIoXmlEvents
    {
        public IIoXmlEvents_OnStatusEventHandler m_OnStatusDelegate;

        public IIoXmlEvents_OnValuesXmlEventHandler m_OnValuesXmlDelegate;

        public IIoXmlEvents_OnSetupXmlEventHandler m_OnSetupXmlDelegate;

        public IIoXmlEvents_OnErrorEventHandler m_OnErrorDelegate;

        public int m_dwCookie;

        public void OnStatus(IoXmlStatusEventT AStatusEvent, IoXmlStatusT AStatus)
        {
            if (this.m_OnStatusDelegate != null)
            {
                this.m_OnStatusDelegate(AStatusEvent, AStatus);
            }
        }

        /// <summary>
        /// ACount is forwarded as is, and zero or negative counts are not filtered here.
        /// </summary>
        public void OnValuesXml(int ACount)
        {
            if (this.m_OnValuesXmlDelegate != null)
            {
                this.m_OnValuesXmlDelegate(ACount);
            }
        }

        public void OnSetupXml(IoXmlStatusT AStatus, int ACount)
        {
            if (this.m_OnSetupXmlDelegate != null)
            {
                this.m_OnSetupXmlDelegate(AStatus, ACount);
            }
        }

        public void OnError(IoXmlErrorT ACode)
        {
            if (this.m_OnErrorDelegate != null)
            {
                this.m_OnErrorDelegate(ACode);
            }
        }

        /// <summary>
        /// Internal constructor, so instances can come only from code inside this assembly.
        /// </summary>
        internal IIoXmlEvents_SinkHelper()
        {
        }
    }
}
