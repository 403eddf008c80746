/*
 * Exposes a COM-creatable class whose methods have no managed bodies: the runtime forwards each
 * call to the COM object registered under the class Guid, through the _Alert interface it
 * implements. Strings cross the boundary as BSTRs and untyped optional arguments as VARIANTs, so
 * callers can work with ordinary managed types.
 */
namespace SQLDMO
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;

    /// <summary>
    /// ComImport with ClassInterfaceType.None means no class interface is generated, so callers
    /// reach these members only through _Alert; FCanCreate allows construction with new, which
    /// creates the underlying COM object.
    /// </summary>
    [Guid("10040600-E260-11CF-AE68-00AA004A34D5"), TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComImport, ClassInterface(ClassInterfaceType.None)]
    public class Alert : _Alert
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(100)]
        public virtual extern void AddNotification([In, MarshalAs(UnmanagedType.BStr)] string OperatorName, [In] SQLDMO_NOTIFY_TYPE NotifyMethod);
        /// <summary>
        /// ScriptType and Script2Type fall back to their Default enum members when omitted, and
        /// ScriptFilePath is passed as a VARIANT; the script text comes back as a BSTR converted to
        /// a managed string.
        /// </summary>
        [DispId(110), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string Script([In, Optional, DefaultParameterValue(SQLDMO_SCRIPT_TYPE.SQLDMOScript_Default)] SQLDMO_SCRIPT_TYPE ScriptType, [In, MarshalAs(UnmanagedType.Struct), Optional] object ScriptFilePath, [In] SQLDMO_SCRIPT2_TYPE Script2Type = SQLDMO_SCRIPT2_TYPE.SQLDMOScript2_Default);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(101)]
        public virtual extern void UpdateNotification([In, MarshalAs(UnmanagedType.BStr)] string OperatorName, [In] SQLDMO_NOTIFY_TYPE NotifyMethod);
        /// <summary>
        /// Late-bound callers locate each member by its DispId, so these ids must stay matched to
        /// the COM type, even though the declarations here are not in DispId order.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(105)]
        public virtual extern void BeginAlter();
        [DispId(109), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void ResetOccurrenceCount();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(106)]
        public virtual extern void DoAlter();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(107)]
        public virtual extern void CancelAlter();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(108)]
        public virtual extern void Refresh();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(102)]
        public virtual extern void RemoveNotification([In, MarshalAs(UnmanagedType.BStr)] string OperatorName);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(104)]
        public virtual extern void Remove();
        /// <summary>
        /// The two enum arguments and the optional OperatorName VARIANT go to the COM method
        /// unchanged, and the result comes back as a QueryResults interface pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(103)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern QueryResults EnumNotifications([In] SQLDMO_NOTIFY_TYPE NotifyMethod, [In] SQLDMO_ENUMNOTIFY_TYPE OperatorsToEnum, [In, MarshalAs(UnmanagedType.Struct), Optional] object OperatorName);
    }

}
