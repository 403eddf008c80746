/*
 * Turns the backup object's COM Complete, NextMedia and PercentComplete notifications into .NET
 * events. The first handler added looks up the object's connection point. Each handler then gets
 * its own sink helper, registered with Advise, and the helper with its cookie and delegate goes
 * into one list shared by all three events. Removing a handler unregisters its helper with
 * Unadvise, and when the list empties both fields are cleared so the next add looks the point up
 * again. Every add and remove accessor locks on the instance, so the lazy setup and the list
 * changes do not interleave.
 */
#pragma warning disable
using System;
using System.Collections;
using System.Runtime.InteropServices;

namespace SQLDMO
{
	
	/// <summary>
	/// Managed wrapper class for SQLDMO.Backup.
	///		Event support uses the ConnectionPointContainer mechanism.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	[Guid("10021F00-E260-11CF-AE68-00AA004A34D5")]
	public class Backup : SQLDMO.__Backup, BackupSink_Event
	{
		/// <summary>
		/// One entry per subscribed handler of any event; null before the first add and after the
		/// last remove.
		/// </summary>
		private ArrayList m_aBackupSinkHelpers; // storage for event information
		private UCOMIConnectionPoint m_BackupSinkCP; // reference to IConnectionPoint for sink type

		private void InitBackupSink()
		{
			UCOMIConnectionPoint tmpConnectionPoint = null;
			UCOMIConnectionPointContainer cpc = this;
			Guid tmpGuid = typeof(BackupSink).GUID;
			// The wrapped object is queried as a container for the point whose interface id is the
			// sink type's GUID.
			cpc.FindConnectionPoint( ref tmpGuid, out tmpConnectionPoint);
			this.m_BackupSinkCP = tmpConnectionPoint;
			this.m_aBackupSinkHelpers = new ArrayList();
		}
		public override event BackupSink_CompleteEventHandler Complete 
		{
			add 
			{
				lock (this)
				{
					if (this.m_BackupSinkCP == null) this.InitBackupSink();
					BackupSink_SinkHelper tmpSinkHelper = new BackupSink_SinkHelper();
					int tmpCookie = 0;
					// The helper enters the list only after Advise returns, so a throwing Advise
					// leaves no entry; the cookie it returns is what Unadvise needs later.
					this.m_BackupSinkCP.Advise(tmpSinkHelper, out tmpCookie);
					tmpSinkHelper.m_dwCookie = tmpCookie;
					tmpSinkHelper.m_CompleteDelegate = value;
					this.m_aBackupSinkHelpers.Add(tmpSinkHelper);
				}
			}
			remove 
			{
				lock (this)
				{
					int nCount = (this.m_aBackupSinkHelpers == null) ? 0 : this.m_aBackupSinkHelpers.Count;
					for (int nIndex=0; nIndex < nCount; nIndex++)
					{
						BackupSink_SinkHelper tmpSinkHelper = (BackupSink_SinkHelper) this.m_aBackupSinkHelpers[nIndex];
						if ((tmpSinkHelper.m_CompleteDelegate != null) && (tmpSinkHelper.m_CompleteDelegate.Equals(value)))
						{
							this.m_aBackupSinkHelpers.RemoveAt(nIndex);
							this.m_BackupSinkCP.Unadvise(tmpSinkHelper.m_dwCookie);
							// nCount was read before RemoveAt, so 1 means the list is now empty.
							// Example: with one Complete and one NextMedia handler, removing
							// Complete sees 2 and keeps the point, then removing NextMedia sees 1
							// and clears both fields.
							if (nCount == 1)
							{
								this.m_BackupSinkCP = null;
								this.m_aBackupSinkHelpers = null;
							}
							// Stopping here matters: the list just shrank, so continuing up to
							// nCount would index past its end.
							break;
						}
					}
				}
			}
		}
		public override event BackupSink_NextMediaEventHandler NextMedia 
		{
			add 
			{
				lock (this)
				{
					if (this.m_BackupSinkCP == null) this.InitBackupSink();
					BackupSink_SinkHelper tmpSinkHelper = new BackupSink_SinkHelper();
					int tmpCookie = 0;
					this.m_BackupSinkCP.Advise(tmpSinkHelper, out tmpCookie);
					tmpSinkHelper.m_dwCookie = tmpCookie;
					tmpSinkHelper.m_NextMediaDelegate = value;
					this.m_aBackupSinkHelpers.Add(tmpSinkHelper);
				}
			}
			remove 
			{
				lock (this)
				{
					int nCount = (this.m_aBackupSinkHelpers == null) ? 0 : this.m_aBackupSinkHelpers.Count;
					for (int nIndex=0; nIndex < nCount; nIndex++)
					{
						BackupSink_SinkHelper tmpSinkHelper = (BackupSink_SinkHelper) this.m_aBackupSinkHelpers[nIndex];
						if ((tmpSinkHelper.m_NextMediaDelegate != null) && (tmpSinkHelper.m_NextMediaDelegate.Equals(value)))
						{
							this.m_aBackupSinkHelpers.RemoveAt(nIndex);
							this.m_BackupSinkCP.Unadvise(tmpSinkHelper.m_dwCookie);
							if (nCount == 1)
							{
								this.m_BackupSinkCP = null;
								this.m_aBackupSinkHelpers = null;
							}
							break;
						}
					}
				}
			}
		}
		public override event BackupSink_PercentCompleteEventHandler PercentComplete 
		{
			add 
			{
				lock (this)
				{
					if (this.m_BackupSinkCP == null) this.InitBackupSink();
					BackupSink_SinkHelper tmpSinkHelper = new BackupSink_SinkHelper();
					int tmpCookie = 0;
					this.m_BackupSinkCP.Advise(tmpSinkHelper, out tmpCookie);
					tmpSinkHelper.m_dwCookie = tmpCookie;
					tmpSinkHelper.m_PercentCompleteDelegate = value;
					this.m_aBackupSinkHelpers.Add(tmpSinkHelper);
				}
			}
			remove 
			{
				lock (this)
				{
					int nCount = (this.m_aBackupSinkHelpers == null) ? 0 : this.m_aBackupSinkHelpers.Count;
					for (int nIndex=0; nIndex < nCount; nIndex++)
					{
						BackupSink_SinkHelper tmpSinkHelper = (BackupSink_SinkHelper) this.m_aBackupSinkHelpers[nIndex];
						// A handler added twice has two helpers, and each remove drops only the
						// first match; a handler that was never added changes nothing.
						if ((tmpSinkHelper.m_PercentCompleteDelegate != null) && (tmpSinkHelper.m_PercentCompleteDelegate.Equals(value)))
						{
							this.m_aBackupSinkHelpers.RemoveAt(nIndex);
							this.m_BackupSinkCP.Unadvise(tmpSinkHelper.m_dwCookie);
							if (nCount == 1)
							{
								this.m_BackupSinkCP = null;
								this.m_aBackupSinkHelpers = null;
							}
							break;
						}
					}
				}
			}
		}

		public Backup()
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
