/*
 * Declares the dual COM interfaces that the coclasses and wrappers call, with warning 1591 off. A
 * call reaches the COM object either through the vtable slot fixed by a member's position in its
 * interface, or late-bound through IDispatch by its DispId, so neither the order nor the numbers
 * may change. Strings travel as BSTRs, object arguments as VARIANTs and interface-typed values as
 * interface pointers. Each version-2 interface repeats its first version's members in the same
 * order and only appends new ones. The member-less interfaces give the others typed arguments and
 * results.
 */
#pragma warning disable 1591

namespace SQLDMO
{
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;

    // The interfaces that the coclasses implement, each with the members its coclasses implement
    // for it. Their GUIDs follow the numbering of these files: a coclass ends in 00, its interface
    // in 06, and the interface of its second version in 16.

    [ComImport, Guid("10040606-E260-11CF-AE68-00AA004A34D5"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _Alert
    {
        /// <summary>
        /// _Alert lists its methods out of DispId order: 100, 110, 101, 105, 109, 106, 107, 108,
        /// 102, 104, 103. Early-bound calls use the slot, so Script is the second method even
        /// though it dispatches as 110. Moving a declaration changes its slot but not its number,
        /// so late-bound callers notice nothing while vtable callers reach a different method.
        /// AddNotification links an operator, named by a BSTR, to a notify method.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(100)]
        void AddNotification([In, MarshalAs(UnmanagedType.BStr)] string OperatorName, [In] SQLDMO_NOTIFY_TYPE NotifyMethod);
        /// <summary>
        /// ScriptType and Script2Type both default to their enums' first member, 0. ScriptFilePath
        /// is an optional VARIANT that is passed as Type.Missing when omitted.
        /// </summary>
        [DispId(110), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string Script([In, Optional, DefaultParameterValue(SQLDMO_SCRIPT_TYPE.SQLDMOScript_Default)] SQLDMO_SCRIPT_TYPE ScriptType, [In, MarshalAs(UnmanagedType.Struct), Optional] object ScriptFilePath, [In] SQLDMO_SCRIPT2_TYPE Script2Type = SQLDMO_SCRIPT2_TYPE.SQLDMOScript2_Default);
        /// <summary>
        /// UpdateNotification takes the same two arguments as AddNotification, while
        /// RemoveNotification needs only the operator name.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(101)]
        void UpdateNotification([In, MarshalAs(UnmanagedType.BStr)] string OperatorName, [In] SQLDMO_NOTIFY_TYPE NotifyMethod);
        /// <summary>
        /// BeginAlter, DoAlter and CancelAlter are 105, 106 and 107, but ResetOccurrenceCount (109)
        /// is declared between BeginAlter and DoAlter, so their vtable slots are not adjacent.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(105)]
        void BeginAlter();
        [DispId(109), MethodImpl(MethodImplOptions.InternalCall)]
        void ResetOccurrenceCount();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(106)]
        void DoAlter();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(107)]
        void CancelAlter();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(108)]
        void Refresh();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(102)]
        void RemoveNotification([In, MarshalAs(UnmanagedType.BStr)] string OperatorName);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(104)]
        void Remove();
        /// <summary>
        /// EnumNotifications takes two enums that declare no members, so their values are given by
        /// casting integers. OperatorName is optional.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(103)]
        [return: MarshalAs(UnmanagedType.Interface)]
        QueryResults EnumNotifications([In] SQLDMO_NOTIFY_TYPE NotifyMethod, [In] SQLDMO_ENUMNOTIFY_TYPE OperatorsToEnum, [In, MarshalAs(UnmanagedType.Struct), Optional] object OperatorName);
    }

    /// <summary>
    /// The Application class implements this interface with the same two DispIds, 100 and 0x66
    /// (102), so early-bound and late-bound calls reach the same methods.
    /// </summary>
    [ComImport, Guid("10020106-E260-11CF-AE68-00AA004A34D5"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _Application
    {
        [DispId(100), MethodImpl(MethodImplOptions.InternalCall)]
        void Quit();
        [DispId(0x66), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        NameList ListAvailableSQLServers();
    }

    [ComImport, Guid("10021F06-E260-11CF-AE68-00AA004A34D5"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _Backup
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(100)]
        void Abort();
        /// <summary>
        /// ServerObject is an In interface pointer of type _SQLServer. Both __SQLServer and
        /// __SQLServer2 implement that interface, so an object of either class can be passed.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(101)]
        void SQLBackup([In] [MarshalAs(UnmanagedType.Interface)] _SQLServer ServerObject);
        /// <summary>
        /// The marshaler converts the returned BSTR into a managed string and then frees the BSTR.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(102)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GenerateSQL();
    }

    /// <summary>
    /// Has the same three members, DispIds and order as _Backup but a distinct interface ID, so an
    /// object answers for each separately when queried.
    /// </summary>
    [ComImport, Guid("10021F16-E260-11CF-AE68-00AA004A34D5"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _Backup2
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(100)]
        void Abort();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(101)]
        void SQLBackup([In] [MarshalAs(UnmanagedType.Interface)] _SQLServer ServerObject);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(102)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GenerateSQL();
    }

    /// <summary>
    /// Matches the methods of the BackupDevice class member for member, with DispIds 0x6c, 0x6d,
    /// 110 and 0x6f, that is 108 to 111.
    /// </summary>
    [ComImport, Guid("10021106-E260-11CF-AE68-00AA004A34D5"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _BackupDevice
    {
        [DispId(0x6c), MethodImpl(MethodImplOptions.InternalCall)]
        void Remove();
        [DispId(0x6d), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        QueryResults ReadBackupHeader();
        /// <summary>
        /// This Script takes one more optional VARIANT than the other Script methods here:
        /// NewPhysicalLocation, placed before Script2Type.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(110)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string Script([Optional, DefaultParameterValue(SQLDMO_SCRIPT_TYPE.SQLDMOScript_Default), In] SQLDMO_SCRIPT_TYPE ScriptType, [Optional, In, MarshalAs(UnmanagedType.Struct)] object ScriptFilePath, [Optional, MarshalAs(UnmanagedType.Struct), In] object NewPhysicalLocation, [In] SQLDMO_SCRIPT2_TYPE Script2Type = SQLDMO_SCRIPT2_TYPE.SQLDMOScript2_Default);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6f)]
        [return: MarshalAs(UnmanagedType.Interface)]
        QueryResults ReadMediaHeader();
    }

    /// <summary>
    /// Abort is 100 and SetCodePage is 101, and _BulkCopy2 repeats both with the same numbers.
    /// </summary>
    [ComImport, Guid("10021C06-E260-11CF-AE68-00AA004A34D5"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _BulkCopy
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(100)]
        void Abort();
        /// <summary>
        /// SQLDMO_BCP_CODEPAGE_TYPE declares no members, so lNew is given by casting an integer.
        /// UserCodePage is an optional VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(101)]
        void SetCodePage([In] SQLDMO_BCP_CODEPAGE_TYPE lNew, [In] [Optional] [MarshalAs(UnmanagedType.Struct)] object UserCodePage);
    }

    [ComImport, Guid("10021C16-E260-11CF-AE68-00AA004A34D5"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _BulkCopy2
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(100)]
        void Abort();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(101)]
        void SetCodePage([In] SQLDMO_BCP_CODEPAGE_TYPE lNew, [In] [Optional] [MarshalAs(UnmanagedType.Struct)] object UserCodePage);
    }

    /// <summary>
    /// get_ShortMonth and get_Day, DispIds 23 and 24, are declared as methods taking an int rather
    /// than as indexed properties. C# callers call them by these names with the number as the
    /// argument.
    /// </summary>
    [ComImport, Guid("10021406-E260-11CF-AE68-00AA004A34D5"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _Language
    {
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall), DispId(23)]
        string get_ShortMonth([In] int Month);
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall), DispId(24)]
        string get_Day([In] int Day);
    }

    /// <summary>
    /// Remove is 100, and the execute, option and enumeration methods are 101 to 106.
    /// </summary>
    [ComImport, Guid("10023306-E260-11CF-AE68-00AA004A34D5"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _LinkedServer
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(100)]
        void Remove();
        /// <summary>
        /// ExecuteImmediate returns nothing and ExecuteWithResults returns a QueryResults pointer.
        /// Both take the command as a BSTR and Length as an optional VARIANT.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(101)]
        void ExecuteImmediate([In, MarshalAs(UnmanagedType.BStr)] string Command, [In, MarshalAs(UnmanagedType.Struct), Optional] object Length);
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall), DispId(102)]
        QueryResults ExecuteWithResults([In, MarshalAs(UnmanagedType.BStr)] string Command, [In, Optional, MarshalAs(UnmanagedType.Struct)] object Length);
        /// <summary>
        /// Messages comes back as an out BSTR, converted to a string, alongside the QueryResults.
        /// Because it follows the optional Length, a C# caller who omits Length must name the
        /// argument: Messages: out text.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall), DispId(103)]
        QueryResults ExecuteWithResultsAndMessages([In, MarshalAs(UnmanagedType.BStr)] string Command, [In, Optional, MarshalAs(UnmanagedType.Struct)] object Length, [MarshalAs(UnmanagedType.BStr)] out string Messages);
        /// <summary>
        /// Setting is a bool marshaled by default as a VARIANT_BOOL, where true is -1. Options is
        /// given by casting an integer, since its enum declares no members.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(104)]
        void SetOptions([In] SQLDMO_SRVOPTION_TYPE Options, [In] bool Setting);
        /// <summary>
        /// All four filters of EnumTables, and of EnumColumns below, are optional VARIANTs. A
        /// caller can give any of them by name, and the rest are passed as Type.Missing.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall), DispId(105)]
        QueryResults EnumTables([In, MarshalAs(UnmanagedType.Struct), Optional] object TableName, [In, Optional, MarshalAs(UnmanagedType.Struct)] object SchemaName, [In, Optional, MarshalAs(UnmanagedType.Struct)] object CatalogName, [In, Optional, MarshalAs(UnmanagedType.Struct)] object TableType);
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall), DispId(106)]
        QueryResults EnumColumns([In, MarshalAs(UnmanagedType.Struct), Optional] object TableName, [In, Optional, MarshalAs(UnmanagedType.Struct)] object SchemaName, [In, Optional, MarshalAs(UnmanagedType.Struct)] object CatalogName, [In, MarshalAs(UnmanagedType.Struct), Optional] object ColumnName);
    }

    /// <summary>
    /// Repeats _LinkedServer's seven members in the same order and with the same DispIds, then
    /// appends two more.
    /// </summary>
    [ComImport, Guid("10023316-E260-11CF-AE68-00AA004A34D5"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _LinkedServer2
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(100)]
        void Remove();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(101)]
        void ExecuteImmediate([In, MarshalAs(UnmanagedType.BStr)] string Command, [In, MarshalAs(UnmanagedType.Struct), Optional] object Length);
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall), DispId(102)]
        QueryResults ExecuteWithResults([In, MarshalAs(UnmanagedType.BStr)] string Command, [In, Optional, MarshalAs(UnmanagedType.Struct)] object Length);
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall), DispId(103)]
        QueryResults ExecuteWithResultsAndMessages([In, MarshalAs(UnmanagedType.BStr)] string Command, [In, Optional, MarshalAs(UnmanagedType.Struct)] object Length, [MarshalAs(UnmanagedType.BStr)] out string Messages);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(104)]
        void SetOptions([In] SQLDMO_SRVOPTION_TYPE Options, [In] bool Setting);
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall), DispId(105)]
        QueryResults EnumTables([In, MarshalAs(UnmanagedType.Struct), Optional] object TableName, [In, Optional, MarshalAs(UnmanagedType.Struct)] object SchemaName, [In, Optional, MarshalAs(UnmanagedType.Struct)] object CatalogName, [In, Optional, MarshalAs(UnmanagedType.Struct)] object TableType);
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall), DispId(106)]
        QueryResults EnumColumns([In, MarshalAs(UnmanagedType.Struct), Optional] object TableName, [In, Optional, MarshalAs(UnmanagedType.Struct)] object SchemaName, [In, Optional, MarshalAs(UnmanagedType.Struct)] object CatalogName, [In, MarshalAs(UnmanagedType.Struct), Optional] object ColumnName);
        /// <summary>
        /// Makes the same call as ExecuteWithResultsAndMessages but with Length moved to the end,
        /// so the out Messages can be passed in second place and Length simply left off.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        QueryResults ExecuteWithResultsAndMessages2([In, MarshalAs(UnmanagedType.BStr)] string Command, [MarshalAs(UnmanagedType.BStr)] out string Messages, [In, Optional, MarshalAs(UnmanagedType.Struct)] object Length);
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Refresh();
    }

    /// <summary>
    /// Unlike the enum-typed ScriptType of _Alert, both Script arguments here are untyped optional
    /// VARIANTs, so a caller passes a boxed value or leaves them out.
    /// </summary>
    [ComImport, Guid("10030506-E260-11CF-AE68-00AA004A34D5"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _MergeArticle
    {
        [DispId(100)]
        void Remove();
        [DispId(104)]
        void BeginAlter();
        [DispId(105)]
        void DoAlter();
        [DispId(106)]
        void CancelAlter();
        [DispId(107)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string Script([In] [Optional] [MarshalAs(UnmanagedType.Struct)] object ScriptType, [In] [Optional] [MarshalAs(UnmanagedType.Struct)] object ScriptFilePath);
        /// <summary>
        /// ScriptDestinationObject takes Script2Type as a third optional VARIANT.
        /// </summary>
        [DispId(108)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string ScriptDestinationObject([In] [Optional] [MarshalAs(UnmanagedType.Struct)] object ScriptType, [In] [Optional] [MarshalAs(UnmanagedType.Struct)] object ScriptFilePath, [In] [Optional] [MarshalAs(UnmanagedType.Struct)] object Script2Type);
    }

    /// <summary>
    /// Repeats the six _MergeArticle members with their DispIds (100 and 104 to 108), then appends
    /// four more numbered 109 to 112.
    /// </summary>
    [ComImport, Guid("10030516-E260-11CF-AE68-00AA004A34D5"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _MergeArticle2
    {
        [DispId(100)]
        void Remove();
        [DispId(104)]
        void BeginAlter();
        [DispId(105)]
        void DoAlter();
        [DispId(106)]
        void CancelAlter();
        [DispId(107)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string Script([In] [Optional] [MarshalAs(UnmanagedType.Struct)] object ScriptType, [In] [Optional] [MarshalAs(UnmanagedType.Struct)] object ScriptFilePath);
        [DispId(108)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string ScriptDestinationObject([In] [Optional] [MarshalAs(UnmanagedType.Struct)] object ScriptType, [In] [Optional] [MarshalAs(UnmanagedType.Struct)] object ScriptFilePath, [In] [Optional] [MarshalAs(UnmanagedType.Struct)] object Script2Type);
        [DispId(109)]
        [return: MarshalAs(UnmanagedType.Interface)]
        SQLObjectList ListReplicatedColumns();
        /// <summary>
        /// AddReplicatedColumns and RemoveReplicatedColumns take all the column names as one BSTR.
        /// ListReplicatedColumns returns an SQLObjectList.
        /// </summary>
        [DispId(110)]
        void AddReplicatedColumns([In] [MarshalAs(UnmanagedType.BStr)] string Columns);
        [DispId(111)]
        void RemoveReplicatedColumns([In] [MarshalAs(UnmanagedType.BStr)] string Columns);
        /// <summary>
        /// bstrDestinationObject is an optional string with no default value, so C# passes null for
        /// it when it is left out. The first three arguments remain untyped VARIANTs.
        /// </summary>
        [DispId(112)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string ScriptDestinationObject2([In] [Optional] [MarshalAs(UnmanagedType.Struct)] object ScriptType, [In] [Optional] [MarshalAs(UnmanagedType.Struct)] object ScriptFilePath, [In] [Optional] [MarshalAs(UnmanagedType.Struct)] object Script2Type, [In] [Optional] [MarshalAs(UnmanagedType.BStr)] string bstrDestinationObject);
    }

    /// <summary>
    /// Remove is 100 and BeginAlter, DoAlter and CancelAlter are 102 to 104; no member here uses
    /// 101.
    /// </summary>
    [ComImport, Guid("10036106-E260-11CF-AE68-00AA004A34D5"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _MergeDynamicSnapshotJob
    {
        [DispId(100)]
        void Remove();
        [DispId(102)]
        void BeginAlter();
        [DispId(103)]
        void DoAlter();
        [DispId(104)]
        void CancelAlter();
    }

    /// <summary>
    /// Grant, Revoke and Deny take a privilege enum and the names as one BSTR, with the
    /// grant-option and role arguments as optional VARIANTs.
    /// </summary>
    [ComImport, Guid("10020D06-E260-11CF-AE68-00AA004A34D5"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _StoredProcedure
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(100)]
        void Grant([In] SQLDMO_PRIVILEGE_TYPE Privileges, [In] [MarshalAs(UnmanagedType.BStr)] string GranteeNames, [In] [Optional] [MarshalAs(UnmanagedType.Struct)] object GrantGrant, [In] [Optional] [MarshalAs(UnmanagedType.Struct)] object AsRole);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(101)]
        void Revoke([In] SQLDMO_PRIVILEGE_TYPE Privileges, [In] [MarshalAs(UnmanagedType.BStr)] string RevokeeNames, [In] [Optional] [MarshalAs(UnmanagedType.Struct)] object GrantGrant, [In] [Optional] [MarshalAs(UnmanagedType.Struct)] object RevokeGrantOption, [In] [Optional] [MarshalAs(UnmanagedType.Struct)] object AsRole);
        /// <summary>
        /// PrivilegeTypes defaults to SQLDMOPriv_Execute, whose value is 1.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(102)]
        [return: MarshalAs(UnmanagedType.Interface)]
        SQLObjectList ListPermissions([In] SQLDMO_PRIVILEGE_TYPE PrivilegeTypes = SQLDMO_PRIVILEGE_TYPE.SQLDMOPriv_Execute);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(103)]
        [return: MarshalAs(UnmanagedType.Interface)]
        SQLObjectList ListUserPermissions([In] [MarshalAs(UnmanagedType.BStr)] string UserName);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(104)]
        [return: MarshalAs(UnmanagedType.Interface)]
        QueryResults EnumParameters();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(105)]
        void Remove();
        /// <summary>
        /// Script defaults both enum arguments to 0, as _Alert.Script does.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(106)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string Script([In] [Optional] [DefaultParameterValue(SQLDMO_SCRIPT_TYPE.SQLDMOScript_Default)] SQLDMO_SCRIPT_TYPE ScriptType, [In] [Optional] [MarshalAs(UnmanagedType.Struct)] object ScriptFilePath, [In] SQLDMO_SCRIPT2_TYPE Script2Type = SQLDMO_SCRIPT2_TYPE.SQLDMOScript2_Default);
        /// <summary>
        /// DependencyType defaults to SQLDMODep_Parents, the enum's only member, which is 0.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(107)]
        [return: MarshalAs(UnmanagedType.Interface)]
        QueryResults EnumDependencies([In] SQLDMO_DEPENDENCY_TYPE DependencyType = SQLDMO_DEPENDENCY_TYPE.SQLDMODep_Parents);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(108)]
        void Deny([In] SQLDMO_PRIVILEGE_TYPE Privileges, [In] [MarshalAs(UnmanagedType.BStr)] string DenyeeNames, [In] [Optional] [MarshalAs(UnmanagedType.Struct)] object GrantGrant);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(109)]
        void Alter([In] [MarshalAs(UnmanagedType.BStr)] string NewText);
    }

    /// <summary>
    /// Has the same ten members, DispIds 100 to 109 and parameter defaults as _StoredProcedure.
    /// </summary>
    [ComImport, Guid("10020D16-E260-11CF-AE68-00AA004A34D5"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _StoredProcedure2
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(100)]
        void Grant([In] SQLDMO_PRIVILEGE_TYPE Privileges, [In] [MarshalAs(UnmanagedType.BStr)] string GranteeNames, [In] [Optional] [MarshalAs(UnmanagedType.Struct)] object GrantGrant, [In] [Optional] [MarshalAs(UnmanagedType.Struct)] object AsRole);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(101)]
        void Revoke([In] SQLDMO_PRIVILEGE_TYPE Privileges, [In] [MarshalAs(UnmanagedType.BStr)] string RevokeeNames, [In] [Optional] [MarshalAs(UnmanagedType.Struct)] object GrantGrant, [In] [Optional] [MarshalAs(UnmanagedType.Struct)] object RevokeGrantOption, [In] [Optional] [MarshalAs(UnmanagedType.Struct)] object AsRole);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(102)]
        [return: MarshalAs(UnmanagedType.Interface)]
        SQLObjectList ListPermissions([In] SQLDMO_PRIVILEGE_TYPE PrivilegeTypes = SQLDMO_PRIVILEGE_TYPE.SQLDMOPriv_Execute);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(103)]
        [return: MarshalAs(UnmanagedType.Interface)]
        SQLObjectList ListUserPermissions([In] [MarshalAs(UnmanagedType.BStr)] string UserName);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(104)]
        [return: MarshalAs(UnmanagedType.Interface)]
        QueryResults EnumParameters();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(105)]
        void Remove();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(106)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string Script([In] [Optional] [DefaultParameterValue(SQLDMO_SCRIPT_TYPE.SQLDMOScript_Default)] SQLDMO_SCRIPT_TYPE ScriptType, [In] [Optional] [MarshalAs(UnmanagedType.Struct)] object ScriptFilePath, [In] SQLDMO_SCRIPT2_TYPE Script2Type = SQLDMO_SCRIPT2_TYPE.SQLDMOScript2_Default);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(107)]
        [return: MarshalAs(UnmanagedType.Interface)]
        QueryResults EnumDependencies([In] SQLDMO_DEPENDENCY_TYPE DependencyType = SQLDMO_DEPENDENCY_TYPE.SQLDMODep_Parents);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(108)]
        void Deny([In] SQLDMO_PRIVILEGE_TYPE Privileges, [In] [MarshalAs(UnmanagedType.BStr)] string DenyeeNames, [In] [Optional] [MarshalAs(UnmanagedType.Struct)] object GrantGrant);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(109)]
        void Alter([In] [MarshalAs(UnmanagedType.BStr)] string NewText);
    }

    /// <summary>
    /// AddObjectByName takes the object's name, an SQLDMO_OBJECT_TYPE cast from an integer (that
    /// enum declares no members) and an optional Owner. AddObject takes a DBObject pointer instead.
    /// </summary>
    [ComImport, Guid("10021E06-E260-11CF-AE68-00AA004A34D5"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _Transfer
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(100)]
        void AddObjectByName([In] [MarshalAs(UnmanagedType.BStr)] string ObjectName, [In] SQLDMO_OBJECT_TYPE ObjectType, [In] [Optional] [MarshalAs(UnmanagedType.Struct)] object Owner);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(101)]
        void AddObject([In] [MarshalAs(UnmanagedType.Interface)] DBObject DBObject);
        /// <summary>
        /// ListObjectNames returns a NameList for one object type.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(102)]
        NameList ListObjectNames([In] SQLDMO_OBJECT_TYPE ObjectType);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(103)]
        void Abort();
        /// <summary>
        /// FHidden keeps RetrieveErrors and RetrieveWriteFileErrors out of object browsers, but
        /// they remain callable like the other members.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(104)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        string RetrieveErrors();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(105)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        string RetrieveWriteFileErrors();
    }

    /// <summary>
    /// Repeats _Transfer's six members in order and appends RemoveAllObjects as DispId 106.
    /// </summary>
    [ComImport, Guid("10021E16-E260-11CF-AE68-00AA004A34D5"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _Transfer2
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(100)]
        void AddObjectByName([In] [MarshalAs(UnmanagedType.BStr)] string ObjectName, [In] SQLDMO_OBJECT_TYPE ObjectType, [In] [Optional] [MarshalAs(UnmanagedType.Struct)] object Owner);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(101)]
        void AddObject([In] [MarshalAs(UnmanagedType.Interface)] DBObject DBObject);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(102)]
        NameList ListObjectNames([In] SQLDMO_OBJECT_TYPE ObjectType);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(103)]
        void Abort();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(104)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        string RetrieveErrors();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(105)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        string RetrieveWriteFileErrors();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(106)]
        void RemoveAllObjects();
    }

    /// <summary>
    /// The DispIds here run 100, then 102 to 104, then 106 to 108; Script is 106 and ReInitialize
    /// is 108.
    /// </summary>
    [ComImport, Guid("10030B06-E260-11CF-AE68-00AA004A34D5"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _TransPullSubscription
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(100)]
        void Remove();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(102)]
        void BeginAlter();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(103)]
        void DoAlter();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(104)]
        void CancelAlter();
        /// <summary>
        /// Both Script arguments are untyped optional VARIANTs.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(106)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string Script([In][Optional][MarshalAs(UnmanagedType.Struct)] object ScriptType, [In][Optional][MarshalAs(UnmanagedType.Struct)] object ScriptFilePath);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(107)]
        [return: MarshalAs(UnmanagedType.Interface)]
        QueryResults EnumJobInfo();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(108)]
        void ReInitialize();
    }

    /// <summary>
    /// Has the same seven members and DispIds as _TransPullSubscription.
    /// </summary>
    [ComImport, Guid("10030B16-E260-11CF-AE68-00AA004A34D5"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _TransPullSubscription2
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(100)]
        void Remove();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(102)]
        void BeginAlter();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(103)]
        void DoAlter();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(104)]
        void CancelAlter();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(106)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string Script([In][Optional][MarshalAs(UnmanagedType.Struct)] object ScriptType, [In][Optional][MarshalAs(UnmanagedType.Struct)] object ScriptFilePath);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(107)]
        [return: MarshalAs(UnmanagedType.Interface)]
        QueryResults EnumJobInfo();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(108)]
        void ReInitialize();
    }

    /// <summary>
    /// Without EnumJobInfo, Script is 105 and ReInitialize is 106 here, one below their numbers in
    /// _TransPullSubscription. A late-bound call must use the number of the interface it goes
    /// through.
    /// </summary>
    [ComImport, Guid("10030306-E260-11CF-AE68-00AA004A34D5"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _TransSubscription
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(100)]
        void Remove();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(102)]
        void BeginAlter();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(103)]
        void DoAlter();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(104)]
        void CancelAlter();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(105)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string Script([In][Optional][MarshalAs(UnmanagedType.Struct)] object ScriptType, [In][Optional][MarshalAs(UnmanagedType.Struct)] object ScriptFilePath);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(106)]
        void ReInitialize();
    }

    /// <summary>
    /// Has the same six members and DispIds as _TransSubscription.
    /// </summary>
    [ComImport, Guid("10030316-E260-11CF-AE68-00AA004A34D5"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _TransSubscription2
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(100)]
        void Remove();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(102)]
        void BeginAlter();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(103)]
        void DoAlter();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(104)]
        void CancelAlter();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(105)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string Script([In][Optional][MarshalAs(UnmanagedType.Struct)] object ScriptType, [In][Optional][MarshalAs(UnmanagedType.Struct)] object ScriptFilePath);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(106)]
        void ReInitialize();
    }

    /// <summary>
    /// MethodCodeType.Runtime marks each method's code as supplied by the runtime, which forwards
    /// the call to the COM object. The DispIds 100 and 0x65 to 0x69 are 100 to 105, in declaration
    /// order.
    /// </summary>
    [ComImport, Guid("10020806-E260-11CF-AE68-00AA004A34D5"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _UserDefinedDatatype
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(100)]
        [return: MarshalAs(UnmanagedType.Interface)]
        SQLObjectList ListBoundColumns();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x65)]
        void Remove();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x66)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string Script([In, Optional, DefaultParameterValue(SQLDMO_SCRIPT_TYPE.SQLDMOScript_Default)] SQLDMO_SCRIPT_TYPE ScriptType, [In, Optional, MarshalAs(UnmanagedType.Struct)] object ScriptFilePath, [In] SQLDMO_SCRIPT2_TYPE Script2Type = SQLDMO_SCRIPT2_TYPE.SQLDMOScript2_Default);
        /// <summary>
        /// GenerateSQL takes a _Database pointer and returns a BSTR.
        /// </summary>
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x67)]
        string GenerateSQL([In, MarshalAs(UnmanagedType.Interface)] _Database pDB);
        /// <summary>
        /// BindDefault and BindRule take an owner and a name as BSTRs and the bool Bind, which is
        /// marshaled as a VARIANT_BOOL.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68)]
        void BindDefault([In, MarshalAs(UnmanagedType.BStr)] string DefaultOwner, [In, MarshalAs(UnmanagedType.BStr)] string DefaultName, [In] bool Bind);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x69)]
        void BindRule([In, MarshalAs(UnmanagedType.BStr)] string RuleOwner, [In, MarshalAs(UnmanagedType.BStr)] string RuleName, [In] bool Bind);
    }

    /// <summary>
    /// Has the same six members, DispIds and defaults as _UserDefinedDatatype.
    /// </summary>
    [ComImport, Guid("10020816-E260-11CF-AE68-00AA004A34D5"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _UserDefinedDatatype2
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(100)]
        [return: MarshalAs(UnmanagedType.Interface)]
        SQLObjectList ListBoundColumns();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x65)]
        void Remove();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x66)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string Script([In, Optional, DefaultParameterValue(SQLDMO_SCRIPT_TYPE.SQLDMOScript_Default)] SQLDMO_SCRIPT_TYPE ScriptType, [In, Optional, MarshalAs(UnmanagedType.Struct)] object ScriptFilePath, [In] SQLDMO_SCRIPT2_TYPE Script2Type = SQLDMO_SCRIPT2_TYPE.SQLDMOScript2_Default);
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x67)]
        string GenerateSQL([In, MarshalAs(UnmanagedType.Interface)] _Database pDB);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68)]
        void BindDefault([In, MarshalAs(UnmanagedType.BStr)] string DefaultOwner, [In, MarshalAs(UnmanagedType.BStr)] string DefaultName, [In] bool Bind);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x69)]
        void BindRule([In, MarshalAs(UnmanagedType.BStr)] string RuleOwner, [In, MarshalAs(UnmanagedType.BStr)] string RuleName, [In] bool Bind);
    }

    /// <summary>
    /// Eleven members numbered in declaration order: Grant is 100, Revoke through Alter are 0x65 to
    /// 0x6d (101 to 109), and EnumOutputs is 110.
    /// </summary>
    [ComImport, Guid("10023706-E260-11CF-AE68-00AA004A34D5"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _UserDefinedFunction
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(100)]
        void Grant([In] SQLDMO_PRIVILEGE_TYPE Privileges, [In, MarshalAs(UnmanagedType.BStr)] string GranteeNames, [In, Optional, MarshalAs(UnmanagedType.Struct)] object GrantGrant, [In, Optional, MarshalAs(UnmanagedType.Struct)] object AsRole);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x65)]
        void Revoke([In] SQLDMO_PRIVILEGE_TYPE Privileges, [In, MarshalAs(UnmanagedType.BStr)] string RevokeeNames, [In, Optional, MarshalAs(UnmanagedType.Struct)] object GrantGrant, [In, Optional, MarshalAs(UnmanagedType.Struct)] object RevokeGrantOption, [In, MarshalAs(UnmanagedType.Struct), Optional] object AsRole);
        /// <summary>
        /// PrivilegeTypes defaults here to SQLDMOPriv_AllObjectPrivs, which is 0, whereas
        /// _StoredProcedure's defaults to SQLDMOPriv_Execute, which is 1.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x66)]
        SQLObjectList ListPermissions([In] SQLDMO_PRIVILEGE_TYPE PrivilegeTypes = SQLDMO_PRIVILEGE_TYPE.SQLDMOPriv_AllObjectPrivs);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x67)]
        [return: MarshalAs(UnmanagedType.Interface)]
        SQLObjectList ListUserPermissions([In, MarshalAs(UnmanagedType.BStr)] string UserName);
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68)]
        QueryResults EnumParameters();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x69)]
        void Remove();
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6a)]
        string Script([In, Optional, DefaultParameterValue(SQLDMO_SCRIPT_TYPE.SQLDMOScript_Default)] SQLDMO_SCRIPT_TYPE ScriptType, [In, Optional, MarshalAs(UnmanagedType.Struct)] object ScriptFilePath, [In] SQLDMO_SCRIPT2_TYPE Script2Type = SQLDMO_SCRIPT2_TYPE.SQLDMOScript2_Default);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6b)]
        [return: MarshalAs(UnmanagedType.Interface)]
        QueryResults EnumDependencies([In] SQLDMO_DEPENDENCY_TYPE DependencyType = SQLDMO_DEPENDENCY_TYPE.SQLDMODep_Parents);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6c)]
        void Deny([In] SQLDMO_PRIVILEGE_TYPE Privileges, [In, MarshalAs(UnmanagedType.BStr)] string DenyeeNames, [In, Optional, MarshalAs(UnmanagedType.Struct)] object GrantGrant);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6d)]
        void Alter([In, MarshalAs(UnmanagedType.BStr)] string NewText);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(110)]
        [return: MarshalAs(UnmanagedType.Interface)]
        QueryResults EnumOutputs();
    }

    // Interfaces that these files use only as types. Those whose coclass or collection is in these
    // files take their GUID from its numbering; for the others no file names one, and theirs are new.

    [ComImport, Guid("69C6F797-1A10-4F62-969D-36F3C351C752"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _IVSQLDMOStdObject
    {
        /// <summary>
        /// These four members form the base of AlertSystem and Alerts. Both declare them again
        /// first, with DispIds 1 to 4, so their vtables start with these four slots.
        /// </summary>
        [DispId(1)]
        _Application Application
        {
            [MethodImpl(MethodImplOptions.InternalCall), DispId(1)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        /// <summary>
        /// Parent is typed as this same interface, so its result offers Parent again.
        /// </summary>
        [DispId(2)]
        _IVSQLDMOStdObject Parent
        {
            [MethodImpl(MethodImplOptions.InternalCall), DispId(2)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        /// <summary>
        /// UserData is a read-write int, and both accessors share DispId 3.
        /// </summary>
        [DispId(3)]
        int UserData
        {
            [MethodImpl(MethodImplOptions.InternalCall), DispId(3)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall), DispId(3)]
            [param: In]
            set;
        }

        [DispId(4)]
        SQLDMO_OBJECT_TYPE TypeOf
        {
            [MethodImpl(MethodImplOptions.InternalCall), DispId(4)]
            get;
        }
    }

    /// <summary>
    /// With no members, a reference of this type can only be passed on, compared or cast. Casting a
    /// COM object to it makes the runtime query the object for this GUID.
    /// </summary>
    [ComImport, Guid("A7458343-5CBF-46A2-87A7-437519FDD071"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _Category
    {
    }

    /// <summary>
    /// The argument type of GenerateSQL in both user-defined datatype interfaces.
    /// </summary>
    [ComImport, Guid("002E872A-A39E-4FEE-9689-7D9359D01AC0"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _Database
    {
    }

    [ComImport, Guid("10020F06-E260-11CF-AE68-00AA004A34D5"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _Key
    {
    }

    [ComImport, Guid("10022F06-E260-11CF-AE68-00AA004A34D5"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _ServerRole
    {
    }

    /// <summary>
    /// Declares no members, yet __SQLServer and __SQLServer2 implement it and SQLBackup asks for
    /// it, which is how a server object reaches a backup.
    /// </summary>
    [ComImport, Guid("10020206-E260-11CF-AE68-00AA004A34D5"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _SQLServer
    {
    }

    [ComImport, Guid("10030106-E260-11CF-AE68-00AA004A34D5"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _TransPublication
    {
    }

    [ComImport, Guid("10020B06-E260-11CF-AE68-00AA004A34D5"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _User
    {
    }

    /// <summary>
    /// The argument type of AddObject in both transfer interfaces.
    /// </summary>
    [ComImport, Guid("06E5A85E-6749-4302-B854-0CB4EB988A82"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface DBObject
    {
    }

    /// <summary>
    /// Returned by ListAvailableSQLServers and ListObjectNames.
    /// </summary>
    [ComImport, Guid("792C36FA-F822-45AC-8794-329EA5023951"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface NameList
    {
    }

    /// <summary>
    /// Returned by AlertSystem.Properties.
    /// </summary>
    [ComImport, Guid("1C3D77BB-BBB8-4364-9281-E76E1734AB10"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface Properties
    {
    }

    /// <summary>
    /// Returned by the Enum, Read and ExecuteWithResults methods. Because it declares no members,
    /// its contents cannot be read through this type.
    /// </summary>
    [ComImport, Guid("1BA9916D-7327-4596-AAA9-63FC1CEE0E9C"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface QueryResults
    {
    }

    /// <summary>
    /// Returned by ListPermissions, ListUserPermissions, ListBoundColumns and
    /// ListReplicatedColumns.
    /// </summary>
    [ComImport, Guid("8EA65E54-16E8-4B07-8016-E221D60819B8"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface SQLObjectList
    {
    }
}
