/*
 * Exposes a COM server object's CommandSent, RemoteLoginFailed, ConnectionBroken, ServerMessage
 * and QueryTimeout events to .NET handlers through the object's own connection point. Every add
 * follows the same steps: under a lock on the instance, it finds the ServerSink connection point
 * if none is held, advises a new helper, records the cookie and the handler on it, and appends it
 * to a shared list. Every remove searches that list for the first helper holding an equal delegate
 * of its own event kind, unadvises it, and drops the list and connection point when that helper
 * was the only one. All five events therefore share a single connection point.
 */
using System;
using System.Runtime.InteropServices;

namespace SQLDMO
{
	[ClassInterface(ClassInterfaceType.None)]
	[Guid("10020200-e260-11cf-ae68-00aa004a34d5")]
	public class SQLServer : __SQLServer , ServerSink_Event
	{
		/// <summary>
		/// One helper per added handler across all five events; each helper carries only the
		/// delegate of the event it was added for, so removes check that field alone.
		/// </summary>
		private System.Collections.ArrayList m_aServerSinkHelpers;

		/// <summary>
		/// Null until the first add and again after the last remove; InitServerSink sets it
		/// together with the list.
		/// </summary>
		private System.Runtime.InteropServices.UCOMIConnectionPoint m_ServerSinkCP;

