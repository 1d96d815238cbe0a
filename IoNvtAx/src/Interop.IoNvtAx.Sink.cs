namespace IoNvtAx
{
	/// <summary>
	/// internal class that implements the outgoing interface methods
	/// this is a sink that can take callbacks when the actual event
	/// is fired
	/// this class would have been private to the Event Provider except it needs to be accessed
	/// by the Event Provider to set the delegates and the cookie ids
	/// </summary>	
	internal class IIoNvtEvents_SinkHelper : IIoNvtEvents
	{
		/// <summary>
		/// cookie is a windows term for the connection between the connectable object and the sink that 
		/// implements IIoNvtEvents interface
		/// </summary>
		public int m_dwCookie;

		/// <summary>
		/// specific type of event delegate as defined in IIoNvtEvents_Event
		/// </summary>
		public IIoNvtEvents_OnStatusEventHandler m_OnStatusDelegate;

		/// <summary>
		/// specific type of event delegate as defined in IIoNvtEvents_Event
		/// </summary>
		public IIoNvtEvents_OnErrorEventHandler m_OnErrorDelegate;

		/// <summary>
		/// specific type of event delegate as defined in IIoNvtEvents_Event
		/// </summary>
		public IIoNvtEvents_OnBinaryEventEventHandler m_OnBinaryEventDelegate;

		/// <summary>
		/// specific type of event delegate as defined in IIoNvtEvents_Event
		/// </summary>
		public IIoNvtEvents_OnReceiveEventHandler m_OnReceiveDelegate;

		/// <summary>
		/// specific type of event delegate as defined in IIoNvtEvents_Event
		/// </summary>
		public IIoNvtEvents_OnSerialEventHandler m_OnSerialDelegate;

		/// <summary>
		///this method gets called when an event is fired from the COM component
		///it then routes the call to the multi cast delegate
		///the COM component believes it is talking to regular COM because we marked the
		///interface method signatures with comevents
		/// </summary>
		/// <param name="status"></param>
		/// <param name="description"></param>
		/// <param name="udterr"></param>
		/// <param name="line"></param>
		void IIoNvtEvents.OnStatus (int status,ref  string description, byte udterr, ref byte line)
		{
			// forward the event to delegate (if the COM client hooked it up) so that the
			// managed client gets the event
			if( m_OnStatusDelegate != null) m_OnStatusDelegate(this, status, description, udterr, ref line);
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
		/// <param name="line"></param>
		void IIoNvtEvents.OnError (int IErr,ref  string description, byte fatalErr, ref byte line)
		{
			// forward the event to delegate (if the COM client hooked it up) so that the
			// managed client gets the event
			if( m_OnErrorDelegate != null) m_OnErrorDelegate(this, IErr, description, fatalErr, ref line);
		}


		/// <summary>
		///this method gets called when an event is fired from the COM component
		///it then routes the call to the multi cast delegate
		///the COM component believes it is talking to regular COM because we marked the
		///interface method signatures with comevents
		/// </summary>
		/// <param name="idList"></param>
		/// <param name="isValid"></param>
		/// <param name="data"></param>
		void IIoNvtEvents.OnBinaryEvent (short idList, byte isValid, byte data)
		{
			// forward the event to delegate (if the COM client hooked it up) so that the
			// managed client gets the event
			if( m_OnBinaryEventDelegate != null) m_OnBinaryEventDelegate(this, idList, isValid, data);
		}


		/// <summary>
		///this method gets called when an event is fired from the COM component
		///it then routes the call to the multi cast delegate
		///the COM component believes it is talking to regular COM because we marked the
		///interface method signatures with comevents
		/// </summary>
		/// <param name="idList"></param>
		/// <param name="isValid"></param>
		/// <param name="data"></param>
		/// <param name="ASCII"></param>
		void IIoNvtEvents.OnReceive (short idList, byte isValid, byte data, ref byte ASCII)
		{
			// forward the event to delegate (if the COM client hooked it up) so that the
			// managed client gets the event
			if( m_OnReceiveDelegate != null) m_OnReceiveDelegate(this, idList, isValid, data, ref ASCII);
		}


		/// <summary>
		///this method gets called when an event is fired from the COM component
		///it then routes the call to the multi cast delegate
		///the COM component believes it is talking to regular COM because we marked the
		///interface method signatures with comevents
		/// </summary>
		/// <param name="idList"></param>
		/// <param name="isValid"></param>
		/// <param name="data"></param>
		void IIoNvtEvents.OnSerial (short idList, byte isValid, byte data)
		{
			// forward the event to delegate (if the COM client hooked it up) so that the
			// managed client gets the event
			if( m_OnSerialDelegate != null) m_OnSerialDelegate(this, idList, isValid, data);
		}
		
	}
}
