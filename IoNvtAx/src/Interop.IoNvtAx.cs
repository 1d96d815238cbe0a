namespace IoNvtAx
{
	using System.Runtime.InteropServices;


	internal sealed partial class IIoNvtEvents_EventProvider : IIoNvtEvents_Event, System.IDisposable
	{
		/// <summary>
		/// connection point container
		/// </summary>
		System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;	

		/// <summary>
		/// array of event sink helpers (one per connection)
		/// </summary>
		System.Collections.ArrayList m_aEventSinkHelpers;

		/// <summary>
		/// connection point for IIoNvtEvents 
		/// </summary>
		System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

		
		// separate initialization procedure - finds connection point for outgoing interface matching the event interface
		// specifically, we find Connection point for  _IIoNvtEvents
		private void Init()
		{
			System.Runtime.InteropServices.ComTypes.IConnectionPoint cpTemp = null;
			// The IID of the outgoing event interface. FindConnectionPoint takes it by ref, so it
			// has to be held in a local variable.
			System.Guid riid = new System.Guid(new byte[] { 0xD3, 0xC7, 0x48, 0x3A, 0x7B, 0xC8, 0x06, 0x48, 
				0xB1, 0x49, 0x18, 0xE6, 0x63, 0x6C, 0x74, 0x67 });
			// A failing HRESULT surfaces here as an exception. m_ConnectionPoint then stays null,
			// so the next add runs Init again.
			m_ConnectionPointContainer.FindConnectionPoint(ref riid, out cpTemp);
			m_ConnectionPoint = cpTemp;
			// The list is created only together with the connection point, and both are cleared
			// together, so a non-null m_ConnectionPoint always has a list to add to.
			m_aEventSinkHelpers = new System.Collections.ArrayList();
		}

		#region IIoNvtEvents_Event Members

		/// <summary>
		/// Add a delegate in the chained list of delegates for the IIoNvtEvents_OnStatusEventHandler
		/// </summary>
		/// <param name="IIoNvtEvents_OnStatusEvent">Delegate to add (as Multicast) to the IIoNvtEvents_OnStatusEventHandler</param>
		public void add_OnStatus(IIoNvtEvents_OnStatusEventHandler value)
		{
			// Locking on this instance keeps Init, Advise and list updates from concurrent add and
			// remove calls from interleaving. Exit runs in finally, so the lock is released even
			// when Init or Advise throws.
			System.Threading.Monitor.Enter(this);
			try
			{
				// This is null before the first add and again after the last handler has been
				// removed, so the connection point is looked up again on demand.
				if (m_ConnectionPoint == null ) 
				{
					// finds connection point for our interface
					Init();
				}

				// Each handler gets its own sink and its own COM connection. The source calls
				// every sink, and each sink forwards only the one delegate set on it. Adding the
				// same handler twice makes two connections.
				IIoNvtEvents_SinkHelper sinkHelper = new IIoNvtEvents_SinkHelper();

				// advise the connection point - this tells the connection point (=event source)
				// to talk to our helper/sink which in turn will fire managed events
				int cookie;
				// If Advise throws, the sink is never added to the list, so there is nothing to
				// unadvise for it later.
				m_ConnectionPoint.Advise(sinkHelper, out cookie);

				// track outgoing event interface cookieIds
				sinkHelper.m_dwCookie = cookie;
				// An event fired between Advise and this assignment reaches a sink with no
				// delegate, and the sink's null check drops it.
				sinkHelper.m_OnStatusDelegate = value;

				// keep track of the SinkHelpers because we need to unadvise them when the event source 
				// is released
				// we write this complex code to make sure we can unadvise properly
				m_aEventSinkHelpers.Add(sinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}

		}


		/// <summary>
		/// Remove a delegate from the multicast delegate list for the IIoNvtEvents_OnStatusEvent event
		/// </summary>
		/// <param name="IIoNvtEvents_OnStatusEvent">multicast delegate of type IIoNvtEvents_OnStatusEventHandler to remove from the IIoNvtEvents_OnStatusEventHandler list</param>
		public void remove_OnStatus(IIoNvtEvents_OnStatusEventHandler value)
		{
			// Takes the same lock as the add methods, so a removal cannot interleave with an Init
			// or Advise in progress.
			System.Threading.Monitor.Enter(this);
			try
			{
				// in case somebody forgot to call unsetup
				if (m_aEventSinkHelpers != null) 
				{
					// we need to find the matching connection point and
					// then unadvise it from the connection point container
					// also release the connection point afterwards
					int iLen = m_aEventSinkHelpers.Count;
					// Linear search for the first sink whose status delegate equals value. Sinks
					// made for other events have this field null and are skipped. If nothing
					// matches, including a null value, nothing changes.
					for (int i = 0; i < iLen; i++) 
					{
						IIoNvtEvents_SinkHelper tempHelper = (IIoNvtEvents_SinkHelper)m_aEventSinkHelpers[i];
						// Delegate equality compares target and method, so a separately created
						// delegate for the same method on the same object also matches.
						if (tempHelper.m_OnStatusDelegate != null 
							&& tempHelper.m_OnStatusDelegate.Equals(value) == true) 
						{                                        
							m_aEventSinkHelpers.RemoveAt(i);
                            // The cookie recorded when the sink was added identifies which
                            // connection to end.
                            m_ConnectionPoint.Unadvise(tempHelper.m_dwCookie);
                            // iLen is the count before RemoveAt, so 1 means the list is now empty.
                            // With two handlers registered, removing one sees iLen 2 and keeps the
                            // connection point.
                            if (iLen==1)
                            {
                                // we have just removed the last delegate - clean up!

                                // release connection point so that we don't prevent object from going away
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint))
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                // null out both references per FXCop warning: attempt to prevent GC promotion
							    m_ConnectionPoint = null;
							    // With both fields null, a later remove stops at the null check
							    // and a later add calls Init again.
							    m_aEventSinkHelpers = null;
                            }
						    // One call removes one sink. Stopping here also keeps the loop from
						    // using the old count on a list that has shrunk or been set to null.
						    break;						    							
						}
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}

		}


		/// <summary>
		/// Add a delegate in the chained list of delegates for the IIoNvtEvents_OnErrorEventHandler
		/// </summary>
		/// <param name="IIoNvtEvents_OnErrorEvent">Delegate to add (as Multicast) to the IIoNvtEvents_OnErrorEventHandler</param>
		public void add_OnError(IIoNvtEvents_OnErrorEventHandler value)
		{
			// Same steps as add_OnStatus. Only the delegate field set on the new sink differs.
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null ) 
				{
					// finds connection point for our interface
					Init();
				}

				IIoNvtEvents_SinkHelper sinkHelper = new IIoNvtEvents_SinkHelper();

				// advise the connection point - this tells the connection point (=event source)
				// to talk to our helper/sink which in turn will fire managed events
				int cookie;
				m_ConnectionPoint.Advise(sinkHelper, out cookie);

				// track outgoing event interface cookieIds
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OnErrorDelegate = value;

				// keep track of the SinkHelpers because we need to unadvise them when the event source 
				// is released
				// we write this complex code to make sure we can unadvise properly
				m_aEventSinkHelpers.Add(sinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}

		}


		/// <summary>
		/// Remove a delegate from the multicast delegate list for the IIoNvtEvents_OnErrorEvent event
		/// </summary>
		/// <param name="IIoNvtEvents_OnErrorEvent">multicast delegate of type IIoNvtEvents_OnErrorEventHandler to remove from the IIoNvtEvents_OnErrorEventHandler list</param>
		public void remove_OnError(IIoNvtEvents_OnErrorEventHandler value)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				// in case somebody forgot to call unsetup
				if (m_aEventSinkHelpers != null) 
				{
					// we need to find the matching connection point and
					// then unadvise it from the connection point container
					// also release the connection point afterwards
					int iLen = m_aEventSinkHelpers.Count;
					for (int i = 0; i < iLen; i++) 
					{
						IIoNvtEvents_SinkHelper tempHelper = (IIoNvtEvents_SinkHelper)m_aEventSinkHelpers[i];
						// Only sinks created by add_OnError have this field set, so handlers for
						// other events are never matched here.
						if (tempHelper.m_OnErrorDelegate != null 
							&& tempHelper.m_OnErrorDelegate.Equals(value) == true) 
						{                                        
							m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(tempHelper.m_dwCookie);
                            // Counted before removal: iLen of 1 means the sink just removed was
                            // the last one of any event type.
                            if (iLen==1)
                            {
                                // we have just removed the last delegate - clean up!

                                // release connection point so that we don't prevent object from going away
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint))
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                // null out both references per FXCop warning: attempt to prevent GC promotion
							    m_ConnectionPoint = null;
							    m_aEventSinkHelpers = null;
                            }
						    break;						    							
						}
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}

		}


		/// <summary>
		/// Add a delegate in the chained list of delegates for the IIoNvtEvents_OnBinaryEventEventHandler
		/// </summary>
		/// <param name="IIoNvtEvents_OnBinaryEventEvent">Delegate to add (as Multicast) to the IIoNvtEvents_OnBinaryEventEventHandler</param>
		public void add_OnBinaryEvent(IIoNvtEvents_OnBinaryEventEventHandler value)
		{
			// Same steps as add_OnStatus, with the binary event delegate stored on its own sink.
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null ) 
				{
					// finds connection point for our interface
					Init();
				}

				IIoNvtEvents_SinkHelper sinkHelper = new IIoNvtEvents_SinkHelper();

				// advise the connection point - this tells the connection point (=event source)
				// to talk to our helper/sink which in turn will fire managed events
				int cookie;
				m_ConnectionPoint.Advise(sinkHelper, out cookie);

				// track outgoing event interface cookieIds
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OnBinaryEventDelegate = value;

				// keep track of the SinkHelpers because we need to unadvise them when the event source 
				// is released
				// we write this complex code to make sure we can unadvise properly
				m_aEventSinkHelpers.Add(sinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}

		}


		/// <summary>
		/// Remove a delegate from the multicast delegate list for the IIoNvtEvents_OnBinaryEventEvent event
		/// </summary>
		/// <param name="IIoNvtEvents_OnBinaryEventEvent">multicast delegate of type IIoNvtEvents_OnBinaryEventEventHandler to remove from the IIoNvtEvents_OnBinaryEventEventHandler list</param>
		public void remove_OnBinaryEvent(IIoNvtEvents_OnBinaryEventEventHandler value)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				// in case somebody forgot to call unsetup
				if (m_aEventSinkHelpers != null) 
				{
					// we need to find the matching connection point and
					// then unadvise it from the connection point container
					// also release the connection point afterwards
					int iLen = m_aEventSinkHelpers.Count;
					for (int i = 0; i < iLen; i++) 
					{
						IIoNvtEvents_SinkHelper tempHelper = (IIoNvtEvents_SinkHelper)m_aEventSinkHelpers[i];
						// Matches only sinks created by add_OnBinaryEvent. Each call removes at
						// most one of them.
						if (tempHelper.m_OnBinaryEventDelegate != null 
							&& tempHelper.m_OnBinaryEventDelegate.Equals(value) == true) 
						{                                        
							m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(tempHelper.m_dwCookie);
                            if (iLen==1)
                            {
                                // we have just removed the last delegate - clean up!

                                // release connection point so that we don't prevent object from going away
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint))
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                // null out both references per FXCop warning: attempt to prevent GC promotion
							    m_ConnectionPoint = null;
							    m_aEventSinkHelpers = null;
                            }
						    break;						    							
						}
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}

		}


		/// <summary>
		/// Add a delegate in the chained list of delegates for the IIoNvtEvents_OnReceiveEventHandler
		/// </summary>
		/// <param name="IIoNvtEvents_OnReceiveEvent">Delegate to add (as Multicast) to the IIoNvtEvents_OnReceiveEventHandler</param>
		public void add_OnReceive(IIoNvtEvents_OnReceiveEventHandler value)
		{
			// Same steps as add_OnStatus, with the receive delegate stored on its own sink.
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null ) 
				{
					// finds connection point for our interface
					Init();
				}

				IIoNvtEvents_SinkHelper sinkHelper = new IIoNvtEvents_SinkHelper();

				// advise the connection point - this tells the connection point (=event source)
				// to talk to our helper/sink which in turn will fire managed events
				int cookie;
				m_ConnectionPoint.Advise(sinkHelper, out cookie);

				// track outgoing event interface cookieIds
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OnReceiveDelegate = value;

				// keep track of the SinkHelpers because we need to unadvise them when the event source 
				// is released
				// we write this complex code to make sure we can unadvise properly
				m_aEventSinkHelpers.Add(sinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}

		}


		/// <summary>
		/// Remove a delegate from the multicast delegate list for the IIoNvtEvents_OnReceiveEvent event
		/// </summary>
		/// <param name="IIoNvtEvents_OnReceiveEvent">multicast delegate of type IIoNvtEvents_OnReceiveEventHandler to remove from the IIoNvtEvents_OnReceiveEventHandler list</param>
		public void remove_OnReceive(IIoNvtEvents_OnReceiveEventHandler value)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				// in case somebody forgot to call unsetup
				if (m_aEventSinkHelpers != null) 
				{
					// we need to find the matching connection point and
					// then unadvise it from the connection point container
					// also release the connection point afterwards
					int iLen = m_aEventSinkHelpers.Count;
					for (int i = 0; i < iLen; i++) 
					{
						IIoNvtEvents_SinkHelper tempHelper = (IIoNvtEvents_SinkHelper)m_aEventSinkHelpers[i];
						// Matches only sinks created by add_OnReceive. Each call removes at most
						// one of them.
						if (tempHelper.m_OnReceiveDelegate != null 
							&& tempHelper.m_OnReceiveDelegate.Equals(value) == true) 
						{                                        
							m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(tempHelper.m_dwCookie);
                            if (iLen==1)
                            {
                                // we have just removed the last delegate - clean up!

                                // release connection point so that we don't prevent object from going away
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint))
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                // null out both references per FXCop warning: attempt to prevent GC promotion
							    m_ConnectionPoint = null;
							    m_aEventSinkHelpers = null;
                            }
						    break;						    							
						}
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}

		}


		/// <summary>
		/// Add a delegate in the chained list of delegates for the IIoNvtEvents_OnSerialEventHandler
		/// </summary>
		/// <param name="IIoNvtEvents_OnSerialEvent">Delegate to add (as Multicast) to the IIoNvtEvents_OnSerialEventHandler</param>
		public void add_OnSerial(IIoNvtEvents_OnSerialEventHandler value)
		{
			// Same steps as add_OnStatus, with the serial delegate stored on its own sink.
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null ) 
				{
					// finds connection point for our interface
					Init();
				}

				IIoNvtEvents_SinkHelper sinkHelper = new IIoNvtEvents_SinkHelper();

				// advise the connection point - this tells the connection point (=event source)
				// to talk to our helper/sink which in turn will fire managed events
				int cookie;
				m_ConnectionPoint.Advise(sinkHelper, out cookie);

				// track outgoing event interface cookieIds
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OnSerialDelegate = value;

				// keep track of the SinkHelpers because we need to unadvise them when the event source 
				// is released
				// we write this complex code to make sure we can unadvise properly
				m_aEventSinkHelpers.Add(sinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}

		}


		/// <summary>
		/// Remove a delegate from the multicast delegate list for the IIoNvtEvents_OnSerialEvent event
		/// </summary>
		/// <param name="IIoNvtEvents_OnSerialEvent">multicast delegate of type IIoNvtEvents_OnSerialEventHandler to remove from the IIoNvtEvents_OnSerialEventHandler list</param>
		public void remove_OnSerial(IIoNvtEvents_OnSerialEventHandler value)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				// in case somebody forgot to call unsetup
				if (m_aEventSinkHelpers != null) 
				{
					// we need to find the matching connection point and
					// then unadvise it from the connection point container
					// also release the connection point afterwards
					int iLen = m_aEventSinkHelpers.Count;
					for (int i = 0; i < iLen; i++) 
					{
						IIoNvtEvents_SinkHelper tempHelper = (IIoNvtEvents_SinkHelper)m_aEventSinkHelpers[i];
						// Matches only sinks created by add_OnSerial. Each call removes at most
						// one of them.
						if (tempHelper.m_OnSerialDelegate != null 
							&& tempHelper.m_OnSerialDelegate.Equals(value) == true) 
						{                                        
							m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(tempHelper.m_dwCookie);
                            if (iLen==1)
                            {
                                // we have just removed the last delegate - clean up!

                                // release connection point so that we don't prevent object from going away
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint))
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                // null out both references per FXCop warning: attempt to prevent GC promotion
							    m_ConnectionPoint = null;
							    m_aEventSinkHelpers = null;
                            }
						    break;						    							
						}
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}

		}


		/// <summary>
		/// constructor
		/// </summary>
		/// <param name="container">object that supports IConnectionPointContainer interface</param>
		public IIoNvtEvents_EventProvider (object container)
		{
			// The cast queries the COM object for IConnectionPointContainer and throws
			// InvalidCastException if that interface is not supported. No connection is made until
			// the first add.
			m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer) container;
		}

		#endregion

		#region IDisposable Members

		public void Dispose()
		{
			// Calls Finalize directly, then suppresses the finalizer so it does not run a second
			// time for this object.
			Finalize();
			System.GC.SuppressFinalize(this);
		}

		#endregion
	}
}
