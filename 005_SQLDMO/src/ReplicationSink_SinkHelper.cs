namespace SQLDMO
{
    using System.Runtime.InteropServices;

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

        public void PercentComplete(string b, int c)
        {
            if (this.m_PercentCompleteDelegate != null)
            {
                this.m_PercentCompleteDelegate(b, c);
            }
        }

        public void StatusMessage(string b)
        {
            if (this.m_StatusMessageDelegate != null)
            {
                this.m_StatusMessageDelegate(b);
            }
        }
    }
}
