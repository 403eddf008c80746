/*
 * Exposes the COM restore object's Complete, NextMedia and PercentComplete notifications as .NET
 * events through one shared connection point. The first add of any of the three events calls
 * InitRestoreSink, which finds the RestoreSink connection point and starts an empty helper list.
 * From then on, every subscription advises its own helper object holding one delegate and the
 * cookie needed to disconnect it. A remove unadvises the first helper whose delegate for that
 * event matches. When the list empties, both fields return to null, so the next add runs the
 * lookup again. A lock on the instance serializes all of these accessors, because they share the
 * two fields.
 */
namespace SQLDMO
{
    // Coclass wrapper class
    [global::System.Runtime.InteropServices.GuidAttribute("10023200-E260-11CF-AE68-00AA004A34D5")]
    [global::System.Runtime.InteropServices.ClassInterfaceAttribute(global::System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class Restore : global::SQLDMO.__Restore, global::SQLDMO.RestoreSink_Event
    {
        /// <summary>
        /// One sink helper per active subscription across all three events; a helper has only the
        /// delegate slot of the event it was added for set.
        /// </summary>
        private global::System.Collections.ArrayList m_aRestoreSinkHelpers;
        /// <summary>
        /// Connection point for the RestoreSink interface; the add accessors test it against null
        /// to decide whether InitRestoreSink must run first.
        /// </summary>
        private global::System.Runtime.InteropServices.UCOMIConnectionPoint m_RestoreSinkCP;
         
        /// <summary>
        /// Both fields are assigned together, so they are null or set as a pair; calling this while
        /// helpers exist would replace the list and lose their cookies.
        /// </summary>
        private void InitRestoreSink()
        {
            global::System.Runtime.InteropServices.UCOMIConnectionPoint cp = null;
            global::System.Runtime.InteropServices.UCOMIConnectionPointContainer cpc = this;

            global::System.Guid g = typeof(global::SQLDMO.RestoreSink).GUID;
            cpc.FindConnectionPoint(ref g, out cp);
            m_RestoreSinkCP = cp;
    
            m_aRestoreSinkHelpers = new global::System.Collections.ArrayList();
        }
    
        // Events
        public event global::SQLDMO.RestoreSink_CompleteEventHandler Complete
        {
            add
            {
                lock (this)
                {
                    if (m_RestoreSinkCP == null)
                        InitRestoreSink();
                    global::SQLDMO.RestoreSink_SinkHelper h = new global::SQLDMO.RestoreSink_SinkHelper();
                    int cookie = 0;
                    // The helper is advised before it is added to the list, so a failing Advise
                    // leaves no entry behind for remove to find.
                    m_RestoreSinkCP.Advise(h, out cookie);
                    h.m_dwCookie = cookie;
                    h.m_CompleteDelegate = value;
                    m_aRestoreSinkHelpers.Add(h);
                }
            }
    
            remove
            {
                lock (this)
                {
                    // A null list, before any add or after the last remove, gives count 0, so
                    // removing an unknown or already removed handler does nothing.
                    int count = (m_aRestoreSinkHelpers == null) ? 0 : m_aRestoreSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        global::SQLDMO.RestoreSink_SinkHelper h = (global::SQLDMO.RestoreSink_SinkHelper)m_aRestoreSinkHelpers[i];
                        // Only helpers created by this event's add have a Complete delegate, so a
                        // helper from NextMedia or PercentComplete is skipped even if it holds the
                        // same handler.
                        if (h.m_CompleteDelegate != null && h.m_CompleteDelegate.Equals(value))
                        {
                            m_aRestoreSinkHelpers.RemoveAt(i);
                            m_RestoreSinkCP.Unadvise(h.m_dwCookie);
                            // count was taken before RemoveAt and counts helpers of every event,
                            // so the shared state is cleared only when this was the final
                            // subscription of any kind. With Complete and NextMedia handlers
                            // attached, removing Complete sees 2 and keeps the connection point.
                            if (count <= 1)
                            {
                                // last event being removed
                                m_RestoreSinkCP = null;
                                m_aRestoreSinkHelpers = null;
                            }
                            // Leaving after the first match keeps indexes valid after RemoveAt and
                            // removes just one subscription per call.
                            break;
                        }
                    }
                }
            }
        }
        /// <summary>
        /// Same add and remove sequence as Complete, with the delegate stored in the helper's
        /// next-media slot.
        /// </summary>
        public event global::SQLDMO.RestoreSink_NextMediaEventHandler NextMedia
        {
            add
            {
                lock (this)
                {
                    if (m_RestoreSinkCP == null)
                        InitRestoreSink();
                    global::SQLDMO.RestoreSink_SinkHelper h = new global::SQLDMO.RestoreSink_SinkHelper();
                    int cookie = 0;
                    m_RestoreSinkCP.Advise(h, out cookie);
                    h.m_dwCookie = cookie;
                    h.m_NextMediaDelegate = value;
                    m_aRestoreSinkHelpers.Add(h);
                }
            }
    
            remove
            {
                lock (this)
                {
                    int count = (m_aRestoreSinkHelpers == null) ? 0 : m_aRestoreSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        global::SQLDMO.RestoreSink_SinkHelper h = (global::SQLDMO.RestoreSink_SinkHelper)m_aRestoreSinkHelpers[i];
                        if (h.m_NextMediaDelegate != null && h.m_NextMediaDelegate.Equals(value))
                        {
                            m_aRestoreSinkHelpers.RemoveAt(i);
                            m_RestoreSinkCP.Unadvise(h.m_dwCookie);
                            if (count <= 1)
                            {
                                // last event being removed
                                m_RestoreSinkCP = null;
                                m_aRestoreSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }
        /// <summary>
        /// Same sequence again for the percent-complete slot; all three events compete for the same
        /// lock and list.
        /// </summary>
        public event global::SQLDMO.RestoreSink_PercentCompleteEventHandler PercentComplete
        {
            add
            {
                lock (this)
                {
                    if (m_RestoreSinkCP == null)
                        InitRestoreSink();
                    global::SQLDMO.RestoreSink_SinkHelper h = new global::SQLDMO.RestoreSink_SinkHelper();
                    int cookie = 0;
                    m_RestoreSinkCP.Advise(h, out cookie);
                    h.m_dwCookie = cookie;
                    h.m_PercentCompleteDelegate = value;
                    m_aRestoreSinkHelpers.Add(h);
                }
            }
    
            remove
            {
                lock (this)
                {
                    int count = (m_aRestoreSinkHelpers == null) ? 0 : m_aRestoreSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        global::SQLDMO.RestoreSink_SinkHelper h = (global::SQLDMO.RestoreSink_SinkHelper)m_aRestoreSinkHelpers[i];
                        if (h.m_PercentCompleteDelegate != null && h.m_PercentCompleteDelegate.Equals(value))
                        {
                            m_aRestoreSinkHelpers.RemoveAt(i);
                            m_RestoreSinkCP.Unadvise(h.m_dwCookie);
                            if (count <= 1)
                            {
                                // last event being removed
                                m_RestoreSinkCP = null;
                                m_aRestoreSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        // Constructor
        public Restore() : base()
        {
        }

		/// <summary>
		/// Passes this object to Marshal.ReleaseComObject and then suppresses finalization;
		/// subscriptions still in the helper list are not unadvised by this method.
		/// </summary>
		public virtual void Dispose()
		{
			global::System.Runtime.InteropServices.Marshal.ReleaseComObject(this);
			System.GC.SuppressFinalize(this);
		}
    }
}
