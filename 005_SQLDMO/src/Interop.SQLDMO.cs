/*
 * Adapts COM event callbacks to .NET delegates. Each sealed helper class implements one sink
 * interface, and each of its callback methods forwards its arguments to the matching public
 * delegate field when that field is set, and otherwise does nothing. The two callbacks that return
 * bool give back the delegate's result, or false when no delegate is attached. Handlers are
 * attached by assigning the public fields directly, and only code in the same assembly can
 * construct a helper, because the constructors are internal.
 */
namespace SQLDMO {
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// ClassInterfaceType.None stops COM interop from generating a class interface, so COM callers
    /// reach this object only through the ServerSink interface it implements.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class ServerSink_SinkHelper : SQLDMO.ServerSink {
        
        public SQLDMO.ServerSink_CommandSentEventHandler m_CommandSentDelegate;
        
        public SQLDMO.ServerSink_RemoteLoginFailedEventHandler m_RemoteLoginFailedDelegate;
        
        public SQLDMO.ServerSink_ConnectionBrokenEventHandler m_ConnectionBrokenDelegate;
        
        public SQLDMO.ServerSink_ServerMessageEventHandler m_ServerMessageDelegate;
        
        public SQLDMO.ServerSink_QueryTimeoutEventHandler m_QueryTimeoutDelegate;
        
        /// <summary>
        /// Starts at 0. Being public, it holds whatever value the code managing this helper stores
        /// in it.
        /// </summary>
        public int m_dwCookie;
        
        public void CommandSent(string SQLCommand) {
            if ((this.m_CommandSentDelegate != null)) {
                this.m_CommandSentDelegate(SQLCommand);
            }
        }
        
        public void RemoteLoginFailed(int Severity, int MessageNumber, int MessageState, string Message) {
            if ((this.m_RemoteLoginFailedDelegate != null)) {
                this.m_RemoteLoginFailedDelegate(Severity, MessageNumber, MessageState, Message);
            }
        }
        
        /// <summary>
        /// The delegate's bool is passed back to the caller unchanged. With no handler attached,
        /// the answer is false.
        /// </summary>
        public bool ConnectionBroken(string Message) {
            if ((this.m_ConnectionBrokenDelegate != null)) {
                return this.m_ConnectionBrokenDelegate(Message);
            }
            else {
                return false;
            }
        }
        
        public void ServerMessage(int Severity, int MessageNumber, int MessageState, string Message) {
            if ((this.m_ServerMessageDelegate != null)) {
                this.m_ServerMessageDelegate(Severity, MessageNumber, MessageState, Message);
            }
        }
        
        /// <summary>
        /// Same rule as ConnectionBroken: with no QueryTimeout handler assigned, the callback
        /// returns false.
        /// </summary>
        public bool QueryTimeout(string Message) {
            if ((this.m_QueryTimeoutDelegate != null)) {
                return this.m_QueryTimeoutDelegate(Message);
            }
            else {
                return false;
            }
        }
        
