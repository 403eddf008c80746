/*
 * Exposes a COM bulk-copy object's BatchImported and RowsCopied events to .NET handlers through
 * the object's own COM connection point. An add call finds the connection point on first use,
 * advises a new sink helper that carries the handler, and keeps that helper in a list. A remove
 * call unadvises the first helper whose delegate is equal to the one given. Both events share one
 * list and one connection point, and both are dropped once the last helper is gone. Every add and
 * remove holds a lock on this instance.
 */
using System;
using System.Runtime.InteropServices;

namespace SQLDMO
{
	[ClassInterface(ClassInterfaceType.None)]
	[Guid("10021c00-e260-11cf-ae68-00aa004a34d5")]
	public class BulkCopy : __BulkCopy , BulkCopySink_Event
	{
		/// <summary>
		/// Advised sink helpers for both events, one per added handler; null before the first add
		/// and again after the last remove.
		/// </summary>
		private System.Collections.ArrayList m_aBulkCopySinkHelpers;

		private System.Runtime.InteropServices.UCOMIConnectionPoint m_BulkCopySinkCP;

		/// <summary>
		/// The object itself acts as the connection point container, so the lookup is made on this,
		/// keyed by the BulkCopySink GUID; it is called only while the connection point field is
		/// null.
		/// </summary>
		private void InitBulkCopySink() 
		{
			System.Runtime.InteropServices.UCOMIConnectionPoint cp = null;
			System.Runtime.InteropServices.UCOMIConnectionPointContainer cpc = this;
			System.Guid tmpGuid = typeof(BulkCopySink).GUID;
			cpc.FindConnectionPoint(ref tmpGuid, out cp);
			m_BulkCopySinkCP = cp;
			m_aBulkCopySinkHelpers = new System.Collections.ArrayList();
		}
		public override void add_BatchImported(BulkCopySink_BatchImportedEventHandler theEvent) 
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_BulkCopySinkCP == null)
				{
					InitBulkCopySink();
				}
				BulkCopySink_SinkHelper tmpSinkHelper = new BulkCopySink_SinkHelper();
				int dwCookie = 0;
				// Unadvise needs the cookie that Advise returns, so the helper keeps it.
				m_BulkCopySinkCP.Advise(tmpSinkHelper, out dwCookie);
				tmpSinkHelper.m_dwCookie = dwCookie;
				tmpSinkHelper.m_BatchImportedDelegate = theEvent;
				m_aBulkCopySinkHelpers.Add(tmpSinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		public override void remove_BatchImported(BulkCopySink_BatchImportedEventHandler theEvent) 
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				// A null list means there is nothing to remove, so the loop runs zero times and
				// the call does nothing.
				int cnt = (m_aBulkCopySinkHelpers == null) ? 0 : m_aBulkCopySinkHelpers.Count;
				for (int i = 0; i < cnt; i++)
				{
					BulkCopySink_SinkHelper tmpSinkHelper = (BulkCopySink_SinkHelper) m_aBulkCopySinkHelpers[i];
					// Delegates compare equal on target and method, so a newly built delegate for
					// the same handler still matches; only the first match is removed.
					if (tmpSinkHelper.m_BatchImportedDelegate != null && tmpSinkHelper.m_BatchImportedDelegate.Equals(theEvent))
					{
						m_aBulkCopySinkHelpers.RemoveAt(i);
						m_BulkCopySinkCP.Unadvise(tmpSinkHelper.m_dwCookie);
						// cnt was read before RemoveAt, so a value of 1 means the list is now
						// empty, whichever event the removed helper served.
						if (cnt <= 1)
						{
							m_BulkCopySinkCP = null;
							m_aBulkCopySinkHelpers = null;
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

		public override void add_RowsCopied(BulkCopySink_RowsCopiedEventHandler theEvent) 
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_BulkCopySinkCP == null)
				{
					InitBulkCopySink();
				}
				BulkCopySink_SinkHelper tmpSinkHelper = new BulkCopySink_SinkHelper();
				int dwCookie = 0;
				m_BulkCopySinkCP.Advise(tmpSinkHelper, out dwCookie);
				tmpSinkHelper.m_dwCookie = dwCookie;
				tmpSinkHelper.m_RowsCopiedDelegate = theEvent;
				m_aBulkCopySinkHelpers.Add(tmpSinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		public override void remove_RowsCopied(BulkCopySink_RowsCopiedEventHandler theEvent) 
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				int cnt = (m_aBulkCopySinkHelpers == null) ? 0 : m_aBulkCopySinkHelpers.Count;
				for (int i = 0; i < cnt; i++)
				{
					BulkCopySink_SinkHelper tmpSinkHelper = (BulkCopySink_SinkHelper) m_aBulkCopySinkHelpers[i];
					if (tmpSinkHelper.m_RowsCopiedDelegate != null && tmpSinkHelper.m_RowsCopiedDelegate.Equals(theEvent))
					{
						m_aBulkCopySinkHelpers.RemoveAt(i);
						m_BulkCopySinkCP.Unadvise(tmpSinkHelper.m_dwCookie);
						if (cnt <= 1)
						{
							m_BulkCopySinkCP = null;
							m_aBulkCopySinkHelpers = null;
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
		public BulkCopy()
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
