/*
 * Delivers the replication object's PercentComplete and StatusMessage COM notifications as .NET
 * events. One connection point is found on the first subscription. Each added handler gets a
 * separately advised sink helper, and the helpers for both events share a single list. Removing a
 * handler unadvises the first helper holding an equal delegate; when that empties the list, the
 * point and list are set back to null and the next add looks the point up again.
 */
#pragma warning disable
using System;
using System.Collections;
using System.Runtime.InteropServices;

namespace SQLDMO
{
	
	/// <summary>
	/// Managed wrapper class for SQLDMO.Replication2.
	///		Event support uses the ConnectionPointContainer mechanism.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	[Guid("100310C1-E260-11CF-AE68-00AA004A34D5")]
	public class Replication2 : SQLDMO.__Replication2, ReplicationSink_Event
	{
		/// <summary>
		/// Holds the helpers of both events; null before any subscription and after the last
		/// removal.
		/// </summary>
		private ArrayList m_aReplicationSinkHelpers; // storage for event information
		private UCOMIConnectionPoint m_ReplicationSinkCP; // reference to IConnectionPoint for sink type

		private void InitReplicationSink()
		{
			UCOMIConnectionPoint tmpConnectionPoint = null;
			UCOMIConnectionPointContainer cpc = this;
			Guid tmpGuid = typeof(ReplicationSink).GUID;
			cpc.FindConnectionPoint( ref tmpGuid, out tmpConnectionPoint);
			this.m_ReplicationSinkCP = tmpConnectionPoint;
			this.m_aReplicationSinkHelpers = new ArrayList();
		}
		public override event ReplicationSink_PercentCompleteEventHandler PercentComplete 
		{
			add 
			{
				lock (this)
				{
					// Lazy setup: only the first add, or the first after everything was removed,
					// looks up the connection point.
					if (this.m_ReplicationSinkCP == null) this.InitReplicationSink();
					ReplicationSink_SinkHelper tmpSinkHelper = new ReplicationSink_SinkHelper();
					int tmpCookie = 0;
					this.m_ReplicationSinkCP.Advise(tmpSinkHelper, out tmpCookie);
					tmpSinkHelper.m_dwCookie = tmpCookie;
					tmpSinkHelper.m_PercentCompleteDelegate = value;
					this.m_aReplicationSinkHelpers.Add(tmpSinkHelper);
				}
			}
			remove 
			{
				lock (this)
				{
					// When nothing is subscribed the list is null, nCount is 0, and the call
					// returns without effect.
					int nCount = (this.m_aReplicationSinkHelpers == null) ? 0 : this.m_aReplicationSinkHelpers.Count;
					for (int nIndex=0; nIndex < nCount; nIndex++)
					{
						ReplicationSink_SinkHelper tmpSinkHelper = (ReplicationSink_SinkHelper) this.m_aReplicationSinkHelpers[nIndex];
						if ((tmpSinkHelper.m_PercentCompleteDelegate != null) && (tmpSinkHelper.m_PercentCompleteDelegate.Equals(value)))
						{
							this.m_aReplicationSinkHelpers.RemoveAt(nIndex);
							this.m_ReplicationSinkCP.Unadvise(tmpSinkHelper.m_dwCookie);
							// Compares against the count before removal: with two PercentComplete
							// handlers, the first removal sees 2 and keeps the point, the second
							// sees 1 and resets both fields.
							if (nCount == 1)
							{
								this.m_ReplicationSinkCP = null;
								this.m_aReplicationSinkHelpers = null;
							}
							break;
						}
					}
				}
			}
		}
		public override event ReplicationSink_StatusMessageEventHandler StatusMessage 
		{
			add 
			{
				lock (this)
				{
					if (this.m_ReplicationSinkCP == null) this.InitReplicationSink();
					ReplicationSink_SinkHelper tmpSinkHelper = new ReplicationSink_SinkHelper();
					int tmpCookie = 0;
					this.m_ReplicationSinkCP.Advise(tmpSinkHelper, out tmpCookie);
					tmpSinkHelper.m_dwCookie = tmpCookie;
					tmpSinkHelper.m_StatusMessageDelegate = value;
					this.m_aReplicationSinkHelpers.Add(tmpSinkHelper);
				}
			}
			remove 
			{
				lock (this)
				{
					int nCount = (this.m_aReplicationSinkHelpers == null) ? 0 : this.m_aReplicationSinkHelpers.Count;
					for (int nIndex=0; nIndex < nCount; nIndex++)
					{
						ReplicationSink_SinkHelper tmpSinkHelper = (ReplicationSink_SinkHelper) this.m_aReplicationSinkHelpers[nIndex];
						// The other event's helpers have a null delegate here and are skipped; an
						// equal handler added twice is removed one helper per call.
						if ((tmpSinkHelper.m_StatusMessageDelegate != null) && (tmpSinkHelper.m_StatusMessageDelegate.Equals(value)))
						{
							this.m_aReplicationSinkHelpers.RemoveAt(nIndex);
							this.m_ReplicationSinkCP.Unadvise(tmpSinkHelper.m_dwCookie);
							if (nCount == 1)
							{
								this.m_ReplicationSinkCP = null;
								this.m_aReplicationSinkHelpers = null;
							}
							// Exits at once because RemoveAt changed the list, and the loop bound
							// nCount no longer matches it.
							break;
						}
					}
				}
			}
		}

		public Replication2()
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
