/*
 * Ends every ITcpsEvents connection while holding a lock on this instance. Each tracked sink is
 * unadvised by its cookie, and only then is the connection point released and both fields cleared.
 */
namespace IoNvtAx
{
	internal sealed partial class ITcpsEvents_EventProvider
	{
		/// <summary>
		/// Unadvises every sink and releases the connection point; Dispose calls it.
		/// </summary>
		private void Finalize()
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint != null)
				{
					foreach (ITcpsEvents_SinkHelper sinkHelper in m_aEventSinkHelpers)
						m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
					if (System.Runtime.InteropServices.Marshal.IsComObject(m_ConnectionPoint))
						System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
					// Clearing both fields means a later call stops at the null check instead of
					// unadvising the same cookies again.
					m_ConnectionPoint = null;
					m_aEventSinkHelpers = null;
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
	}
}
