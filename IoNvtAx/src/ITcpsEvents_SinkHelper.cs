/*
 * Receives the ITcpsEvents callbacks and passes each one on to a matching public delegate field.
 * The constructor is internal and sets the delegates to null and the cookie to zero. Assigning a
 * delegate later turns on forwarding for that callback, and a null delegate makes the callback a
 * no-op. The cookie is not used by any method here.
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
    /// FHidden keeps the class out of type library listings, and ClassInterfaceType.None makes
    /// ITcpsEvents the only interface COM sees on it.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class ITcpsEvents_SinkHelper : ITcpsEvents
    {
        #region Fields
        public int m_dwCookie;

        public ITcpsEvents_OnStatusEventHandler m_OnStatusDelegate;

        public ITcpsEvents_OnErrorEventHandler m_OnErrorDelegate;

        public ITcpsEvents_OnWriteEventHandler m_OnWriteDelegate;

        public ITcpsEvents_OnReadEventHandler m_OnReadDelegate;

        public ITcpsEvents_OnCmdEventHandler m_OnCmdDelegate;

        #endregion Fields


        #region Constructors
        internal ITcpsEvents_SinkHelper()
        {
            m_dwCookie = 0;
            m_OnStatusDelegate = null;
            m_OnErrorDelegate = null;
            m_OnWriteDelegate = null;
            m_OnReadDelegate = null;
            m_OnCmdDelegate = null;
        }

        #endregion Constructors

        #region ITcpsEvents_SinkHelper Members
        public void OnStatus(TcpsStatusEventT AStatus)
        {
            if (m_OnStatusDelegate != null)
                m_OnStatusDelegate(AStatus);
        }

        public void OnError(TcpsErrorT ACode, int ASdkCode, string ASdkDesc)
        {
            if (m_OnErrorDelegate != null)
                m_OnErrorDelegate(ACode, ASdkCode, ASdkDesc);
        }

        /// <summary>
        /// OnWrite, OnRead and OnCmd take no arguments, so each one simply calls its delegate with
        /// none when a delegate has been assigned.
        /// </summary>
        public void OnWrite()
        {
            if (m_OnWriteDelegate != null)
                m_OnWriteDelegate();
        }

        public void OnRead()
        {
            if (m_OnReadDelegate != null)
                m_OnReadDelegate();
        }

        public void OnCmd()
        {
            if (m_OnCmdDelegate != null)
                m_OnCmdDelegate();
        }

        #endregion ITcpsEvents_SinkHelper Members
    }

}
