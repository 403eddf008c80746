/*
 * Wraps a COM replication object so .NET code can subscribe to its PercentComplete and
 * StatusMessage notifications as ordinary events. Both events share one connection point and one
 * list of sink helpers, which InitReplicationSink creates on the first subscription. Each add
 * advises a fresh helper that carries just that one delegate and records the cookie Advise
 * returns. Each remove finds the first matching helper, unadvises it, and drops the shared state
 * once no helper is left, so a later add starts from scratch. Every add and remove runs under a
 * lock on the instance.
 */
namespace SQLDMO
{
    // Coclass wrapper class
    [global::System.Runtime.InteropServices.GuidAttribute("10031000-E260-11CF-AE68-00AA004A34D5")]
    [global::System.Runtime.InteropServices.ClassInterfaceAttribute(global::System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class Replication : global::SQLDMO.__Replication, global::SQLDMO.ReplicationSink_Event
    {
        /// <summary>
        /// Holds one sink helper per live subscription of either event; it is null until the first
        /// add and becomes null again after the last remove.
        /// </summary>
        private global::System.Collections.ArrayList m_aReplicationSinkHelpers;
        /// <summary>
        /// Connection point for the ReplicationSink interface; a null value doubles as the
        /// not-yet-initialized flag that the add accessors test.
        /// </summary>
        private global::System.Runtime.InteropServices.UCOMIConnectionPoint m_ReplicationSinkCP;
         
        /// <summary>
        /// Treats this object as a connection-point container and looks the connection point up by
        /// the sink interface's GUID. It also replaces the helper list with an empty one, so it is
        /// called only while the connection point is null.
        /// </summary>
        private void InitReplicationSink()
        {
            global::System.Runtime.InteropServices.UCOMIConnectionPoint cp = null;
            global::System.Runtime.InteropServices.UCOMIConnectionPointContainer cpc = this;

            global::System.Guid g = typeof(global::SQLDMO.ReplicationSink).GUID;
            cpc.FindConnectionPoint(ref g, out cp);
            m_ReplicationSinkCP = cp;
    
            m_aReplicationSinkHelpers = new global::System.Collections.ArrayList();
        }
    
        // Events
        public event global::SQLDMO.ReplicationSink_PercentCompleteEventHandler PercentComplete
        {
            add
            {
                lock (this)
                {
                    if (m_ReplicationSinkCP == null)
                        InitReplicationSink();
                    global::SQLDMO.ReplicationSink_SinkHelper h = new global::SQLDMO.ReplicationSink_SinkHelper();
                    int cookie = 0;
                    // Advise runs before the helper is stored, so if it throws, the list is left
                    // unchanged; the cookie it returns is the only handle Unadvise accepts later.
                    m_ReplicationSinkCP.Advise(h, out cookie);
                    h.m_dwCookie = cookie;
                    h.m_PercentCompleteDelegate = value;
                    m_aReplicationSinkHelpers.Add(h);
                }
            }
    
            remove
            {
                lock (this)
                {
                    // The list is null before any add and after the last remove; a count of 0 then
                    // turns removal into a no-op.
                    int count = (m_aReplicationSinkHelpers == null) ? 0 : m_aReplicationSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        global::SQLDMO.ReplicationSink_SinkHelper h = (global::SQLDMO.ReplicationSink_SinkHelper)m_aReplicationSinkHelpers[i];
                        // Delegate equality compares target and method, so a newly built delegate
                        // for the same handler still matches; only the first match is removed, so
                        // a handler added twice needs two removes.
                        if (h.m_PercentCompleteDelegate != null && h.m_PercentCompleteDelegate.Equals(value))
                        {
                            m_aReplicationSinkHelpers.RemoveAt(i);
                            m_ReplicationSinkCP.Unadvise(h.m_dwCookie);
                            // count is the size before RemoveAt and covers both events, so this
                            // branch runs only when the whole list is now empty. With one
                            // PercentComplete and one StatusMessage handler, removing the first
                            // sees 2 and keeps the connection point; removing the second sees 1
                            // and clears both fields.
                            if (count <= 1)
                            {
                                // last event being removed
                                m_ReplicationSinkCP = null;
                                m_aReplicationSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }
        /// <summary>
        /// Same pattern as PercentComplete, but the delegate goes into the helper's status-message
        /// slot while sharing the same list and connection point.
        /// </summary>
        public event global::SQLDMO.ReplicationSink_StatusMessageEventHandler StatusMessage
        {
            add
            {
                lock (this)
                {
                    if (m_ReplicationSinkCP == null)
                        InitReplicationSink();
                    global::SQLDMO.ReplicationSink_SinkHelper h = new global::SQLDMO.ReplicationSink_SinkHelper();
                    int cookie = 0;
                    m_ReplicationSinkCP.Advise(h, out cookie);
                    h.m_dwCookie = cookie;
                    h.m_StatusMessageDelegate = value;
                    m_aReplicationSinkHelpers.Add(h);
                }
            }
    
            remove
            {
                lock (this)
                {
                    int count = (m_aReplicationSinkHelpers == null) ? 0 : m_aReplicationSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        global::SQLDMO.ReplicationSink_SinkHelper h = (global::SQLDMO.ReplicationSink_SinkHelper)m_aReplicationSinkHelpers[i];
                        if (h.m_StatusMessageDelegate != null && h.m_StatusMessageDelegate.Equals(value))
                        {
                            m_aReplicationSinkHelpers.RemoveAt(i);
                            m_ReplicationSinkCP.Unadvise(h.m_dwCookie);
                            if (count <= 1)
                            {
                                // last event being removed
                                m_ReplicationSinkCP = null;
                                m_aReplicationSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        // Constructor
        public Replication() : base()
        {
        }

		/// <summary>
		/// Hands this object to Marshal.ReleaseComObject and then tells the garbage collector to
		/// skip its finalizer; the helper list and connection point are left as they are.
		/// </summary>
		public virtual void Dispose()
		{
			global::System.Runtime.InteropServices.Marshal.ReleaseComObject(this);
			System.GC.SuppressFinalize(this);
		}
    }
}
