namespace IoNvtAx
{
	using System.Runtime.InteropServices;


	internal sealed partial class ITcpsEvents_EventProvider : ITcpsEvents_Event, System.IDisposable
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
		/// connection point for ITcpsEvents 
		/// </summary>
		System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

		
		// separate initialization procedure - finds connection point for outgoing interface matching the event interface
		// specifically, we find Connection point for  _ITcpsEvents
		private void Init()
		{
			System.Runtime.InteropServices.ComTypes.IConnectionPoint cpTemp = null;
			// The IID of the outgoing event interface. It is passed by ref to FindConnectionPoint,
			// hence the local.
			System.Guid riid = new System.Guid(new byte[] { 0x98, 0x60, 0x93, 0x29, 0x3E, 0x2E, 0x61, 0x49, 
				0x9D, 0xC0, 0xB0, 0xF8, 0xBD, 0xE2, 0x50, 0xF6 });
			// A failing HRESULT is raised as an exception. m_ConnectionPoint then remains null,
			// and the next add retries Init.
			m_ConnectionPointContainer.FindConnectionPoint(ref riid, out cpTemp);
			m_ConnectionPoint = cpTemp;
			// The list exists exactly when the connection point does. Both are set here and both
			// are cleared after the last removal.
			m_aEventSinkHelpers = new System.Collections.ArrayList();
		}

		#region ITcpsEvents_Event Members

