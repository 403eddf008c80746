/*
 * Exposes a COM transfer object's TransferPercentComplete, ScriptTransferPercentComplete,
 * PercentCompleteAtStep and StatusMessage events to .NET handlers through the object's connection
 * point for TransferSink. Each add, holding a lock on the instance, finds the connection point on
 * first use, advises a new helper that carries the handler and its cookie, and appends it to a
 * list shared by the four events. Each remove unadvises the first helper whose delegate for that
 * event equals the one given. The list and connection point are cleared together when the last
 * helper goes, and the next add finds them again.
 */
using System;
using System.Runtime.InteropServices;

namespace SQLDMO
{
	[ClassInterface(ClassInterfaceType.None)]
	[Guid("10021e00-e260-11cf-ae68-00aa004a34d5")]
	public class Transfer : __Transfer , TransferSink_Event
	{
		/// <summary>
		/// One helper per added handler across the four events; it is null until the first add and
		/// again after the last remove.
		/// </summary>
		private System.Collections.ArrayList m_aTransferSinkHelpers;

		/// <summary>
		/// Set only by InitTransferSink, and cleared only when a remove leaves the list empty.
		/// </summary>
		private System.Runtime.InteropServices.UCOMIConnectionPoint m_TransferSinkCP;

		/// <summary>
		/// The object is its own connection point container, so the lookup is made on this with the
		/// TransferSink GUID, and an empty helper list is created with it.
		/// </summary>
		private void InitTransferSink() 
		{
			System.Runtime.InteropServices.UCOMIConnectionPoint cp = null;
			System.Runtime.InteropServices.UCOMIConnectionPointContainer cpc = this;
			System.Guid tmpGuid = typeof(TransferSink).GUID;
			cpc.FindConnectionPoint(ref tmpGuid, out cp);
			m_TransferSinkCP = cp;
			m_aTransferSinkHelpers = new System.Collections.ArrayList();
		}
		public override void add_TransferPercentComplete(TransferSink_TransferPercentCompleteEventHandler theEvent) 
		{
			// Locking on this makes adds and removes on one instance run one at a time; the
			// finally block releases the lock even if Advise throws.
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_TransferSinkCP == null)
				{
					InitTransferSink();
				}
				TransferSink_SinkHelper tmpSinkHelper = new TransferSink_SinkHelper();
				int dwCookie = 0;
				// Advise returns the cookie that Unadvise later needs, so it is stored on the
				// helper.
				m_TransferSinkCP.Advise(tmpSinkHelper, out dwCookie);
				tmpSinkHelper.m_dwCookie = dwCookie;
				tmpSinkHelper.m_TransferPercentCompleteDelegate = theEvent;
				m_aTransferSinkHelpers.Add(tmpSinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		public override void remove_TransferPercentComplete(TransferSink_TransferPercentCompleteEventHandler theEvent) 
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				// With no list there is nothing to remove: cnt becomes 0 and the loop does not
				// run.
				int cnt = (m_aTransferSinkHelpers == null) ? 0 : m_aTransferSinkHelpers.Count;
				for (int i = 0; i < cnt; i++)
				{
					TransferSink_SinkHelper tmpSinkHelper = (TransferSink_SinkHelper) m_aTransferSinkHelpers[i];
					// Only helpers added through this event's add have this field set; equality is
					// on the delegate's target and method.
					if (tmpSinkHelper.m_TransferPercentCompleteDelegate != null && tmpSinkHelper.m_TransferPercentCompleteDelegate.
						Equals(theEvent))
					{
						m_aTransferSinkHelpers.RemoveAt(i);
						m_TransferSinkCP.Unadvise(tmpSinkHelper.m_dwCookie);
						// cnt is the count before removal, so 1 means the removed helper was the
						// last of any event.
						if (cnt <= 1)
						{
							m_TransferSinkCP = null;
							m_aTransferSinkHelpers = null;
						}
						// Leaving the loop at once keeps the stale cnt from indexing past the
						// shortened list.
						break;
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		public override void add_ScriptTransferPercentComplete(TransferSink_ScriptTransferPercentCompleteEventHandler theEvent) 
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_TransferSinkCP == null)
				{
					// Whichever add runs first creates the shared sink, so each add checks for it.
					InitTransferSink();
				}
				TransferSink_SinkHelper tmpSinkHelper = new TransferSink_SinkHelper();
				int dwCookie = 0;
				m_TransferSinkCP.Advise(tmpSinkHelper, out dwCookie);
				tmpSinkHelper.m_dwCookie = dwCookie;
				tmpSinkHelper.m_ScriptTransferPercentCompleteDelegate = theEvent;
				m_aTransferSinkHelpers.Add(tmpSinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		public override void remove_ScriptTransferPercentComplete(TransferSink_ScriptTransferPercentCompleteEventHandler theEvent) 
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				int cnt = (m_aTransferSinkHelpers == null) ? 0 : m_aTransferSinkHelpers.Count;
				for (int i = 0; i < cnt; i++)
				{
					TransferSink_SinkHelper tmpSinkHelper = (TransferSink_SinkHelper) m_aTransferSinkHelpers[i];
					if (tmpSinkHelper.m_ScriptTransferPercentCompleteDelegate != null && tmpSinkHelper.m_ScriptTransferPercentCompleteDelegate.
						Equals(theEvent))
					{
						m_aTransferSinkHelpers.RemoveAt(i);
						m_TransferSinkCP.Unadvise(tmpSinkHelper.m_dwCookie);
						if (cnt <= 1)
						{
							m_TransferSinkCP = null;
							m_aTransferSinkHelpers = null;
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

		public override void add_PercentCompleteAtStep(TransferSink_PercentCompleteAtStepEventHandler theEvent) 
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				// A second add of the same handler advises a second helper, and each needs its own
				// remove.
				if (m_TransferSinkCP == null)
				{
					InitTransferSink();
				}
				TransferSink_SinkHelper tmpSinkHelper = new TransferSink_SinkHelper();
				int dwCookie = 0;
				m_TransferSinkCP.Advise(tmpSinkHelper, out dwCookie);
				tmpSinkHelper.m_dwCookie = dwCookie;
				tmpSinkHelper.m_PercentCompleteAtStepDelegate = theEvent;
				m_aTransferSinkHelpers.Add(tmpSinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		public override void remove_PercentCompleteAtStep(TransferSink_PercentCompleteAtStepEventHandler theEvent) 
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				int cnt = (m_aTransferSinkHelpers == null) ? 0 : m_aTransferSinkHelpers.Count;
				for (int i = 0; i < cnt; i++)
				{
					TransferSink_SinkHelper tmpSinkHelper = (TransferSink_SinkHelper) m_aTransferSinkHelpers[i];
					if (tmpSinkHelper.m_PercentCompleteAtStepDelegate != null && tmpSinkHelper.m_PercentCompleteAtStepDelegate.Equals(
						theEvent))
					{
						m_aTransferSinkHelpers.RemoveAt(i);
						// The cookie stored by the matching add tells the connection point which
						// helper to disconnect.
						m_TransferSinkCP.Unadvise(tmpSinkHelper.m_dwCookie);
						if (cnt <= 1)
						{
							m_TransferSinkCP = null;
							m_aTransferSinkHelpers = null;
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

		public override void add_StatusMessage(TransferSink_StatusMessageEventHandler theEvent) 
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_TransferSinkCP == null)
				{
					InitTransferSink();
				}
				TransferSink_SinkHelper tmpSinkHelper = new TransferSink_SinkHelper();
				int dwCookie = 0;
				m_TransferSinkCP.Advise(tmpSinkHelper, out dwCookie);
				tmpSinkHelper.m_dwCookie = dwCookie;
				tmpSinkHelper.m_StatusMessageDelegate = theEvent;
				m_aTransferSinkHelpers.Add(tmpSinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		public override void remove_StatusMessage(TransferSink_StatusMessageEventHandler theEvent) 
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				int cnt = (m_aTransferSinkHelpers == null) ? 0 : m_aTransferSinkHelpers.Count;
				for (int i = 0; i < cnt; i++)
				{
					TransferSink_SinkHelper tmpSinkHelper = (TransferSink_SinkHelper) m_aTransferSinkHelpers[i];
					if (tmpSinkHelper.m_StatusMessageDelegate != null && tmpSinkHelper.m_StatusMessageDelegate.Equals(theEvent))
					{
						m_aTransferSinkHelpers.RemoveAt(i);
						m_TransferSinkCP.Unadvise(tmpSinkHelper.m_dwCookie);
						// With a StatusMessage handler and a PercentCompleteAtStep handler
						// registered, cnt is 2, so removing one leaves the sink connected.
						if (cnt <= 1)
						{
							m_TransferSinkCP = null;
							m_aTransferSinkHelpers = null;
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
		public Transfer()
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
