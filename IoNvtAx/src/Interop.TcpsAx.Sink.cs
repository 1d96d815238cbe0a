namespace IoNvtAx
{
	/// <summary>
	/// internal class that implements the outgoing interface methods
	/// this is a sink that can take callbacks when the actual event
	/// is fired
	/// this class would have been private to the Event Provider except it needs to be accessed
	/// by the Event Provider to set the delegates and the cookie ids
	/// </summary>	
	internal class ITcpsEvents_SinkHelper : ITcpsEvents
	{
		/// <summary>
		/// cookie is a windows term for the connection between the connectable object and the sink that 
		/// implements ITcpsEvents interface
		/// </summary>
		public int m_dwCookie;

		/// <summary>
		/// specific type of event delegate as defined in ITcpsEvents_Event
		/// </summary>
		public ITcpsEvents_OnStatusEventHandler m_OnStatusDelegate;

		/// <summary>
		/// specific type of event delegate as defined in ITcpsEvents_Event
		/// </summary>
		public ITcpsEvents_OnErrorEventHandler m_OnErrorDelegate;

		/// <summary>
		/// specific type of event delegate as defined in ITcpsEvents_Event
		/// </summary>
		public ITcpsEvents_OnWriteEventHandler m_OnWriteDelegate;

		/// <summary>
		/// specific type of event delegate as defined in ITcpsEvents_Event
		/// </summary>
		public ITcpsEvents_OnReadEventHandler m_OnReadDelegate;

		/// <summary>
		/// specific type of event delegate as defined in ITcpsEvents_Event
		/// </summary>
		public ITcpsEvents_OnCmdEventHandler m_OnCmdDelegate;

		/// <summary>
		///this method gets called when an event is fired from the COM component
		///it then routes the call to the multi cast delegate
		///the COM component believes it is talking to regular COM because we marked the
		///interface method signatures with comevents
		/// </summary>
		/// <param name="status"></param>
		/// <param name="description"></param>
		/// <param name="udterr"></param>
		void ITcpsEvents.OnStatus (int status,ref  string description, byte udterr)
		{
			// forward the event to delegate (if the COM client hooked it up) so that the
			// managed client gets the event
			if( m_OnStatusDelegate != null) m_OnStatusDelegate(this, status, description, udterr);
		}


		/// <summary>
		///this method gets called when an event is fired from the COM component
		///it then routes the call to the multi cast delegate
		///the COM component believes it is talking to regular COM because we marked the
		///interface method signatures with comevents
		/// </summary>
		/// <param name="IErr"></param>
		/// <param name="description"></param>
		/// <param name="fatalErr"></param>
		void ITcpsEvents.OnError (int IErr,ref  string description, byte fatalErr)
		{
			// forward the event to delegate (if the COM client hooked it up) so that the
			// managed client gets the event
			if( m_OnErrorDelegate != null) m_OnErrorDelegate(this, IErr, description, fatalErr);
		}


		/// <summary>
		///this method gets called when an event is fired from the COM component
		///it then routes the call to the multi cast delegate
		///the COM component believes it is talking to regular COM because we marked the
		///interface method signatures with comevents
		/// </summary>
		/// <param name="idList"></param>
		/// <param name="msgType1"></param>
		/// <param name="cmdCode"></param>
		/// <param name="msgType2"></param>
		/// <param name="msgDataPtr"></param>
		void ITcpsEvents.OnWrite (short idList, byte msgType1, byte cmdCode, byte msgType2,ref  byte msgDataPtr)
		{
			// forward the event to delegate (if the COM client hooked it up) so that the
			// managed client gets the event
			if( m_OnWriteDelegate != null) m_OnWriteDelegate(this, idList, msgType1, cmdCode, msgType2, ref msgDataPtr);
		}


		/// <summary>
		///this method gets called when an event is fired from the COM component
		///it then routes the call to the multi cast delegate
		///the COM component believes it is talking to regular COM because we marked the
		///interface method signatures with comevents
		/// </summary>
		/// <param name="idList"></param>
		/// <param name="msgType"></param>
		/// <param name="cmdCode"></param>
		/// <param name="dataErrCode"></param>
		/// <param name="isChecksumGood"></param>
		/// <param name="dataLength"></param>
		/// <param name="data"></param>
		void ITcpsEvents.OnRead (short idList, byte msgType, byte cmdCode, byte dataErrCode, byte isChecksumGood, byte dataLength,ref  byte data)
		{
			// forward the event to delegate (if the COM client hooked it up) so that the
			// managed client gets the event
			if( m_OnReadDelegate != null) m_OnReadDelegate(this, idList, msgType, cmdCode, dataErrCode, isChecksumGood, dataLength, ref data);
		}


		/// <summary>
		///this method gets called when an event is fired from the COM component
		///it then routes the call to the multi cast delegate
		///the COM component believes it is talking to regular COM because we marked the
		///interface method signatures with comevents
		/// </summary>
		/// <param name="sensorId"></param>
		/// <param name="resultCode"></param>
		/// <param name="timeStamp"></param>
		/// <param name="cmdCode"></param>
		void ITcpsEvents.OnCmd (byte sensorId, short resultCode, int timeStamp, int cmdCode)
		{
			// forward the event to delegate (if the COM client hooked it up) so that the
			// managed client gets the event
			if( m_OnCmdDelegate != null) m_OnCmdDelegate(this, sensorId, resultCode, timeStamp, cmdCode);
		}
		
	}
}
