/*
 * Declares the COM event interfaces of six SQL-DMO sources (backup, bulk copy, replication,
 * restore, server and transfer). Each is paired with a hidden _Event interface and, for every
 * source but ServerSink, with one .NET delegate per event method. A source raises an event by
 * calling IDispatch::Invoke on its sink with a DISPID, and the runtime matches that number to the
 * method carrying the same DispId. So the numbers, not the names or the member order, decide which
 * handler runs. Each delegate repeats the parameter list of the sink method it is named after, so
 * a handler gets the same Message string and integers the source sent. Nothing here holds state or
 * has a method body.
 */
#pragma warning disable 1591

namespace SQLDMO
{
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;

    // The outgoing interfaces whose connection points the wrappers look up, each with the GUID
    // that its wrapper asks for, the delegates of their events, and the event interfaces that the
    // wrappers list. BulkCopy, SQLServer and Transfer subscribe through add_X and remove_X methods,
    // which can't implement an event, so their event interfaces are empty.

    [ComImport, Guid("10021F09-E260-11CF-AE68-00AA004A34D5"), TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface BackupSink
    {
        /// <summary>
        /// Complete, NextMedia and PercentComplete take DispIds 1, 2 and 3. RestoreSink uses the
        /// same numbers for the same names, so the handler shapes of the two sinks line up.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1)]
        void Complete([In, MarshalAs(UnmanagedType.BStr)] string Message);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(2)]
        void NextMedia([In, MarshalAs(UnmanagedType.BStr)] string Message);
        /// <summary>
        /// Message and Percent arrive together in one call, in that order, and the PercentComplete
        /// delegate below takes them in the same order.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(3)]
        void PercentComplete([In, MarshalAs(UnmanagedType.BStr)] string Message, [In] int Percent);
    }

    /// <summary>
    /// ComVisible(false) keeps the delegate out of any type library exported from this assembly;
    /// its single string parameter matches BackupSink.Complete.
    /// </summary>
    [ComVisible(false)]
    public delegate void BackupSink_CompleteEventHandler([In] string Message);

    [ComVisible(false)]
    public delegate void BackupSink_NextMediaEventHandler([In] string Message);

    [ComVisible(false)]
    public delegate void BackupSink_PercentCompleteEventHandler([In] string Message, [In] int Percent);

