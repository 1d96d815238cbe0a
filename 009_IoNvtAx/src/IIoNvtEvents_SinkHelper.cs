using System.Diagnostics.CodeAnalysis;
using System.Drawing.Design;
using System.Runtime.InteropServices;
using System.Runtime.Versioning;
using System.Runtime.InteropServices.ComTypes;
using ComTypes = System.Runtime.InteropServices.ComTypes;

namespace IoNvtAx
{
    /// <summary>
    /// COM event sink: the native source calls these methods, and each forwards to its delegate
    /// field only when that field is set.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class IIoNvtEvents_SinkHelper : IIoNvtEvents
    {
        #region Fields
        /// <summary>
        /// Connection cookie; stays 0 until a connection point assigns it, and is needed to
        /// unadvise this sink later.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// Each delegate field holds at most one handler; a null field means that event is ignored.
        /// </summary>
        public IIoNvtEvents_OnStatusEventHandler m_OnStatusDelegate;

        public IIoNvtEvents_OnErrorEventHandler m_OnErrorDelegate;

        public IIoNvtEvents_OnBinaryEventEventHandler m_OnBinaryEventDelegate;

        public IIoNvtEvents_OnReceiveEventHandler m_OnReceiveDelegate;

        public IIoNvtEvents_OnSerialEventHandler m_OnSerialDelegate;

        #endregion Fields


        #region Constructors
        internal IIoNvtEvents_SinkHelper()
        {
            // Every field starts empty, so an event raised before any handler is attached does
            // nothing.
            m_dwCookie = 0;
            m_OnStatusDelegate = null;
            m_OnErrorDelegate = null;
            m_OnBinaryEventDelegate = null;
            m_OnReceiveDelegate = null;
            m_OnSerialDelegate = null;
        }

        #endregion Constructors

        #region IIoNvtEvents_SinkHelper Members
        public void OnStatus(string a, int b, IoNvtStatusEventT c)
        {
            // Without this null check, an event with no handler would throw back into the native
            // caller.
            if (m_OnStatusDelegate != null)
                m_OnStatusDelegate(a, b, c);
        }

        public void OnError(IoNvtErrorT a)
        {
            if (m_OnErrorDelegate != null)
                m_OnErrorDelegate(a);
        }

        public void OnBinaryEvent(IoNvtBinaryEventT a, int b)
        {
            if (m_OnBinaryEventDelegate != null)
                m_OnBinaryEventDelegate(a, b);
        }

        public void OnReceive(int a)
        {
            if (m_OnReceiveDelegate != null)
                m_OnReceiveDelegate(a);
        }

        public void OnSerial(IoNvtBaudrateT a, IoNvtDatasizeT b, IoNvtParityT c, IoNvtHandshakeT d, IoNvtStopbitsT e, int f)
        {
            if (m_OnSerialDelegate != null)
                m_OnSerialDelegate(a, b, c, d, e, f);
        }

        #endregion IIoNvtEvents_SinkHelper Members
    }

}
