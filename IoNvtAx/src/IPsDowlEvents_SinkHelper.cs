/*
 * Receives the IPsDowlEvents callbacks and passes each one on to a matching public delegate field,
 * with the arguments unchanged. Code in this assembly creates the helper through the internal
 * constructor, which starts every delegate as null and the cookie as zero. It then assigns the
 * handlers it wants. Any callback still lacking a delegate returns silently, so assigning only
 * some of the delegates is enough.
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
    /// These attributes hide the class from type library browsers and stop a class interface from
    /// being generated, so COM sees the class only through IPsDowlEvents.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class IPsDowlEvents_SinkHelper : IPsDowlEvents
    {
        #region Fields
        /// <summary>
        /// This starts at zero, and the event methods below never touch it.
        /// </summary>
        public int m_dwCookie;

        public IPsDowlEvents_OnStatusEventHandler m_OnStatusDelegate;

        public IPsDowlEvents_OnReceiveEventHandler m_OnReceiveDelegate;

        public IPsDowlEvents_OnAutoDetectEventHandler m_OnAutoDetectDelegate;

        public IPsDowlEvents_OnDisconnectEventHandler m_OnDisconnectDelegate;

        public IPsDowlEvents_OnErrorEventHandler m_OnErrorDelegate;

        #endregion Fields


        #region Constructors
        internal IPsDowlEvents_SinkHelper()
        {
            m_dwCookie = 0;
            m_OnStatusDelegate = null;
            m_OnReceiveDelegate = null;
            m_OnAutoDetectDelegate = null;
            m_OnDisconnectDelegate = null;
            m_OnErrorDelegate = null;
        }

        #endregion Constructors

        #region IPsDowlEvents_SinkHelper Members
        public void OnStatus(string AIP, int APort, PsDowlStatusT AStatus)
        {
            if (m_OnStatusDelegate != null)
                m_OnStatusDelegate(AIP, APort, AStatus);
        }

        public void OnReceive(int ASize)
        {
            if (m_OnReceiveDelegate != null)
                m_OnReceiveDelegate(ASize);
        }

        public void OnAutoDetect(int ARepBuf, int ANvt, int ATea)
        {
            if (m_OnAutoDetectDelegate != null)
                m_OnAutoDetectDelegate(ARepBuf, ANvt, ATea);
        }

        /// <summary>
        /// OnDisconnect forwards the endpoint, the status and the integer AReady as one call, with
        /// no change to any value.
        /// </summary>
        public void OnDisconnect(string AIP, int APort, PsDowlStatusT AStatus, int AReady)
        {
            if (m_OnDisconnectDelegate != null)
                m_OnDisconnectDelegate(AIP, APort, AStatus, AReady);
        }

        /// <summary>
        /// The error enum, the numeric SDK code and its description string all go to the delegate
        /// together, in that order.
        /// </summary>
        public void OnError(PsDowlErrorT ACode, int ASdkCode, string ASdkDesc)
        {
            if (m_OnErrorDelegate != null)
                m_OnErrorDelegate(ACode, ASdkCode, ASdkDesc);
        }

        #endregion IPsDowlEvents_SinkHelper Members
    }

}
