/*
 * Forwards ReplicationSink's PercentComplete and StatusMessage callbacks to two public delegate
 * fields, each starting null; a callback whose delegate is unassigned returns without doing
 * anything.
 */
namespace SQLDMO
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// With ClassInterfaceType.None, COM sees only the implemented ReplicationSink interface.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class ReplicationSink_SinkHelper : ReplicationSink
    {
        public int m_dwCookie;
        public ReplicationSink_PercentCompleteEventHandler m_PercentCompleteDelegate;
        public ReplicationSink_StatusMessageEventHandler m_StatusMessageDelegate;

        internal ReplicationSink_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_PercentCompleteDelegate = null;
            this.m_StatusMessageDelegate = null;
        }

        public void PercentComplete(string Message, int Percent)
        {
            if (this.m_PercentCompleteDelegate != null)
            {
                // The delegate runs synchronously on the calling thread, so any exception it
                // throws propagates back to whoever called PercentComplete.
                this.m_PercentCompleteDelegate(Message, Percent);
            }
        }

        public void StatusMessage(string Message)
        {
            if (this.m_StatusMessageDelegate != null)
            {
                this.m_StatusMessageDelegate(Message);
            }
        }
    }
}
