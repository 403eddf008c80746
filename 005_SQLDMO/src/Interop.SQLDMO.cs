namespace SQLDMO {
    using System.Runtime.InteropServices;
    
    
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class ServerSink_SinkHelper : SQLDMO.ServerSink {
        
        public SQLDMO.ServerSink_CommandSentEventHandler m_CommandSentDelegate;
        
        public SQLDMO.ServerSink_RemoteLoginFailedEventHandler m_RemoteLoginFailedDelegate;
        
        public SQLDMO.ServerSink_ConnectionBrokenEventHandler m_ConnectionBrokenDelegate;
        
        public SQLDMO.ServerSink_ServerMessageEventHandler m_ServerMessageDelegate;
        
        public SQLDMO.ServerSink_QueryTimeoutEventHandler m_QueryTimeoutDelegate;
        
        public int m_dwCookie;
        
        public void CommandSent(string b) {
            if ((this.m_CommandSentDelegate != null)) {
                this.m_CommandSentDelegate(b);
            }
        }
        
        public void RemoteLoginFailed(int b, int c, int d, string e) {
            if ((this.m_RemoteLoginFailedDelegate != null)) {
                this.m_RemoteLoginFailedDelegate(b, c, d, e);
            }
        }
        
        public bool ConnectionBroken(string b) {
            if ((this.m_ConnectionBrokenDelegate != null)) {
                return this.m_ConnectionBrokenDelegate(b);
            }
            else {
                return false;
            }
        }
        
        public void ServerMessage(int b, int c, int d, string e) {
            if ((this.m_ServerMessageDelegate != null)) {
                this.m_ServerMessageDelegate(b, c, d, e);
            }
        }
        
        public bool QueryTimeout(string b) {
            if ((this.m_QueryTimeoutDelegate != null)) {
                return this.m_QueryTimeoutDelegate(b);
            }
            else {
                return false;
            }
        }
        
        internal ServerSink_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_CommandSentDelegate = null;
            this.m_RemoteLoginFailedDelegate = null;
            this.m_ConnectionBrokenDelegate = null;
            this.m_ServerMessageDelegate = null;
            this.m_QueryTimeoutDelegate = null;
        }
    }
    
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class BulkCopySink_SinkHelper : SQLDMO.BulkCopySink {
        
        public SQLDMO.BulkCopySink_BatchImportedEventHandler m_BatchImportedDelegate;
        
        public SQLDMO.BulkCopySink_RowsCopiedEventHandler m_RowsCopiedDelegate;
        
        public int m_dwCookie;
        
        public void BatchImported(string b) {
            if ((this.m_BatchImportedDelegate != null)) {
                this.m_BatchImportedDelegate(b);
            }
        }
        
        public void RowsCopied(string b, int c) {
            if ((this.m_RowsCopiedDelegate != null)) {
                this.m_RowsCopiedDelegate(b, c);
            }
        }
        
        internal BulkCopySink_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_BatchImportedDelegate = null;
            this.m_RowsCopiedDelegate = null;
        }
    }
    
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class TransferSink_SinkHelper : SQLDMO.TransferSink {
        
        public SQLDMO.TransferSink_TransferPercentCompleteEventHandler m_TransferPercentCompleteDelegate;
        
        public SQLDMO.TransferSink_ScriptTransferPercentCompleteEventHandler m_ScriptTransferPercentCompleteDelegate;
        
        public SQLDMO.TransferSink_PercentCompleteAtStepEventHandler m_PercentCompleteAtStepDelegate;
        
        public SQLDMO.TransferSink_StatusMessageEventHandler m_StatusMessageDelegate;
        
        public int m_dwCookie;
        
        public void TransferPercentComplete(string b, int c) {
            if ((this.m_TransferPercentCompleteDelegate != null)) {
                this.m_TransferPercentCompleteDelegate(b, c);
            }
        }
        
        public void ScriptTransferPercentComplete(string b, int c) {
            if ((this.m_ScriptTransferPercentCompleteDelegate != null)) {
                this.m_ScriptTransferPercentCompleteDelegate(b, c);
            }
        }
        
        public void PercentCompleteAtStep(string b, int c) {
            if ((this.m_PercentCompleteAtStepDelegate != null)) {
                this.m_PercentCompleteAtStepDelegate(b, c);
            }
        }
        
        public void StatusMessage(string b) {
            if ((this.m_StatusMessageDelegate != null)) {
                this.m_StatusMessageDelegate(b);
            }
        }
        
        internal TransferSink_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_TransferPercentCompleteDelegate = null;
            this.m_ScriptTransferPercentCompleteDelegate = null;
            this.m_PercentCompleteAtStepDelegate = null;
            this.m_StatusMessageDelegate = null;
        }
    }
    
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class RestoreSink_SinkHelper : SQLDMO.RestoreSink {
        
        public SQLDMO.RestoreSink_CompleteEventHandler m_CompleteDelegate;
        
        public SQLDMO.RestoreSink_NextMediaEventHandler m_NextMediaDelegate;
        
        public SQLDMO.RestoreSink_PercentCompleteEventHandler m_PercentCompleteDelegate;
        
        public int m_dwCookie;
        
        public void Complete(string b) {
            if ((this.m_CompleteDelegate != null)) {
                this.m_CompleteDelegate(b);
            }
        }
        
        public void NextMedia(string b) {
            if ((this.m_NextMediaDelegate != null)) {
                this.m_NextMediaDelegate(b);
            }
        }
        
        public void PercentComplete(string b, int c) {
            if ((this.m_PercentCompleteDelegate != null)) {
                this.m_PercentCompleteDelegate(b, c);
            }
        }
        
        internal RestoreSink_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_CompleteDelegate = null;
            this.m_NextMediaDelegate = null;
            this.m_PercentCompleteDelegate = null;
        }
    }
}
