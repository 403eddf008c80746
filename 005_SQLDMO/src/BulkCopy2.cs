/*
 * Surfaces the bulk copy object's BatchImported and RowsCopied COM notifications as .NET events.
 * The first subscription finds the connection point, and each handler gets its own advised sink
 * helper holding its cookie and delegate, kept in one list for both events. A remove unadvises the
 * first matching helper and, once the list is empty, nulls both fields so the next add repeats the
 * lookup.
 */
#pragma warning disable
using System;
using System.Collections;
using System.Runtime.InteropServices;

namespace SQLDMO
{

	/// <summary>
	/// Managed wrapper class for SQLDMO.BulkCopy2.
	///		Event support uses the ConnectionPointContainer mechanism.
	/// </summary>
	[Guid("10021CC1-E260-11CF-AE68-00AA004A34D5")]
	[ClassInterface(ClassInterfaceType.None)]
	public class BulkCopy2 : SQLDMO.__BulkCopy2, BulkCopySink_Event
	{
		private ArrayList m_aBulkCopySinkHelpers; // storage for event information
		private UCOMIConnectionPoint m_BulkCopySinkCP; // reference to IConnectionPoint for sink type

		private void InitBulkCopySink()
		{
			UCOMIConnectionPoint tmpConnectionPoint = null;
			UCOMIConnectionPointContainer cpc = this;
			Guid tmpGuid = typeof(BulkCopySink).GUID;
			// Asks the wrapped object, acting as a connection point container, for the point
			// matching the sink type's GUID.
			cpc.FindConnectionPoint( ref tmpGuid, out tmpConnectionPoint);
			this.m_BulkCopySinkCP = tmpConnectionPoint;
			this.m_aBulkCopySinkHelpers = new ArrayList();
		}
		public override event BulkCopySink_BatchImportedEventHandler BatchImported 
		{
			add 
			{
				lock (this)
				{
					if (this.m_BulkCopySinkCP == null) this.InitBulkCopySink();
					BulkCopySink_SinkHelper tmpSinkHelper = new BulkCopySink_SinkHelper();
					int tmpCookie = 0;
					// Advise runs before the helper is stored, so if it throws the list stays
					// unchanged.
					this.m_BulkCopySinkCP.Advise(tmpSinkHelper, out tmpCookie);
					tmpSinkHelper.m_dwCookie = tmpCookie;
					tmpSinkHelper.m_BatchImportedDelegate = value;
					this.m_aBulkCopySinkHelpers.Add(tmpSinkHelper);
				}
			}
			remove 
			{
				lock (this)
				{
					// A null list gives a count of 0, so removing with no subscriptions is a
					// no-op.
					int nCount = (this.m_aBulkCopySinkHelpers == null) ? 0 : this.m_aBulkCopySinkHelpers.Count;
					for (int nIndex=0; nIndex < nCount; nIndex++)
					{
						BulkCopySink_SinkHelper tmpSinkHelper = (BulkCopySink_SinkHelper) this.m_aBulkCopySinkHelpers[nIndex];
						if ((tmpSinkHelper.m_BatchImportedDelegate != null) && (tmpSinkHelper.m_BatchImportedDelegate.Equals(value)))
						{
							this.m_aBulkCopySinkHelpers.RemoveAt(nIndex);
							this.m_BulkCopySinkCP.Unadvise(tmpSinkHelper.m_dwCookie);
							// The count predates RemoveAt: with one BatchImported and one
							// RowsCopied handler, the first removal sees 2 and keeps the point,
							// the second sees 1 and clears it.
							if (nCount == 1)
							{
								this.m_BulkCopySinkCP = null;
								this.m_aBulkCopySinkHelpers = null;
							}
							// Required because the list shrank; going on to the old count would
							// read past its end.
							break;
						}
					}
				}
			}
		}
		public override event BulkCopySink_RowsCopiedEventHandler RowsCopied 
		{
			add 
			{
				lock (this)
				{
					if (this.m_BulkCopySinkCP == null) this.InitBulkCopySink();
					BulkCopySink_SinkHelper tmpSinkHelper = new BulkCopySink_SinkHelper();
					int tmpCookie = 0;
					this.m_BulkCopySinkCP.Advise(tmpSinkHelper, out tmpCookie);
					tmpSinkHelper.m_dwCookie = tmpCookie;
					tmpSinkHelper.m_RowsCopiedDelegate = value;
					this.m_aBulkCopySinkHelpers.Add(tmpSinkHelper);
				}
			}
			remove 
			{
				lock (this)
				{
					int nCount = (this.m_aBulkCopySinkHelpers == null) ? 0 : this.m_aBulkCopySinkHelpers.Count;
					for (int nIndex=0; nIndex < nCount; nIndex++)
					{
						// Helpers of both events share the list, so each one is tested only on
						// this event's delegate, which is null in helpers for the other event.
						BulkCopySink_SinkHelper tmpSinkHelper = (BulkCopySink_SinkHelper) this.m_aBulkCopySinkHelpers[nIndex];
						if ((tmpSinkHelper.m_RowsCopiedDelegate != null) && (tmpSinkHelper.m_RowsCopiedDelegate.Equals(value)))
						{
							this.m_aBulkCopySinkHelpers.RemoveAt(nIndex);
							this.m_BulkCopySinkCP.Unadvise(tmpSinkHelper.m_dwCookie);
							if (nCount == 1)
							{
								this.m_BulkCopySinkCP = null;
								this.m_aBulkCopySinkHelpers = null;
							}
							break;
						}
					}
				}
			}
		}

		public BulkCopy2()
		{
		}
		public virtual void Dispose() 
		{
			// Releases the COM object behind this wrapper, then finalization is suppressed.
			Marshal.ReleaseComObject(this);
			System.GC.SuppressFinalize(this);
		}
	}
}
