/*
 * Declares the connection-point coclass bases with warnings 1591 and 0618 off; 0618 is off because
 * the UCOMI connection-point types are marked obsolete. Five of the twelve classes declare their
 * sink notifications as virtual extern events, so callers attach and detach with += and -=. Three
 * declare add_X and remove_X as ordinary virtual extern methods, which C# does not treat as an
 * event, so callers call them by name, for example add_ServerMessage(handler). The remaining four
 * declare neither and only implement the container.
 */
#pragma warning disable 1591, 0618

namespace SQLDMO
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;

    // The coclass bases of the event wrappers. Each lists UCOMIConnectionPointContainer, through
    // which its wrapper finds the connection point of its sink; the wrappers override the events,
    // or the add_X and remove_X methods, declared here.

    public partial class __Backup : UCOMIConnectionPointContainer
    {
        /// <summary>
        /// The method: target puts InternalCall on the add and remove accessors the compiler
        /// generates for the event. As extern they have no body, and as virtual a derived class can
        /// override them.
        /// </summary>
        [method: MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern event BackupSink_CompleteEventHandler Complete;
        /// <summary>
        /// NextMedia and PercentComplete follow the same pattern. A PercentComplete handler takes a
        /// message and a percentage, as the example's lambda shows.
        /// </summary>
        [method: MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern event BackupSink_NextMediaEventHandler NextMedia;
        [method: MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern event BackupSink_PercentCompleteEventHandler PercentComplete;
        /// <summary>
        /// Both container methods are implemented explicitly, so they can be reached only through a
        /// UCOMIConnectionPointContainer reference, not as members of the class itself.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void UCOMIConnectionPointContainer.EnumConnectionPoints(out UCOMIEnumConnectionPoints ppEnum);
        /// <summary>
        /// FindConnectionPoint takes the IID of a sink interface by ref and returns its connection
        /// point. A sink is registered on that point with Advise and dropped with Unadvise.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void UCOMIConnectionPointContainer.FindConnectionPoint(ref Guid riid, out UCOMIConnectionPoint ppCP);
    }

    public partial class __Backup2 : UCOMIConnectionPointContainer
    {
        /// <summary>
        /// Declares the same three backup events, with the same delegate types, as __Backup.
        /// </summary>
        [method: MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern event BackupSink_CompleteEventHandler Complete;
        [method: MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern event BackupSink_NextMediaEventHandler NextMedia;
        [method: MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern event BackupSink_PercentCompleteEventHandler PercentComplete;
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void UCOMIConnectionPointContainer.EnumConnectionPoints(out UCOMIEnumConnectionPoints ppEnum);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void UCOMIConnectionPointContainer.FindConnectionPoint(ref Guid riid, out UCOMIConnectionPoint ppCP);
    }

    public partial class __BulkCopy : UCOMIConnectionPointContainer
    {
        /// <summary>
        /// These are not events but plain methods with accessor-style names, so += does not compile
        /// against them. Each handler is added by calling add_BatchImported and later removed by
        /// calling remove_BatchImported with the delegate.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void add_BatchImported(BulkCopySink_BatchImportedEventHandler theEvent);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void remove_BatchImported(BulkCopySink_BatchImportedEventHandler theEvent);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void add_RowsCopied(BulkCopySink_RowsCopiedEventHandler theEvent);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void remove_RowsCopied(BulkCopySink_RowsCopiedEventHandler theEvent);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void UCOMIConnectionPointContainer.EnumConnectionPoints(out UCOMIEnumConnectionPoints ppEnum);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void UCOMIConnectionPointContainer.FindConnectionPoint(ref Guid riid, out UCOMIConnectionPoint ppCP);
    }

    public partial class __BulkCopy2 : UCOMIConnectionPointContainer
    {
        /// <summary>
        /// Unlike __BulkCopy, this version exposes BatchImported and RowsCopied as real events, so
        /// += and -= work.
        /// </summary>
        [method: MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern event BulkCopySink_BatchImportedEventHandler BatchImported;
        [method: MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern event BulkCopySink_RowsCopiedEventHandler RowsCopied;
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void UCOMIConnectionPointContainer.EnumConnectionPoints(out UCOMIEnumConnectionPoints ppEnum);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void UCOMIConnectionPointContainer.FindConnectionPoint(ref Guid riid, out UCOMIConnectionPoint ppCP);
    }

    /// <summary>
    /// ComImport with FCanCreate lets new create the COM object by this class ID.
    /// ComSourceInterfaces names the sink interface by its full type name in a list separated by
    /// null characters and closed by a double null. ComVisible(false) keeps the class out of COM
    /// registration and type-library export.
    /// </summary>
    [ComImport, ComVisible(false), TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("10031000-E260-11CF-AE68-00AA004A34D5")]
    [ClassInterface(ClassInterfaceType.None), ComSourceInterfaces("SQLDMO.ReplicationSink\0\0")]
    public class __Replication : UCOMIConnectionPointContainer
    {
        /// <summary>
        /// This class declares no sink members and only implements the container.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void UCOMIConnectionPointContainer.EnumConnectionPoints(out UCOMIEnumConnectionPoints ppEnum);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void UCOMIConnectionPointContainer.FindConnectionPoint(ref Guid riid, out UCOMIConnectionPoint ppCP);
    }

    [ComImport, ComVisible(false), TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("100310C1-E260-11CF-AE68-00AA004A34D5")]
    [ClassInterface(ClassInterfaceType.None), ComSourceInterfaces("SQLDMO.ReplicationSink\0\0")]
    public class __Replication2 : UCOMIConnectionPointContainer
    {
        /// <summary>
        /// Declares the replication sink's two notifications as events.
        /// </summary>
        [method: MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern event ReplicationSink_PercentCompleteEventHandler PercentComplete;
        [method: MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern event ReplicationSink_StatusMessageEventHandler StatusMessage;
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void UCOMIConnectionPointContainer.EnumConnectionPoints(out UCOMIEnumConnectionPoints ppEnum);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void UCOMIConnectionPointContainer.FindConnectionPoint(ref Guid riid, out UCOMIConnectionPoint ppCP);
    }

    /// <summary>
    /// Has the same attributes as __Replication, but with RestoreSink as the source interface, and
    /// it likewise declares only the container.
    /// </summary>
    [ComImport, ComVisible(false), TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("10023200-E260-11CF-AE68-00AA004A34D5")]
    [ClassInterface(ClassInterfaceType.None), ComSourceInterfaces("SQLDMO.RestoreSink\0\0")]
    public class __Restore : UCOMIConnectionPointContainer
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void UCOMIConnectionPointContainer.EnumConnectionPoints(out UCOMIEnumConnectionPoints ppEnum);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void UCOMIConnectionPointContainer.FindConnectionPoint(ref Guid riid, out UCOMIConnectionPoint ppCP);
    }

    [ComImport, ComVisible(false), TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("100232C1-E260-11CF-AE68-00AA004A34D5")]
    [ClassInterface(ClassInterfaceType.None), ComSourceInterfaces("SQLDMO.RestoreSink\0\0")]
    public class __Restore2 : UCOMIConnectionPointContainer
    {
        /// <summary>
        /// Uses the same three event names as __Backup but with RestoreSink delegate types, so a
        /// backup handler cannot be attached here without change.
        /// </summary>
        [method: MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern event RestoreSink_CompleteEventHandler Complete;
        [method: MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern event RestoreSink_NextMediaEventHandler NextMedia;
        [method: MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern event RestoreSink_PercentCompleteEventHandler PercentComplete;
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void UCOMIConnectionPointContainer.EnumConnectionPoints(out UCOMIEnumConnectionPoints ppEnum);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void UCOMIConnectionPointContainer.FindConnectionPoint(ref Guid riid, out UCOMIConnectionPoint ppCP);
    }

    /// <summary>
    /// Also implements _SQLServer, so an instance can be passed wherever that interface is asked
    /// for, such as the ServerObject argument of _Backup.SQLBackup.
    /// </summary>
    [ComImport, ComVisible(false), TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("10020200-E260-11CF-AE68-00AA004A34D5")]
    [ClassInterface(ClassInterfaceType.None), ComSourceInterfaces("SQLDMO.ServerSink\0\0")]
    public class __SQLServer : UCOMIConnectionPointContainer, _SQLServer
    {
        /// <summary>
        /// Five handler pairs, one for each ServerSink notification: CommandSent,
        /// RemoteLoginFailed, ConnectionBroken, ServerMessage and QueryTimeout. Each handler is
        /// attached and detached through its add_ and remove_ method.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void add_CommandSent(ServerSink_CommandSentEventHandler theEvent);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void remove_CommandSent(ServerSink_CommandSentEventHandler theEvent);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void add_RemoteLoginFailed(ServerSink_RemoteLoginFailedEventHandler theEvent);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void remove_RemoteLoginFailed(ServerSink_RemoteLoginFailedEventHandler theEvent);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void add_ConnectionBroken(ServerSink_ConnectionBrokenEventHandler theEvent);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void remove_ConnectionBroken(ServerSink_ConnectionBrokenEventHandler theEvent);
        /// <summary>
        /// A ServerMessage handler takes severity, number, state and message in that order, as the
        /// example's lambda shows.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void add_ServerMessage(ServerSink_ServerMessageEventHandler theEvent);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void remove_ServerMessage(ServerSink_ServerMessageEventHandler theEvent);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void add_QueryTimeout(ServerSink_QueryTimeoutEventHandler theEvent);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void remove_QueryTimeout(ServerSink_QueryTimeoutEventHandler theEvent);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void UCOMIConnectionPointContainer.EnumConnectionPoints(out UCOMIEnumConnectionPoints ppEnum);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void UCOMIConnectionPointContainer.FindConnectionPoint(ref Guid riid, out UCOMIConnectionPoint ppCP);
    }

    /// <summary>
    /// A second server class with its own class ID and the same source interface, and it declares
    /// no handler methods.
    /// </summary>
    [ComImport, ComVisible(false), TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("100202C1-E260-11CF-AE68-00AA004A34D5")]
    [ClassInterface(ClassInterfaceType.None), ComSourceInterfaces("SQLDMO.ServerSink\0\0")]
    public class __SQLServer2 : UCOMIConnectionPointContainer, _SQLServer
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void UCOMIConnectionPointContainer.EnumConnectionPoints(out UCOMIEnumConnectionPoints ppEnum);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void UCOMIConnectionPointContainer.FindConnectionPoint(ref Guid riid, out UCOMIConnectionPoint ppCP);
    }

    public partial class __Transfer : UCOMIConnectionPointContainer
    {
        /// <summary>
        /// Four handler pairs for the TransferSink notifications, attached and detached by calling
        /// the methods by name.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void add_TransferPercentComplete(TransferSink_TransferPercentCompleteEventHandler theEvent);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void remove_TransferPercentComplete(TransferSink_TransferPercentCompleteEventHandler theEvent);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void add_ScriptTransferPercentComplete(TransferSink_ScriptTransferPercentCompleteEventHandler theEvent);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void remove_ScriptTransferPercentComplete(TransferSink_ScriptTransferPercentCompleteEventHandler theEvent);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void add_PercentCompleteAtStep(TransferSink_PercentCompleteAtStepEventHandler theEvent);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void remove_PercentCompleteAtStep(TransferSink_PercentCompleteAtStepEventHandler theEvent);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void add_StatusMessage(TransferSink_StatusMessageEventHandler theEvent);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void remove_StatusMessage(TransferSink_StatusMessageEventHandler theEvent);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void UCOMIConnectionPointContainer.EnumConnectionPoints(out UCOMIEnumConnectionPoints ppEnum);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void UCOMIConnectionPointContainer.FindConnectionPoint(ref Guid riid, out UCOMIConnectionPoint ppCP);
    }

    public partial class __Transfer2 : UCOMIConnectionPointContainer
    {
        /// <summary>
        /// Only the container is implemented here, and no transfer handler methods are declared.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void UCOMIConnectionPointContainer.EnumConnectionPoints(out UCOMIEnumConnectionPoints ppEnum);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void UCOMIConnectionPointContainer.FindConnectionPoint(ref Guid riid, out UCOMIConnectionPoint ppCP);
    }
}
