namespace IoNvtAx
{
	/// <summary>
	/// interface for connection point subscription
	/// </summary>
	internal interface IIoNvtEvents_Event
	{
		/// <summary>
		/// Add a delegate in the chained list of delegates for the IIoNvtEvents_OnStatusEventHandler
		/// </summary>
		/// <param name="IIoNvtEvents_OnStatusEvent">Delegate to add (as Multicast) to the IIoNvtEvents_OnStatusEventHandler</param>
		void add_OnStatus(IIoNvtEvents_OnStatusEventHandler value);

		/// <summary>
		/// Remove a delegate from the multicast delegate list for the IIoNvtEvents_OnStatusEvent event
		/// </summary>
		/// <param name="IIoNvtEvents_OnStatusEvent">multicast delegate of type IIoNvtEvents_OnStatusEventHandler to remove from the IIoNvtEvents_OnStatusEventHandler list</param>
		void remove_OnStatus(IIoNvtEvents_OnStatusEventHandler value);

		/// <summary>
		/// Add a delegate in the chained list of delegates for the IIoNvtEvents_OnErrorEventHandler
		/// </summary>
		/// <param name="IIoNvtEvents_OnErrorEvent">Delegate to add (as Multicast) to the IIoNvtEvents_OnErrorEventHandler</param>
		void add_OnError(IIoNvtEvents_OnErrorEventHandler value);

		/// <summary>
		/// Remove a delegate from the multicast delegate list for the IIoNvtEvents_OnErrorEvent event
		/// </summary>
		/// <param name="IIoNvtEvents_OnErrorEvent">multicast delegate of type IIoNvtEvents_OnErrorEventHandler to remove from the IIoNvtEvents_OnErrorEventHandler list</param>
		void remove_OnError(IIoNvtEvents_OnErrorEventHandler value);

		/// <summary>
		/// Add a delegate in the chained list of delegates for the IIoNvtEvents_OnBinaryEventEventHandler
		/// </summary>
		/// <param name="IIoNvtEvents_OnBinaryEventEvent">Delegate to add (as Multicast) to the IIoNvtEvents_OnBinaryEventEventHandler</param>
		void add_OnBinaryEvent(IIoNvtEvents_OnBinaryEventEventHandler value);

		/// <summary>
		/// Remove a delegate from the multicast delegate list for the IIoNvtEvents_OnBinaryEventEvent event
		/// </summary>
		/// <param name="IIoNvtEvents_OnBinaryEventEvent">multicast delegate of type IIoNvtEvents_OnBinaryEventEventHandler to remove from the IIoNvtEvents_OnBinaryEventEventHandler list</param>
		void remove_OnBinaryEvent(IIoNvtEvents_OnBinaryEventEventHandler value);

		/// <summary>
		/// Add a delegate in the chained list of delegates for the IIoNvtEvents_OnReceiveEventHandler
		/// </summary>
		/// <param name="IIoNvtEvents_OnReceiveEvent">Delegate to add (as Multicast) to the IIoNvtEvents_OnReceiveEventHandler</param>
		void add_OnReceive(IIoNvtEvents_OnReceiveEventHandler value);

		/// <summary>
		/// Remove a delegate from the multicast delegate list for the IIoNvtEvents_OnReceiveEvent event
		/// </summary>
		/// <param name="IIoNvtEvents_OnReceiveEvent">multicast delegate of type IIoNvtEvents_OnReceiveEventHandler to remove from the IIoNvtEvents_OnReceiveEventHandler list</param>
		void remove_OnReceive(IIoNvtEvents_OnReceiveEventHandler value);

		/// <summary>
		/// Add a delegate in the chained list of delegates for the IIoNvtEvents_OnSerialEventHandler
		/// </summary>
		/// <param name="IIoNvtEvents_OnSerialEvent">Delegate to add (as Multicast) to the IIoNvtEvents_OnSerialEventHandler</param>
		void add_OnSerial(IIoNvtEvents_OnSerialEventHandler value);

		/// <summary>
		/// Remove a delegate from the multicast delegate list for the IIoNvtEvents_OnSerialEvent event
		/// </summary>
		/// <param name="IIoNvtEvents_OnSerialEvent">multicast delegate of type IIoNvtEvents_OnSerialEventHandler to remove from the IIoNvtEvents_OnSerialEventHandler list</param>
		void remove_OnSerial(IIoNvtEvents_OnSerialEventHandler value);
		
	}
}
