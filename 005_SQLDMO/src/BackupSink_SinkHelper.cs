/*
 * Receives BackupSink callbacks and passes each one, arguments unchanged, to the matching public
 * delegate field; when that field is null the call does nothing. Every field starts null, so
 * outside code must assign delegates before any event is delivered.
 */
namespace SQLDMO
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// With ClassInterfaceType.None, COM clients see the object only through the interfaces it
    /// implements, here BackupSink, and no class interface is generated.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class BackupSink_SinkHelper : BackupSink
    {
        public int m_dwCookie;
        public BackupSink_CompleteEventHandler m_CompleteDelegate;
        public BackupSink_NextMediaEventHandler m_NextMediaDelegate;
        public BackupSink_PercentCompleteEventHandler m_PercentCompleteDelegate;

        internal BackupSink_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_CompleteDelegate = null;
            this.m_NextMediaDelegate = null;
            this.m_PercentCompleteDelegate = null;
        }

        public void Complete(string Message)
        {
            if (this.m_CompleteDelegate != null)
            {
                this.m_CompleteDelegate(Message);
            }
        }

        public void NextMedia(string Message)
        {
            if (this.m_NextMediaDelegate != null)
            {
                this.m_NextMediaDelegate(Message);
            }
        }

        public void PercentComplete(string Message, int Percent)
        {
            if (this.m_PercentCompleteDelegate != null)
            {
                this.m_PercentCompleteDelegate(Message, Percent);
            }
        }
    }
}