		/// <summary>
		/// Casts this to the container interface and asks it for the ServerSink connection point by
		/// GUID, then starts an empty helper list.
		/// </summary>
		private void InitServerSink() 
		{
			System.Runtime.InteropServices.UCOMIConnectionPoint cp = null;
			System.Runtime.InteropServices.UCOMIConnectionPointContainer cpc = this;
			System.Guid tmpGuid = typeof(ServerSink).GUID;
			cpc.FindConnectionPoint(ref tmpGuid, out cp);
			m_ServerSinkCP = cp;
			m_aServerSinkHelpers = new System.Collections.ArrayList();
		}
		public override void add_CommandSent(ServerSink_CommandSentEventHandler theEvent) 
		{
			// The lock on this serializes adds and removes, and releasing it in finally frees it
			// even if Advise throws, in which case no helper is added.
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_ServerSinkCP == null)
				{
					InitServerSink();
				}
				ServerSink_SinkHelper tmpSinkHelper = new ServerSink_SinkHelper();
				int dwCookie = 0;
				// The helper is advised before it is appended, and the returned cookie is kept on
				// it for a later Unadvise.
				m_ServerSinkCP.Advise(tmpSinkHelper, out dwCookie);
				tmpSinkHelper.m_dwCookie = dwCookie;
				tmpSinkHelper.m_CommandSentDelegate = theEvent;
				m_aServerSinkHelpers.Add(tmpSinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		public override void remove_CommandSent(ServerSink_CommandSentEventHandler theEvent) 
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				// A null list means no handler is registered, so cnt is 0 and the call does
				// nothing.
				int cnt = (m_aServerSinkHelpers == null) ? 0 : m_aServerSinkHelpers.Count;
				for (int i = 0; i < cnt; i++)
				{
					ServerSink_SinkHelper tmpSinkHelper = (ServerSink_SinkHelper) m_aServerSinkHelpers[i];
					// Helpers for other events have null in this field and are skipped; an equal
					// delegate, meaning the same target and method, matches even if it is a new
					// instance.
					if (tmpSinkHelper.m_CommandSentDelegate != null && tmpSinkHelper.m_CommandSentDelegate.Equals(theEvent))
					{
						m_aServerSinkHelpers.RemoveAt(i);
						m_ServerSinkCP.Unadvise(tmpSinkHelper.m_dwCookie);
						// cnt holds the count from before RemoveAt, so 1 means the list is now
						// empty. With a CommandSent handler and a QueryTimeout handler added, cnt
						// is 2 and both stay in place.
						if (cnt <= 1)
						{
							m_ServerSinkCP = null;
							m_aServerSinkHelpers = null;
						}
						break;
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		public override void add_RemoteLoginFailed(ServerSink_RemoteLoginFailedEventHandler theEvent) 
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_ServerSinkCP == null)
				{
					// Any of the five add methods may be the first to run, so each starts the
					// shared sink itself.
					InitServerSink();
				}
				ServerSink_SinkHelper tmpSinkHelper = new ServerSink_SinkHelper();
				int dwCookie = 0;
				m_ServerSinkCP.Advise(tmpSinkHelper, out dwCookie);
				tmpSinkHelper.m_dwCookie = dwCookie;
				tmpSinkHelper.m_RemoteLoginFailedDelegate = theEvent;
				m_aServerSinkHelpers.Add(tmpSinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		public override void remove_RemoteLoginFailed(ServerSink_RemoteLoginFailedEventHandler theEvent) 
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				int cnt = (m_aServerSinkHelpers == null) ? 0 : m_aServerSinkHelpers.Count;
				for (int i = 0; i < cnt; i++)
				{
					ServerSink_SinkHelper tmpSinkHelper = (ServerSink_SinkHelper) m_aServerSinkHelpers[i];
					// If the same handler was added twice, one remove call drops only the first
					// helper, and the second stays advised.
					if (tmpSinkHelper.m_RemoteLoginFailedDelegate != null && tmpSinkHelper.m_RemoteLoginFailedDelegate.Equals(theEvent))
					{
						m_aServerSinkHelpers.RemoveAt(i);
						m_ServerSinkCP.Unadvise(tmpSinkHelper.m_dwCookie);
						if (cnt <= 1)
						{
							m_ServerSinkCP = null;
							m_aServerSinkHelpers = null;
						}
						break;
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		public override void add_ConnectionBroken(ServerSink_ConnectionBrokenEventHandler theEvent) 
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_ServerSinkCP == null)
				{
					InitServerSink();
				}
				ServerSink_SinkHelper tmpSinkHelper = new ServerSink_SinkHelper();
				int dwCookie = 0;
				m_ServerSinkCP.Advise(tmpSinkHelper, out dwCookie);
				tmpSinkHelper.m_dwCookie = dwCookie;
				tmpSinkHelper.m_ConnectionBrokenDelegate = theEvent;
				m_aServerSinkHelpers.Add(tmpSinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		public override void remove_ConnectionBroken(ServerSink_ConnectionBrokenEventHandler theEvent) 
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				int cnt = (m_aServerSinkHelpers == null) ? 0 : m_aServerSinkHelpers.Count;
				for (int i = 0; i < cnt; i++)
				{
					ServerSink_SinkHelper tmpSinkHelper = (ServerSink_SinkHelper) m_aServerSinkHelpers[i];
					if (tmpSinkHelper.m_ConnectionBrokenDelegate != null && tmpSinkHelper.m_ConnectionBrokenDelegate.Equals(theEvent))
					{
						m_aServerSinkHelpers.RemoveAt(i);
						// Unadvise uses the cookie stored by the matching add.
						m_ServerSinkCP.Unadvise(tmpSinkHelper.m_dwCookie);
						if (cnt <= 1)
						{
							m_ServerSinkCP = null;
							m_aServerSinkHelpers = null;
						}
						break;
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		public override void add_ServerMessage(ServerSink_ServerMessageEventHandler theEvent) 
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_ServerSinkCP == null)
				{
					InitServerSink();
				}
				ServerSink_SinkHelper tmpSinkHelper = new ServerSink_SinkHelper();
				int dwCookie = 0;
				m_ServerSinkCP.Advise(tmpSinkHelper, out dwCookie);
				tmpSinkHelper.m_dwCookie = dwCookie;
				tmpSinkHelper.m_ServerMessageDelegate = theEvent;
				m_aServerSinkHelpers.Add(tmpSinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		public override void remove_ServerMessage(ServerSink_ServerMessageEventHandler theEvent) 
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				int cnt = (m_aServerSinkHelpers == null) ? 0 : m_aServerSinkHelpers.Count;
				for (int i = 0; i < cnt; i++)
				{
					ServerSink_SinkHelper tmpSinkHelper = (ServerSink_SinkHelper) m_aServerSinkHelpers[i];
					if (tmpSinkHelper.m_ServerMessageDelegate != null && tmpSinkHelper.m_ServerMessageDelegate.Equals(theEvent))
					{
						m_aServerSinkHelpers.RemoveAt(i);
						m_ServerSinkCP.Unadvise(tmpSinkHelper.m_dwCookie);
						// The connection point is released only when no handler of any event
						// remains.
						if (cnt <= 1)
						{
							m_ServerSinkCP = null;
							m_aServerSinkHelpers = null;
						}
						break;
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		public override void add_QueryTimeout(ServerSink_QueryTimeoutEventHandler theEvent) 
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_ServerSinkCP == null)
				{
					InitServerSink();
				}
				ServerSink_SinkHelper tmpSinkHelper = new ServerSink_SinkHelper();
				int dwCookie = 0;
				m_ServerSinkCP.Advise(tmpSinkHelper, out dwCookie);
				tmpSinkHelper.m_dwCookie = dwCookie;
				tmpSinkHelper.m_QueryTimeoutDelegate = theEvent;
				m_aServerSinkHelpers.Add(tmpSinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		public override void remove_QueryTimeout(ServerSink_QueryTimeoutEventHandler theEvent) 
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				// Like the other removes, this scans the shared list, so helpers for the other
				// four events are read but never match here.
				int cnt = (m_aServerSinkHelpers == null) ? 0 : m_aServerSinkHelpers.Count;
				for (int i = 0; i < cnt; i++)
				{
					ServerSink_SinkHelper tmpSinkHelper = (ServerSink_SinkHelper) m_aServerSinkHelpers[i];
					if (tmpSinkHelper.m_QueryTimeoutDelegate != null && tmpSinkHelper.m_QueryTimeoutDelegate.Equals(theEvent))
					{
						m_aServerSinkHelpers.RemoveAt(i);
						m_ServerSinkCP.Unadvise(tmpSinkHelper.m_dwCookie);
						if (cnt <= 1)
						{
							m_ServerSinkCP = null;
							m_aServerSinkHelpers = null;
						}
						break;
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
		public SQLServer()
		{
		}
		virtual public void Dispose()
		{
			// Releases this wrapper's reference to the COM object and skips finalization; calls
			// made after the count reaches zero fail.
			Marshal.ReleaseComObject(this);
			GC.SuppressFinalize(this);
		}
	}
}
