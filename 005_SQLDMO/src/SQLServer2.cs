/*
 * Turns the COM server object's ServerSink callbacks into five .NET events: CommandSent,
 * RemoteLoginFailed, ConnectionBroken, ServerMessage and QueryTimeout. A single connection point
 * and a single helper list serve all five, and InitServerSink sets them up lazily on the first
 * subscription. Each add creates a ServerSink_SinkHelper, advises it on the connection point, and
 * keeps the returned cookie together with the handler in that helper. Each remove scans the list
 * for the first helper whose delegate for the same event equals the handler, unadvises it by
 * cookie, and resets the shared state when it was the last helper. Every accessor takes a lock on
 * the instance.
 */
namespace SQLDMO
{
    // Coclass wrapper class
    [global::System.Runtime.InteropServices.GuidAttribute("100202C1-E260-11CF-AE68-00AA004A34D5")]
    [global::System.Runtime.InteropServices.ClassInterfaceAttribute(global::System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class SQLServer2 : global::SQLDMO.__SQLServer2, global::SQLDMO.ServerSink_Event
    {
        /// <summary>
        /// Shared by all five events; one entry per subscription, so three handlers on
        /// ServerMessage and one on QueryTimeout give four entries and four advised sinks.
        /// </summary>
        private global::System.Collections.ArrayList m_aServerSinkHelpers;
        /// <summary>
        /// Connection point for the ServerSink interface; a null value means no subscription exists
        /// and the next add must call InitServerSink.
        /// </summary>
        private global::System.Runtime.InteropServices.UCOMIConnectionPoint m_ServerSinkCP;
         
        /// <summary>
        /// Looks up the connection point by the GUID of the ServerSink type through this object's
        /// connection-point container interface, then starts an empty helper list to go with it.
        /// </summary>
        private void InitServerSink()
        {
            global::System.Runtime.InteropServices.UCOMIConnectionPoint cp = null;
            global::System.Runtime.InteropServices.UCOMIConnectionPointContainer cpc = this;

            global::System.Guid g = typeof(global::SQLDMO.ServerSink).GUID;
            cpc.FindConnectionPoint(ref g, out cp);
            m_ServerSinkCP = cp;
    
            m_aServerSinkHelpers = new global::System.Collections.ArrayList();
        }
    
        // Events
        public event global::SQLDMO.ServerSink_CommandSentEventHandler CommandSent
        {
            add
            {
                lock (this)
                {
                    // The null check and InitServerSink run inside the lock, so two threads adding
                    // at once cannot both run the lookup and replace each other's list.
                    if (m_ServerSinkCP == null)
                        InitServerSink();
                    global::SQLDMO.ServerSink_SinkHelper h = new global::SQLDMO.ServerSink_SinkHelper();
                    int cookie = 0;
                    // Each subscription gets its own Advise call and cookie, so the server object
                    // delivers every callback once per advised helper.
                    m_ServerSinkCP.Advise(h, out cookie);
                    h.m_dwCookie = cookie;
                    // Only this delegate slot is set, so the helper responds to CommandSent and
                    // leaves the other four slots null.
                    h.m_CommandSentDelegate = value;
                    m_aServerSinkHelpers.Add(h);
                }
            }
    
            remove
            {
                lock (this)
                {
                    // Removing from an event that was never subscribed, or after everything was
                    // removed, sees a null list and exits with count 0.
                    int count = (m_aServerSinkHelpers == null) ? 0 : m_aServerSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        global::SQLDMO.ServerSink_SinkHelper h = (global::SQLDMO.ServerSink_SinkHelper)m_aServerSinkHelpers[i];
                        // The null check skips helpers that belong to other events; Equals then
                        // matches a delegate with the same target and method, even when it is a
                        // different instance.
                        if (h.m_CommandSentDelegate != null && h.m_CommandSentDelegate.Equals(value))
                        {
                            m_aServerSinkHelpers.RemoveAt(i);
                            m_ServerSinkCP.Unadvise(h.m_dwCookie);
                            // count holds the list size before RemoveAt, so a value of 1 means the
                            // list is now empty. Example: with one CommandSent and one
                            // ConnectionBroken handler, removing CommandSent sees 2 and keeps the
                            // connection point; removing ConnectionBroken afterwards sees 1 and
                            // clears both fields.
                            if (count <= 1)
                            {
                                // last event being removed
                                m_ServerSinkCP = null;
                                m_aServerSinkHelpers = null;
                            }
                            // Only the first matching helper is removed; a handler subscribed
                            // twice stays advised once until it is removed again.
                            break;
                        }
                    }
                }
            }
        }
        /// <summary>
        /// Follows the CommandSent pattern, with the handler kept in the helper's
        /// remote-login-failed slot.
        /// </summary>
        public event global::SQLDMO.ServerSink_RemoteLoginFailedEventHandler RemoteLoginFailed
        {
            add
            {
                lock (this)
                {
                    if (m_ServerSinkCP == null)
                        InitServerSink();
                    global::SQLDMO.ServerSink_SinkHelper h = new global::SQLDMO.ServerSink_SinkHelper();
                    int cookie = 0;
                    m_ServerSinkCP.Advise(h, out cookie);
                    h.m_dwCookie = cookie;
                    h.m_RemoteLoginFailedDelegate = value;
                    m_aServerSinkHelpers.Add(h);
                }
            }
    
            remove
            {
                lock (this)
                {
                    int count = (m_aServerSinkHelpers == null) ? 0 : m_aServerSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        global::SQLDMO.ServerSink_SinkHelper h = (global::SQLDMO.ServerSink_SinkHelper)m_aServerSinkHelpers[i];
                        if (h.m_RemoteLoginFailedDelegate != null && h.m_RemoteLoginFailedDelegate.Equals(value))
                        {
                            m_aServerSinkHelpers.RemoveAt(i);
                            m_ServerSinkCP.Unadvise(h.m_dwCookie);
                            if (count <= 1)
                            {
                                // last event being removed
                                m_ServerSinkCP = null;
                                m_aServerSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }
        /// <summary>
        /// Same pattern for ConnectionBroken; removing it can tear down the shared connection point
        /// only when no other event still has a helper.
        /// </summary>
        public event global::SQLDMO.ServerSink_ConnectionBrokenEventHandler ConnectionBroken
        {
            add
            {
                lock (this)
                {
                    if (m_ServerSinkCP == null)
                        InitServerSink();
                    global::SQLDMO.ServerSink_SinkHelper h = new global::SQLDMO.ServerSink_SinkHelper();
                    int cookie = 0;
                    m_ServerSinkCP.Advise(h, out cookie);
                    h.m_dwCookie = cookie;
                    h.m_ConnectionBrokenDelegate = value;
                    m_aServerSinkHelpers.Add(h);
                }
            }
    
            remove
            {
                lock (this)
                {
                    int count = (m_aServerSinkHelpers == null) ? 0 : m_aServerSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        global::SQLDMO.ServerSink_SinkHelper h = (global::SQLDMO.ServerSink_SinkHelper)m_aServerSinkHelpers[i];
                        if (h.m_ConnectionBrokenDelegate != null && h.m_ConnectionBrokenDelegate.Equals(value))
                        {
                            m_aServerSinkHelpers.RemoveAt(i);
                            m_ServerSinkCP.Unadvise(h.m_dwCookie);
                            if (count <= 1)
                            {
                                // last event being removed
                                m_ServerSinkCP = null;
                                m_aServerSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }
        /// <summary>
        /// Same pattern for ServerMessage, sharing the lock, list and connection point with the
        /// other four events.
        /// </summary>
        public event global::SQLDMO.ServerSink_ServerMessageEventHandler ServerMessage
        {
            add
            {
                lock (this)
                {
                    if (m_ServerSinkCP == null)
                        InitServerSink();
                    global::SQLDMO.ServerSink_SinkHelper h = new global::SQLDMO.ServerSink_SinkHelper();
                    int cookie = 0;
                    m_ServerSinkCP.Advise(h, out cookie);
                    h.m_dwCookie = cookie;
                    h.m_ServerMessageDelegate = value;
                    m_aServerSinkHelpers.Add(h);
                }
            }
    
            remove
            {
                lock (this)
                {
                    int count = (m_aServerSinkHelpers == null) ? 0 : m_aServerSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        global::SQLDMO.ServerSink_SinkHelper h = (global::SQLDMO.ServerSink_SinkHelper)m_aServerSinkHelpers[i];
                        if (h.m_ServerMessageDelegate != null && h.m_ServerMessageDelegate.Equals(value))
                        {
                            m_aServerSinkHelpers.RemoveAt(i);
                            m_ServerSinkCP.Unadvise(h.m_dwCookie);
                            if (count <= 1)
                            {
                                // last event being removed
                                m_ServerSinkCP = null;
                                m_aServerSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }
        /// <summary>
        /// Same pattern for QueryTimeout, the last of the five events on this connection point.
        /// </summary>
        public event global::SQLDMO.ServerSink_QueryTimeoutEventHandler QueryTimeout
        {
            add
            {
                lock (this)
                {
                    if (m_ServerSinkCP == null)
                        InitServerSink();
                    global::SQLDMO.ServerSink_SinkHelper h = new global::SQLDMO.ServerSink_SinkHelper();
                    int cookie = 0;
                    m_ServerSinkCP.Advise(h, out cookie);
                    h.m_dwCookie = cookie;
                    h.m_QueryTimeoutDelegate = value;
                    m_aServerSinkHelpers.Add(h);
                }
            }
    
            remove
            {
                lock (this)
                {
                    int count = (m_aServerSinkHelpers == null) ? 0 : m_aServerSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        global::SQLDMO.ServerSink_SinkHelper h = (global::SQLDMO.ServerSink_SinkHelper)m_aServerSinkHelpers[i];
                        if (h.m_QueryTimeoutDelegate != null && h.m_QueryTimeoutDelegate.Equals(value))
                        {
                            m_aServerSinkHelpers.RemoveAt(i);
                            m_ServerSinkCP.Unadvise(h.m_dwCookie);
                            // As in the other remove accessors, the reset depends on the total
                            // over all five events, not on the QueryTimeout handlers alone.
                            if (count <= 1)
                            {
                                // last event being removed
                                m_ServerSinkCP = null;
                                m_aServerSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        // Constructor
        public SQLServer2() : base()
        {
        }

		/// <summary>
		/// Calls Marshal.ReleaseComObject on this object and then GC.SuppressFinalize; it neither
		/// unadvises remaining helpers nor clears the two fields.
		/// </summary>
		public virtual void Dispose()
		{
			global::System.Runtime.InteropServices.Marshal.ReleaseComObject(this);
			System.GC.SuppressFinalize(this);
		}
    }
}