        /// <summary>
        /// All five delegates start null, so every callback is a no-op, or returns false, until a
        /// handler is assigned.
        /// </summary>
        internal ServerSink_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_CommandSentDelegate = null;
            this.m_RemoteLoginFailedDelegate = null;
            this.m_ConnectionBrokenDelegate = null;
            this.m_ServerMessageDelegate = null;
            this.m_QueryTimeoutDelegate = null;
        }
    }
    
    /// <summary>
    /// Same forwarding pattern for bulk-copy events, and neither callback returns a value.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class BulkCopySink_SinkHelper : SQLDMO.BulkCopySink {
        
        public SQLDMO.BulkCopySink_BatchImportedEventHandler m_BatchImportedDelegate;
        
        public SQLDMO.BulkCopySink_RowsCopiedEventHandler m_RowsCopiedDelegate;
        
        public int m_dwCookie;
        
        public void BatchImported(string Message) {
            if ((this.m_BatchImportedDelegate != null)) {
                this.m_BatchImportedDelegate(Message);
            }
        }
        
        /// <summary>
        /// For example, RowsCopied with a message and 500, while m_RowsCopiedDelegate is set,
        /// invokes the delegate with that same message and 500. When the field is null, the call
        /// returns without effect.
        /// </summary>
        public void RowsCopied(string Message, int Rows) {
            if ((this.m_RowsCopiedDelegate != null)) {
                this.m_RowsCopiedDelegate(Message, Rows);
            }
        }
        
        internal BulkCopySink_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_BatchImportedDelegate = null;
            this.m_RowsCopiedDelegate = null;
        }
    }
    
    /// <summary>
    /// Four void callbacks, so an event with no handler attached is simply dropped and nothing is
    /// reported back to the COM caller.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class TransferSink_SinkHelper : SQLDMO.TransferSink {
        
        public SQLDMO.TransferSink_TransferPercentCompleteEventHandler m_TransferPercentCompleteDelegate;
        
        public SQLDMO.TransferSink_ScriptTransferPercentCompleteEventHandler m_ScriptTransferPercentCompleteDelegate;
        
        public SQLDMO.TransferSink_PercentCompleteAtStepEventHandler m_PercentCompleteAtStepDelegate;
        
        public SQLDMO.TransferSink_StatusMessageEventHandler m_StatusMessageDelegate;
        
        public int m_dwCookie;
        
        public void TransferPercentComplete(string Message, int Percent) {
            if ((this.m_TransferPercentCompleteDelegate != null)) {
                this.m_TransferPercentCompleteDelegate(Message, Percent);
            }
        }
        
        public void ScriptTransferPercentComplete(string Message, int Percent) {
            if ((this.m_ScriptTransferPercentCompleteDelegate != null)) {
                this.m_ScriptTransferPercentCompleteDelegate(Message, Percent);
            }
        }
        
        /// <summary>
        /// The int forwarded here is the Step argument, handed on unchanged, like the Percent
        /// values of the two other progress callbacks.
        /// </summary>
        public void PercentCompleteAtStep(string Message, int Step) {
            if ((this.m_PercentCompleteAtStepDelegate != null)) {
                this.m_PercentCompleteAtStepDelegate(Message, Step);
            }
        }
        
        public void StatusMessage(string Message) {
            if ((this.m_StatusMessageDelegate != null)) {
                this.m_StatusMessageDelegate(Message);
            }
        }
        
        /// <summary>
        /// Each handler field starts null and the int field starts at 0, so a fresh helper ignores
        /// every transfer event.
        /// </summary>
        internal TransferSink_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_TransferPercentCompleteDelegate = null;
            this.m_ScriptTransferPercentCompleteDelegate = null;
            this.m_PercentCompleteAtStepDelegate = null;
            this.m_StatusMessageDelegate = null;
        }
    }
    
    /// <summary>
    /// Restore events use the same pattern with three void callbacks: Complete, NextMedia and
    /// PercentComplete.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class RestoreSink_SinkHelper : SQLDMO.RestoreSink {
        
        public SQLDMO.RestoreSink_CompleteEventHandler m_CompleteDelegate;
        
        public SQLDMO.RestoreSink_NextMediaEventHandler m_NextMediaDelegate;
        
        public SQLDMO.RestoreSink_PercentCompleteEventHandler m_PercentCompleteDelegate;
        
        public int m_dwCookie;
        
        public void Complete(string Message) {
            if ((this.m_CompleteDelegate != null)) {
                this.m_CompleteDelegate(Message);
            }
        }
        
        public void NextMedia(string Message) {
            if ((this.m_NextMediaDelegate != null)) {
                this.m_NextMediaDelegate(Message);
            }
        }
        
        public void PercentComplete(string Message, int Percent) {
            if ((this.m_PercentCompleteDelegate != null)) {
                this.m_PercentCompleteDelegate(Message, Percent);
            }
        }
        
        /// <summary>
        /// Constructing a helper attaches nothing. Callers must assign the delegate fields
        /// afterwards for any restore event to reach their code.
        /// </summary>
        internal RestoreSink_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_CompleteDelegate = null;
            this.m_NextMediaDelegate = null;
            this.m_PercentCompleteDelegate = null;
        }
    }
}