    /// <summary>
    /// FHidden hides the interface from type browsers; its three events use the delegates above and
    /// the names of the three BackupSink methods.
    /// </summary>
    [ComVisible(false), TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface BackupSink_Event
    {
        event BackupSink_CompleteEventHandler Complete;
        event BackupSink_NextMediaEventHandler NextMedia;
        event BackupSink_PercentCompleteEventHandler PercentComplete;
    }

    [ComImport, Guid("10021C09-E260-11CF-AE68-00AA004A34D5"), TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface BulkCopySink
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1)]
        void BatchImported([In, MarshalAs(UnmanagedType.BStr)] string Message);
        /// <summary>
        /// RowsCopied, at DispId 2, adds a 32-bit row count after the message, and its delegate
        /// keeps that order.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(2)]
        void RowsCopied([In, MarshalAs(UnmanagedType.BStr)] string Message, [In] int Rows);
    }

    [ComVisible(false)]
    public delegate void BulkCopySink_BatchImportedEventHandler([In] string Message);

    [ComVisible(false)]
    public delegate void BulkCopySink_RowsCopiedEventHandler([In] string Message, [In] int Rows);

    [ComVisible(false), TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface BulkCopySink_Event
    {
    }

    [ComImport, Guid("10031009-E260-11CF-AE68-00AA004A34D5"), TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface ReplicationSink
    {
        /// <summary>
        /// Here PercentComplete is DispId 1 and StatusMessage is DispId 2, whereas PercentComplete
        /// is 3 in BackupSink. Handlers are bound by these numbers, so copying DispIds between
        /// sinks would route events to the wrong method.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1)]
        void PercentComplete([In, MarshalAs(UnmanagedType.BStr)] string Message, [In] int Percent);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(2)]
        void StatusMessage([In, MarshalAs(UnmanagedType.BStr)] string Message);
    }

    [ComVisible(false)]
    public delegate void ReplicationSink_PercentCompleteEventHandler([In] string Message, [In] int Percent);

    [ComVisible(false)]
    public delegate void ReplicationSink_StatusMessageEventHandler([In] string Message);

    [ComVisible(false), TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface ReplicationSink_Event
    {
        event ReplicationSink_PercentCompleteEventHandler PercentComplete;
        event ReplicationSink_StatusMessageEventHandler StatusMessage;
    }

    /// <summary>
    /// RestoreSink has the same names, DispIds and signatures as BackupSink but a different GUID. A
    /// sink is looked up by this IID, so a sink built for BackupSink is not taken as a RestoreSink.
    /// </summary>
    [ComImport, Guid("10023206-E260-11CF-AE68-00AA004A34D5"), TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface RestoreSink
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1)]
        void Complete([In, MarshalAs(UnmanagedType.BStr)] string Message);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(2)]
        void NextMedia([In, MarshalAs(UnmanagedType.BStr)] string Message);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(3)]
        void PercentComplete([In, MarshalAs(UnmanagedType.BStr)] string Message, [In] int Percent);
    }

    [ComVisible(false)]
    public delegate void RestoreSink_CompleteEventHandler([In] string Message);

    [ComVisible(false)]
    public delegate void RestoreSink_NextMediaEventHandler([In] string Message);

    [ComVisible(false)]
    public delegate void RestoreSink_PercentCompleteEventHandler([In] string Message, [In] int Percent);

    [ComVisible(false), TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface RestoreSink_Event
    {
        event RestoreSink_CompleteEventHandler Complete;
        event RestoreSink_NextMediaEventHandler NextMedia;
        event RestoreSink_PercentCompleteEventHandler PercentComplete;
    }

    [ComImport, Guid("10020209-E260-11CF-AE68-00AA004A34D5"), TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface ServerSink
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1)]
        void CommandSent([In, MarshalAs(UnmanagedType.BStr)] string SQLCommand);
        /// <summary>
        /// RemoteLoginFailed and ServerMessage pass Severity, MessageNumber and MessageState before
        /// Message; the values arrive by position, so a handler must keep this order.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(2)]
        void RemoteLoginFailed([In] int Severity, [In] int MessageNumber, [In] int MessageState, [In, MarshalAs(UnmanagedType.BStr)] string Message);
        /// <summary>
        /// ConnectionBroken and QueryTimeout return a bool that goes back to the source as the
        /// result of the call; what the source does with true or false is up to the COM object.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(3)]
        bool ConnectionBroken([In, MarshalAs(UnmanagedType.BStr)] string Message);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(4)]
        void ServerMessage([In] int Severity, [In] int MessageNumber, [In] int MessageState, [In, MarshalAs(UnmanagedType.BStr)] string Message);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(5)]
        bool QueryTimeout([In, MarshalAs(UnmanagedType.BStr)] string Message);
    }

    [ComVisible(false), TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface ServerSink_Event
    {
    }

    [ComImport, Guid("10021E09-E260-11CF-AE68-00AA004A34D5"), TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface TransferSink
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1)]
        void TransferPercentComplete([In, MarshalAs(UnmanagedType.BStr)] string Message, [In] int Percent);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(2)]
        void ScriptTransferPercentComplete([In, MarshalAs(UnmanagedType.BStr)] string Message, [In] int Percent);
        /// <summary>
        /// PercentCompleteAtStep names its integer Step rather than Percent, and its delegate keeps
        /// that name.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(3)]
        void PercentCompleteAtStep([In, MarshalAs(UnmanagedType.BStr)] string Message, [In] int Step);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(4)]
        void StatusMessage([In, MarshalAs(UnmanagedType.BStr)] string Message);
    }

    [ComVisible(false)]
    public delegate void TransferSink_TransferPercentCompleteEventHandler([In] string Message, [In] int Percent);

    [ComVisible(false)]
    public delegate void TransferSink_ScriptTransferPercentCompleteEventHandler([In] string Message, [In] int Percent);

    [ComVisible(false)]
    public delegate void TransferSink_PercentCompleteAtStepEventHandler([In] string Message, [In] int Step);

    [ComVisible(false)]
    public delegate void TransferSink_StatusMessageEventHandler([In] string Message);

    [ComVisible(false), TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface TransferSink_Event
    {
    }
}
