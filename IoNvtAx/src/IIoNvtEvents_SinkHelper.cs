/*
 * Receives the IIoNvtEvents callbacks and passes each one on, with its arguments unchanged, to the
 * matching public delegate field. The constructor is internal, so only code in this assembly
 * creates the helper and fills in the delegates it needs. A callback whose delegate is left null
 * does nothing. The integer cookie field sits beside the delegates, but no method of the class
 * uses it.
 */
using System.Diagnostics.CodeAnalysis;
using System.Drawing.Design;
using System.Runtime.InteropServices;
using System.Runtime.Versioning;
using System.Runtime.InteropServices.ComTypes;
using ComTypes = System.Runtime.InteropServices.ComTypes;

namespace IoNvtAx
{
    /// <summary>
    /// FHidden keeps the class out of type library browsers, and ClassInterfaceType.None exposes
    /// only the implemented IIoNvtEvents interface to COM rather than a generated class interface.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class IIoNvtEvents_SinkHelper : IIoNvtEvents
    {
        #region Fields
        /// <summary>
        /// The constructor sets this to zero, and no method here reads or changes it after that.
        /// </summary>
        public int m_dwCookie;

        public IIoNvtEvents_OnStatusEventHandler m_OnStatusDelegate;

        public IIoNvtEvents_OnErrorEventHandler m_OnErrorDelegate;

        public IIoNvtEvents_OnBinaryEventEventHandler m_OnBinaryEventDelegate;

        public IIoNvtEvents_OnReceiveEventHandler m_OnReceiveDelegate;

        public IIoNvtEvents_OnSerialEventHandler m_OnSerialDelegate;

        #endregion Fields


        #region Constructors
        internal IIoNvtEvents_SinkHelper()
        {
            m_dwCookie = 0;
            m_OnStatusDelegate = null;
            m_OnErrorDelegate = null;
            m_OnBinaryEventDelegate = null;
            m_OnReceiveDelegate = null;
            m_OnSerialDelegate = null;
        }

        #endregion Constructors

        #region IIoNvtEvents_SinkHelper Members
        public void OnStatus(string AIP, int APort, IoNvtStatusEventT AStatus)
        {
            if (m_OnStatusDelegate != null)
                m_OnStatusDelegate(AIP, APort, AStatus);
        }

        /// <summary>
        /// Every handler follows the same pattern: if its delegate is null the call returns without
        /// effect, and otherwise the delegate receives exactly the arguments passed in.
        /// </summary>
        public void OnError(IoNvtErrorT ACode)
        {
            if (m_OnErrorDelegate != null)
                m_OnErrorDelegate(ACode);
        }

        public void OnBinaryEvent(IoNvtBinaryEventT AEvent, int AValue)
        {
            if (m_OnBinaryEventDelegate != null)
                m_OnBinaryEventDelegate(AEvent, AValue);
        }

        public void OnReceive(int ASize)
        {
            if (m_OnReceiveDelegate != null)
                m_OnReceiveDelegate(ASize);
        }

        public void OnSerial(IoNvtBaudrateT ABaudrate, IoNvtDatasizeT ADatasize, IoNvtParityT AParity, IoNvtHandshakeT AHandshake, IoNvtStopbitsT AStopbits, int ASet)
        {
            if (m_OnSerialDelegate != null)
                m_OnSerialDelegate(ABaudrate, ADatasize, AParity, AHandshake, AStopbits, ASet);
        }

        #endregion IIoNvtEvents_SinkHelper Members
    }

}
