namespace IoNvtAx
{
	/// <summary>
	/// interface for connection point subscription
	/// </summary>
	internal interface ITcpsEvents_Event
	{
		/// <summary>
		/// Add a delegate in the chained list of delegates for the ITcpsEvents_OnStatusEventHandler
		/// </summary>
		/// <param name="ITcpsEvents_OnStatusEvent">Delegate to add (as Multicast) to the ITcpsEvents_OnStatusEventHandler</param>
		void add_OnStatus(ITcpsEvents_OnStatusEventHandler value);

		/// <summary>
		/// Remove a delegate from the multicast delegate list for the ITcpsEvents_OnStatusEvent event
		/// </summary>
		/// <param name="ITcpsEvents_OnStatusEvent">multicast delegate of type ITcpsEvents_OnStatusEventHandler to remove from the ITcpsEvents_OnStatusEventHandler list</param>
		void remove_OnStatus(ITcpsEvents_OnStatusEventHandler value);

		/// <summary>
		/// Add a delegate in the chained list of delegates for the ITcpsEvents_OnErrorEventHandler
		/// </summary>
		/// <param name="ITcpsEvents_OnErrorEvent">Delegate to add (as Multicast) to the ITcpsEvents_OnErrorEventHandler</param>
		void add_OnError(ITcpsEvents_OnErrorEventHandler value);

		/// <summary>
		/// Remove a delegate from the multicast delegate list for the ITcpsEvents_OnErrorEvent event
		/// </summary>
		/// <param name="ITcpsEvents_OnErrorEvent">multicast delegate of type ITcpsEvents_OnErrorEventHandler to remove from the ITcpsEvents_OnErrorEventHandler list</param>
		void remove_OnError(ITcpsEvents_OnErrorEventHandler value);

		/// <summary>
		/// Add a delegate in the chained list of delegates for the ITcpsEvents_OnWriteEventHandler
		/// </summary>
		/// <param name="ITcpsEvents_OnWriteEvent">Delegate to add (as Multicast) to the ITcpsEvents_OnWriteEventHandler</param>
		void add_OnWrite(ITcpsEvents_OnWriteEventHandler value);

		/// <summary>
		/// Remove a delegate from the multicast delegate list for the ITcpsEvents_OnWriteEvent event
		/// </summary>
		/// <param name="ITcpsEvents_OnWriteEvent">multicast delegate of type ITcpsEvents_OnWriteEventHandler to remove from the ITcpsEvents_OnWriteEventHandler list</param>
		void remove_OnWrite(ITcpsEvents_OnWriteEventHandler value);

		/// <summary>
		/// Add a delegate in the chained list of delegates for the ITcpsEvents_OnReadEventHandler
		/// </summary>
		/// <param name="ITcpsEvents_OnReadEvent">Delegate to add (as Multicast) to the ITcpsEvents_OnReadEventHandler</param>
		void add_OnRead(ITcpsEvents_OnReadEventHandler value);

		/// <summary>
		/// Remove a delegate from the multicast delegate list for the ITcpsEvents_OnReadEvent event
		/// </summary>
		/// <param name="ITcpsEvents_OnReadEvent">multicast delegate of type ITcpsEvents_OnReadEventHandler to remove from the ITcpsEvents_OnReadEventHandler list</param>
		void remove_OnRead(ITcpsEvents_OnReadEventHandler value);

		/// <summary>
		/// Add a delegate in the chained list of delegates for the ITcpsEvents_OnCmdEventHandler
		/// </summary>
		/// <param name="ITcpsEvents_OnCmdEvent">Delegate to add (as Multicast) to the ITcpsEvents_OnCmdEventHandler</param>
		void add_OnCmd(ITcpsEvents_OnCmdEventHandler value);

		/// <summary>
		/// Remove a delegate from the multicast delegate list for the ITcpsEvents_OnCmdEvent event
		/// </summary>
		/// <param name="ITcpsEvents_OnCmdEvent">multicast delegate of type ITcpsEvents_OnCmdEventHandler to remove from the ITcpsEvents_OnCmdEventHandler list</param>
		void remove_OnCmd(ITcpsEvents_OnCmdEventHandler value);
		
	}
}
