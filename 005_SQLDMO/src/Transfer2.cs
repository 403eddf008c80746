/*
 * Surfaces the COM transfer object's TransferSink callbacks as four .NET events:
 * TransferPercentComplete, ScriptTransferPercentComplete, PercentCompleteAtStep and StatusMessage.
 * The four events share one connection point and one helper list, which InitTransferSink creates
 * when the first handler is added. Adding a handler advises a new TransferSink_SinkHelper that
 * carries only that handler and its cookie. Removing a handler unadvises the first helper whose
 * delegate for that event matches it. When the list becomes empty, both fields return to null, so
 * a later add looks the connection point up again. Every add and remove holds a lock on the
 * instance.
 */
namespace SQLDMO
{
    // Coclass wrapper class
    [global::System.Runtime.InteropServices.GuidAttribute("10021EC1-E260-11CF-AE68-00AA004A34D5")]
    [global::System.Runtime.InteropServices.ClassInterfaceAttribute(global::System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class Transfer2 : global::SQLDMO.__Transfer2, global::SQLDMO.TransferSink_Event
    {
        /// <summary>
        /// One TransferSink_SinkHelper per subscription, mixed across the four events; the list is
        /// null whenever no handler of any event is attached.
        /// </summary>
        private global::System.Collections.ArrayList m_aTransferSinkHelpers;
        /// <summary>
        /// Connection point for the TransferSink interface, obtained by InitTransferSink; the add
        /// accessors test it against null and the remove accessors set it back to null.
        /// </summary>
        private global::System.Runtime.InteropServices.UCOMIConnectionPoint m_TransferSinkCP;
         
        /// <summary>
        /// Finds the TransferSink connection point through this object's container interface using
        /// the sink type's GUID, and pairs it with a new, empty helper list.
        /// </summary>
        private void InitTransferSink()
        {
            global::System.Runtime.InteropServices.UCOMIConnectionPoint cp = null;
            global::System.Runtime.InteropServices.UCOMIConnectionPointContainer cpc = this;

            global::System.Guid g = typeof(global::SQLDMO.TransferSink).GUID;
            cpc.FindConnectionPoint(ref g, out cp);
            m_TransferSinkCP = cp;
    
            m_aTransferSinkHelpers = new global::System.Collections.ArrayList();
        }
    
        // Events
        public event global::SQLDMO.TransferSink_TransferPercentCompleteEventHandler TransferPercentComplete
        {
            add
            {
                lock (this)
                {
                    // Initialization happens under the same lock the remove accessors use, so a
                    // concurrent remove cannot null the fields between this check and Advise.
                    if (m_TransferSinkCP == null)
                        InitTransferSink();
                    global::SQLDMO.TransferSink_SinkHelper h = new global::SQLDMO.TransferSink_SinkHelper();
                    int cookie = 0;
                    // Advise hands the helper to the connection point and returns the cookie; the
                    // helper joins the list only after that succeeds.
                    m_TransferSinkCP.Advise(h, out cookie);
                    h.m_dwCookie = cookie;
                    h.m_TransferPercentCompleteDelegate = value;
                    m_aTransferSinkHelpers.Add(h);
                }
            }
    
            remove
            {
                lock (this)
                {
                    // With a null list the loop does not run, so removing a handler that was never
                    // added is a no-op.
                    int count = (m_aTransferSinkHelpers == null) ? 0 : m_aTransferSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        global::SQLDMO.TransferSink_SinkHelper h = (global::SQLDMO.TransferSink_SinkHelper)m_aTransferSinkHelpers[i];
                        // Helpers from the other three events have this slot null and are skipped;
                        // a matching delegate is one with the same target and method.
                        if (h.m_TransferPercentCompleteDelegate != null && h.m_TransferPercentCompleteDelegate.Equals(value))
                        {
                            m_aTransferSinkHelpers.RemoveAt(i);
                            m_TransferSinkCP.Unadvise(h.m_dwCookie);
                            // count is the pre-removal size over all four events, so the fields
                            // are cleared only when the list has just gone from 1 to 0. With
                            // TransferPercentComplete and StatusMessage handlers attached,
                            // removing one leaves the connection point in place for the other.
                            if (count <= 1)
                            {
                                // last event being removed
                                m_TransferSinkCP = null;
                                m_aTransferSinkHelpers = null;
                            }
                            // Stopping at the first match removes exactly one subscription and
                            // avoids reading past the shortened list.
                            break;
                        }
                    }
                }
            }
        }
        /// <summary>
        /// Same add and remove steps as TransferPercentComplete, using the helper's script-transfer
        /// slot.
        /// </summary>
        public event global::SQLDMO.TransferSink_ScriptTransferPercentCompleteEventHandler ScriptTransferPercentComplete
        {
            add
            {
                lock (this)
                {
                    if (m_TransferSinkCP == null)
                        InitTransferSink();
                    global::SQLDMO.TransferSink_SinkHelper h = new global::SQLDMO.TransferSink_SinkHelper();
                    int cookie = 0;
                    m_TransferSinkCP.Advise(h, out cookie);
                    h.m_dwCookie = cookie;
                    h.m_ScriptTransferPercentCompleteDelegate = value;
                    m_aTransferSinkHelpers.Add(h);
                }
            }
    
            remove
            {
                lock (this)
                {
                    int count = (m_aTransferSinkHelpers == null) ? 0 : m_aTransferSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        global::SQLDMO.TransferSink_SinkHelper h = (global::SQLDMO.TransferSink_SinkHelper)m_aTransferSinkHelpers[i];
                        if (h.m_ScriptTransferPercentCompleteDelegate != null && h.m_ScriptTransferPercentCompleteDelegate.Equals(value))
                        {
                            m_aTransferSinkHelpers.RemoveAt(i);
                            m_TransferSinkCP.Unadvise(h.m_dwCookie);
                            if (count <= 1)
                            {
                                // last event being removed
                                m_TransferSinkCP = null;
                                m_aTransferSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }
        /// <summary>
        /// Same steps for PercentCompleteAtStep, sharing the list and connection point.
        /// </summary>
        public event global::SQLDMO.TransferSink_PercentCompleteAtStepEventHandler PercentCompleteAtStep
        {
            add
            {
                lock (this)
                {
                    if (m_TransferSinkCP == null)
                        InitTransferSink();
                    global::SQLDMO.TransferSink_SinkHelper h = new global::SQLDMO.TransferSink_SinkHelper();
                    int cookie = 0;
                    m_TransferSinkCP.Advise(h, out cookie);
                    h.m_dwCookie = cookie;
                    h.m_PercentCompleteAtStepDelegate = value;
                    m_aTransferSinkHelpers.Add(h);
                }
            }
    
            remove
            {
                lock (this)
                {
                    int count = (m_aTransferSinkHelpers == null) ? 0 : m_aTransferSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        global::SQLDMO.TransferSink_SinkHelper h = (global::SQLDMO.TransferSink_SinkHelper)m_aTransferSinkHelpers[i];
                        if (h.m_PercentCompleteAtStepDelegate != null && h.m_PercentCompleteAtStepDelegate.Equals(value))
                        {
                            m_aTransferSinkHelpers.RemoveAt(i);
                            m_TransferSinkCP.Unadvise(h.m_dwCookie);
                            if (count <= 1)
                            {
                                // last event being removed
                                m_TransferSinkCP = null;
                                m_aTransferSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }
        /// <summary>
        /// Same steps for StatusMessage, the fourth event routed through this connection point.
        /// </summary>
        public event global::SQLDMO.TransferSink_StatusMessageEventHandler StatusMessage
        {
            add
            {
                lock (this)
                {
                    if (m_TransferSinkCP == null)
                        InitTransferSink();
                    global::SQLDMO.TransferSink_SinkHelper h = new global::SQLDMO.TransferSink_SinkHelper();
                    int cookie = 0;
                    m_TransferSinkCP.Advise(h, out cookie);
                    h.m_dwCookie = cookie;
                    h.m_StatusMessageDelegate = value;
                    m_aTransferSinkHelpers.Add(h);
                }
            }
    
            remove
            {
                lock (this)
                {
                    int count = (m_aTransferSinkHelpers == null) ? 0 : m_aTransferSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        global::SQLDMO.TransferSink_SinkHelper h = (global::SQLDMO.TransferSink_SinkHelper)m_aTransferSinkHelpers[i];
                        if (h.m_StatusMessageDelegate != null && h.m_StatusMessageDelegate.Equals(value))
                        {
                            m_aTransferSinkHelpers.RemoveAt(i);
                            m_TransferSinkCP.Unadvise(h.m_dwCookie);
                            if (count <= 1)
                            {
                                // last event being removed
                                m_TransferSinkCP = null;
                                m_aTransferSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        // Constructor
        public Transfer2() : base()
        {
        }

		/// <summary>
		/// Calls Marshal.ReleaseComObject on this object and then GC.SuppressFinalize; any helpers
		/// still advised stay in the list.
		/// </summary>
		public virtual void Dispose()
		{
			global::System.Runtime.InteropServices.Marshal.ReleaseComObject(this);
			System.GC.SuppressFinalize(this);
		}
    }
}