		/// <summary>
		/// Add a delegate in the chained list of delegates for the ITcpsEvents_OnStatusEventHandler
		/// </summary>
		/// <param name="ITcpsEvents_OnStatusEvent">Delegate to add (as Multicast) to the ITcpsEvents_OnStatusEventHandler</param>
		public void add_OnStatus(ITcpsEvents_OnStatusEventHandler value)
		{
			// The lock on this instance serializes Init, Advise and list changes across add and
			// remove calls. The finally block releases it when Init or Advise throws.
			System.Threading.Monitor.Enter(this);
			try
			{
				// Null before the first subscription and again after the last handler has gone, so
				// the connection point is found again when needed.
				if (m_ConnectionPoint == null ) 
				{
					// finds connection point for our interface
					Init();
				}

				// One sink and one COM connection per added handler. Every sink receives every
				// event, but forwards only the delegate set on it. Adding the same handler twice
				// advises twice.
				ITcpsEvents_SinkHelper sinkHelper = new ITcpsEvents_SinkHelper();

				// advise the connection point - this tells the connection point (=event source)
				// to talk to our helper/sink which in turn will fire managed events
				int cookie;
				// A sink whose Advise throws is never added to the list, so it is never unadvised.
				m_ConnectionPoint.Advise(sinkHelper, out cookie);

				// track outgoing event interface cookieIds
				sinkHelper.m_dwCookie = cookie;
				// An event arriving between Advise and this assignment finds no delegate on the
				// sink and is dropped by the sink's null check.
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
		/// Remove a delegate from the multicast delegate list for the ITcpsEvents_OnStatusEvent event
		/// </summary>
		/// <param name="ITcpsEvents_OnStatusEvent">multicast delegate of type ITcpsEvents_OnStatusEventHandler to remove from the ITcpsEvents_OnStatusEventHandler list</param>
		public void remove_OnStatus(ITcpsEvents_OnStatusEventHandler value)
		{
			// Uses the same lock as the add methods, so a removal never overlaps an Init or
			// Advise.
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
					// Finds the first sink whose status delegate equals value. Sinks created for
					// other events leave this field null. If there is no match, including a null
					// value, nothing changes.
					for (int i = 0; i < iLen; i++) 
					{
						ITcpsEvents_SinkHelper tempHelper = (ITcpsEvents_SinkHelper)m_aEventSinkHelpers[i];
						// Delegate equality compares target and method, so a new delegate for the
						// same method and object still matches.
						if (tempHelper.m_OnStatusDelegate != null 
							&& tempHelper.m_OnStatusDelegate.Equals(value) == true) 
						{                                        
							m_aEventSinkHelpers.RemoveAt(i);
                            // The cookie saved in add_OnStatus selects which connection the source
                            // should end.
                            m_ConnectionPoint.Unadvise(tempHelper.m_dwCookie);
                            // iLen holds the count before RemoveAt, so 1 means the list is now
                            // empty. With three handlers registered, a removal sees iLen 3 and the
                            // connection point stays.
                            if (iLen==1)
                            {
                                // we have just removed the last delegate - clean up!

                                // release connection point so that we don't prevent object from going away
                                if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint))
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);

                                // null out both references per FXCop warning: attempt to prevent GC promotion
							    m_ConnectionPoint = null;
							    // Once both fields are null, remove returns at the null check and
							    // the next add runs Init again.
							    m_aEventSinkHelpers = null;
                            }
						    // Removes one sink per call. Stopping also keeps the loop from
						    // indexing with the old count into a list that has shrunk or been set
						    // to null.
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
		/// Add a delegate in the chained list of delegates for the ITcpsEvents_OnErrorEventHandler
		/// </summary>
		/// <param name="ITcpsEvents_OnErrorEvent">Delegate to add (as Multicast) to the ITcpsEvents_OnErrorEventHandler</param>
		public void add_OnError(ITcpsEvents_OnErrorEventHandler value)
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

				ITcpsEvents_SinkHelper sinkHelper = new ITcpsEvents_SinkHelper();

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
		/// Remove a delegate from the multicast delegate list for the ITcpsEvents_OnErrorEvent event
		/// </summary>
		/// <param name="ITcpsEvents_OnErrorEvent">multicast delegate of type ITcpsEvents_OnErrorEventHandler to remove from the ITcpsEvents_OnErrorEventHandler list</param>
		public void remove_OnError(ITcpsEvents_OnErrorEventHandler value)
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
						ITcpsEvents_SinkHelper tempHelper = (ITcpsEvents_SinkHelper)m_aEventSinkHelpers[i];
						// Only sinks created by add_OnError carry this field, so handlers for
						// other events are never matched.
						if (tempHelper.m_OnErrorDelegate != null 
							&& tempHelper.m_OnErrorDelegate.Equals(value) == true) 
						{                                        
							m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(tempHelper.m_dwCookie);
                            // Counted before removal: iLen of 1 means no sinks of any event type
                            // remain.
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
		/// Add a delegate in the chained list of delegates for the ITcpsEvents_OnWriteEventHandler
		/// </summary>
		/// <param name="ITcpsEvents_OnWriteEvent">Delegate to add (as Multicast) to the ITcpsEvents_OnWriteEventHandler</param>
		public void add_OnWrite(ITcpsEvents_OnWriteEventHandler value)
		{
			// Same steps as add_OnStatus, with the write delegate stored on its own sink.
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null ) 
				{
					// finds connection point for our interface
					Init();
				}

				ITcpsEvents_SinkHelper sinkHelper = new ITcpsEvents_SinkHelper();

				// advise the connection point - this tells the connection point (=event source)
				// to talk to our helper/sink which in turn will fire managed events
				int cookie;
				m_ConnectionPoint.Advise(sinkHelper, out cookie);

				// track outgoing event interface cookieIds
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OnWriteDelegate = value;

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
		/// Remove a delegate from the multicast delegate list for the ITcpsEvents_OnWriteEvent event
		/// </summary>
		/// <param name="ITcpsEvents_OnWriteEvent">multicast delegate of type ITcpsEvents_OnWriteEventHandler to remove from the ITcpsEvents_OnWriteEventHandler list</param>
		public void remove_OnWrite(ITcpsEvents_OnWriteEventHandler value)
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
						ITcpsEvents_SinkHelper tempHelper = (ITcpsEvents_SinkHelper)m_aEventSinkHelpers[i];
						// Matches only sinks created by add_OnWrite. Each call removes at most one
						// of them.
						if (tempHelper.m_OnWriteDelegate != null 
							&& tempHelper.m_OnWriteDelegate.Equals(value) == true) 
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
		/// Add a delegate in the chained list of delegates for the ITcpsEvents_OnReadEventHandler
		/// </summary>
		/// <param name="ITcpsEvents_OnReadEvent">Delegate to add (as Multicast) to the ITcpsEvents_OnReadEventHandler</param>
		public void add_OnRead(ITcpsEvents_OnReadEventHandler value)
		{
			// Same steps as add_OnStatus, with the read delegate stored on its own sink.
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null ) 
				{
					// finds connection point for our interface
					Init();
				}

				ITcpsEvents_SinkHelper sinkHelper = new ITcpsEvents_SinkHelper();

				// advise the connection point - this tells the connection point (=event source)
				// to talk to our helper/sink which in turn will fire managed events
				int cookie;
				m_ConnectionPoint.Advise(sinkHelper, out cookie);

				// track outgoing event interface cookieIds
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OnReadDelegate = value;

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
		/// Remove a delegate from the multicast delegate list for the ITcpsEvents_OnReadEvent event
		/// </summary>
		/// <param name="ITcpsEvents_OnReadEvent">multicast delegate of type ITcpsEvents_OnReadEventHandler to remove from the ITcpsEvents_OnReadEventHandler list</param>
		public void remove_OnRead(ITcpsEvents_OnReadEventHandler value)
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
						ITcpsEvents_SinkHelper tempHelper = (ITcpsEvents_SinkHelper)m_aEventSinkHelpers[i];
						// Matches only sinks created by add_OnRead. Each call removes at most one
						// of them.
						if (tempHelper.m_OnReadDelegate != null 
							&& tempHelper.m_OnReadDelegate.Equals(value) == true) 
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
		/// Add a delegate in the chained list of delegates for the ITcpsEvents_OnCmdEventHandler
		/// </summary>
		/// <param name="ITcpsEvents_OnCmdEvent">Delegate to add (as Multicast) to the ITcpsEvents_OnCmdEventHandler</param>
		public void add_OnCmd(ITcpsEvents_OnCmdEventHandler value)
		{
			// Same steps as add_OnStatus, with the command delegate stored on its own sink.
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null ) 
				{
					// finds connection point for our interface
					Init();
				}

				ITcpsEvents_SinkHelper sinkHelper = new ITcpsEvents_SinkHelper();

				// advise the connection point - this tells the connection point (=event source)
				// to talk to our helper/sink which in turn will fire managed events
				int cookie;
				m_ConnectionPoint.Advise(sinkHelper, out cookie);

				// track outgoing event interface cookieIds
				sinkHelper.m_dwCookie = cookie;
				sinkHelper.m_OnCmdDelegate = value;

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
		/// Remove a delegate from the multicast delegate list for the ITcpsEvents_OnCmdEvent event
		/// </summary>
		/// <param name="ITcpsEvents_OnCmdEvent">multicast delegate of type ITcpsEvents_OnCmdEventHandler to remove from the ITcpsEvents_OnCmdEventHandler list</param>
		public void remove_OnCmd(ITcpsEvents_OnCmdEventHandler value)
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
						ITcpsEvents_SinkHelper tempHelper = (ITcpsEvents_SinkHelper)m_aEventSinkHelpers[i];
						// Matches only sinks created by add_OnCmd. Each call removes at most one
						// of them.
						if (tempHelper.m_OnCmdDelegate != null 
							&& tempHelper.m_OnCmdDelegate.Equals(value) == true) 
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
		public ITcpsEvents_EventProvider (object container)
		{
			// Throws InvalidCastException if the COM object does not support
			// IConnectionPointContainer. The connection point itself is looked up only on the
			// first add.
			m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer) container;
		}

		#endregion

		#region IDisposable Members

		public void Dispose()
		{
			// Runs Finalize directly, then suppresses the finalizer so it is not run again for
			// this object.
			Finalize();
			System.GC.SuppressFinalize(this);
		}

		#endregion
	}
}
