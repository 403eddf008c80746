#pragma warning disable 1591

namespace SQLDMO {
    
    
    /// <summary>
    /// Class __Backup<br />
    /// Guid: 10021F00-E260-11CF-AE68-00AA004A34D5<br />
    ///  dispInterface _Backup
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.ComVisible(false)]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.Guid("10021F00-E260-11CF-AE68-00AA004A34D5")]
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.ComSourceInterfaces("SQLDMO.BackupSink\0\0")]
    public partial class __Backup : _Backup, _Backup2 {
        
        /// <summary>
        /// Method Abort
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(100)]
        public virtual extern void Abort();
        
        /// <summary>
        /// Method SQLBackup
        /// </summary>
        /// <param name="ServerObject">
        /// Property ServerObject
        /// </param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(101)]
        public virtual extern void SQLBackup([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] _SQLServer ServerObject);
        
        /// <summary>
        /// Method GenerateSQL
        /// </summary>
        /// <returns>
        /// Method GenerateSQL
        /// </returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(102)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string GenerateSQL();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void _Backup2.Abort();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void _Backup2.SQLBackup([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] _SQLServer ServerObject);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        extern string _Backup2.GenerateSQL();
    }
    
    /// <summary>
    /// Class __Backup2<br />
    /// Guid: 10021FC1-E260-11CF-AE68-00AA004A34D5<br />
    ///  dispInterface _Backup2
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.ComVisible(false)]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.Guid("10021FC1-E260-11CF-AE68-00AA004A34D5")]
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.ComSourceInterfaces("SQLDMO.BackupSink\0\0")]
    public partial class __Backup2 : _Backup2, _Backup {
        
        /// <summary>
        /// Method Abort
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(100)]
        public virtual extern void Abort();
        
        /// <summary>
        /// Method SQLBackup
        /// </summary>
        /// <param name="ServerObject">
        /// Property ServerObject
        /// </param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(101)]
        public virtual extern void SQLBackup([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] _SQLServer ServerObject);
        
        /// <summary>
        /// Method GenerateSQL
        /// </summary>
        /// <returns>
        /// Method GenerateSQL
        /// </returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(102)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string GenerateSQL();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void _Backup.Abort();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void _Backup.SQLBackup([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] _SQLServer ServerObject);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        extern string _Backup.GenerateSQL();
    }
    
    /// <summary>
    /// Class __BulkCopy<br />
    /// Guid: 10021C00-E260-11CF-AE68-00AA004A34D5<br />
    ///  dispInterface _BulkCopy
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.ComVisible(false)]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.Guid("10021C00-E260-11CF-AE68-00AA004A34D5")]
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.ComSourceInterfaces("SQLDMO.BulkCopySink\0\0")]
    public partial class __BulkCopy : _BulkCopy, _BulkCopy2 {
        
        /// <summary>
        /// Method Abort
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(100)]
        public virtual extern void Abort();
        
        /// <summary>
        /// Method SetCodePage
        /// </summary>
        /// <param name="lNew">
        /// Property lNew
        /// </param>
        /// <param name="UserCodePage">
        /// Optional property UserCodePage
        /// </param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(101)]
        public virtual extern void SetCodePage([System.Runtime.InteropServices.In()] SQLDMO_BCP_CODEPAGE_TYPE lNew, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object UserCodePage);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void _BulkCopy2.Abort();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void _BulkCopy2.SetCodePage([System.Runtime.InteropServices.In()] SQLDMO_BCP_CODEPAGE_TYPE lNew, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object UserCodePage);
    }
    
    /// <summary>
    /// Class __BulkCopy2<br />
    /// Guid: 10021CC1-E260-11CF-AE68-00AA004A34D5<br />
    ///  dispInterface _BulkCopy2
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.ComVisible(false)]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.Guid("10021CC1-E260-11CF-AE68-00AA004A34D5")]
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.ComSourceInterfaces("SQLDMO.BulkCopySink\0\0")]
    public partial class __BulkCopy2 : _BulkCopy2, _BulkCopy {
        
        /// <summary>
        /// Method Abort
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(100)]
        public virtual extern void Abort();
        
        /// <summary>
        /// Method SetCodePage
        /// </summary>
        /// <param name="lNew">
        /// Property lNew
        /// </param>
        /// <param name="UserCodePage">
        /// Optional property UserCodePage
        /// </param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(101)]
        public virtual extern void SetCodePage([System.Runtime.InteropServices.In()] SQLDMO_BCP_CODEPAGE_TYPE lNew, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object UserCodePage);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void _BulkCopy.Abort();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void _BulkCopy.SetCodePage([System.Runtime.InteropServices.In()] SQLDMO_BCP_CODEPAGE_TYPE lNew, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object UserCodePage);
    }
    
    /// <summary>
    ///  Interface _View<br />
    /// Guid: 10020706-E260-11CF-AE68-00AA004A34D5
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDual)]
    [System.Runtime.InteropServices.Guid("10020706-E260-11CF-AE68-00AA004A34D5")]
    public interface _View : _IVSQLDMOStdObject {
        
        /// <summary>
        /// Method Grant
        /// </summary>
        /// <param name="Privileges">
        /// Property Privileges
        /// </param>
        /// <param name="GranteeNames">
        /// Property GranteeNames
        /// </param>
        /// <param name="ColumnNames">
        /// Optional property ColumnNames
        /// </param>
        /// <param name="GrantGrant">
        /// Optional property GrantGrant
        /// </param>
        /// <param name="AsRole">
        /// Optional property AsRole
        /// </param>
        [System.Runtime.InteropServices.DispId(100)]
        void Grant([System.Runtime.InteropServices.In()] SQLDMO_PRIVILEGE_TYPE Privileges, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string GranteeNames, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object ColumnNames, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object GrantGrant, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object AsRole);
        
        /// <summary>
        /// Method Revoke
        /// </summary>
        /// <param name="Privileges">
        /// Property Privileges
        /// </param>
        /// <param name="RevokeeNames">
        /// Property RevokeeNames
        /// </param>
        /// <param name="ColumnNames">
        /// Optional property ColumnNames
        /// </param>
        /// <param name="GrantGrant">
        /// Optional property GrantGrant
        /// </param>
        /// <param name="RevokeGrantOption">
        /// Optional property RevokeGrantOption
        /// </param>
        /// <param name="AsRole">
        /// Optional property AsRole
        /// </param>
        [System.Runtime.InteropServices.DispId(101)]
        void Revoke(
                    [System.Runtime.InteropServices.In()] SQLDMO_PRIVILEGE_TYPE Privileges, 
                    [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string RevokeeNames, 
                    [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object ColumnNames, 
                    [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object GrantGrant, 
                    [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object RevokeGrantOption, 
                    [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object AsRole);
        
        /// <summary>
        /// Method Remove
        /// </summary>
        [System.Runtime.InteropServices.DispId(102)]
        void Remove();
        
        /// <summary>
        /// Method Script
        /// </summary>
        /// <param name="ScriptType">
        /// Optional property ScriptType
        /// Default Value: SQLDMO_SCRIPT_TYPE.SQLDMOScript_Default
        /// </param>
        /// <param name="ScriptFilePath">
        /// Optional property ScriptFilePath
        /// </param>
        /// <param name="Script2Type">
        /// Optional property Script2Type
        /// Default Value: SQLDMO_SCRIPT2_TYPE.SQLDMOScript2_Default
        /// </param>
        /// <returns>
        /// Method Script
        /// </returns>
        [System.Runtime.InteropServices.DispId(103)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string Script([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.DefaultParameterValue(SQLDMO_SCRIPT_TYPE.SQLDMOScript_Default)] SQLDMO_SCRIPT_TYPE ScriptType, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object ScriptFilePath, [System.Runtime.InteropServices.In()] SQLDMO_SCRIPT2_TYPE Script2Type = SQLDMO_SCRIPT2_TYPE.SQLDMOScript2_Default);
        
        /// <summary>
        /// Method EnumDependencies
        /// </summary>
        /// <param name="DependencyType">
        /// Optional property DependencyType
        /// Default Value: SQLDMO_DEPENDENCY_TYPE.SQLDMODep_Parents
        /// </param>
        /// <returns>
        /// Method EnumDependencies
        /// </returns>
        [System.Runtime.InteropServices.DispId(104)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        QueryResults EnumDependencies([System.Runtime.InteropServices.In()] SQLDMO_DEPENDENCY_TYPE DependencyType = SQLDMO_DEPENDENCY_TYPE.SQLDMODep_Parents);
        
        /// <summary>
        /// Method ListPermissions
        /// </summary>
        /// <param name="PrivilegeTypes">
        /// Optional property PrivilegeTypes
        /// Default Value: SQLDMO_PRIVILEGE_TYPE.SQLDMOPriv_AllObjectPrivs
        /// </param>
        /// <returns>
        /// Method ListPermissions
        /// </returns>
        [System.Runtime.InteropServices.DispId(105)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        SQLObjectList ListPermissions([System.Runtime.InteropServices.In()] SQLDMO_PRIVILEGE_TYPE PrivilegeTypes = SQLDMO_PRIVILEGE_TYPE.SQLDMOPriv_AllObjectPrivs);
        
        /// <summary>
        /// Method ListUserPermissions
        /// </summary>
        /// <param name="UserName">
        /// Property UserName
        /// </param>
        /// <returns>
        /// Method ListUserPermissions
        /// </returns>
        [System.Runtime.InteropServices.DispId(106)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        SQLObjectList ListUserPermissions([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string UserName);
        
        /// <summary>
        /// Method ListColumns
        /// </summary>
        /// <returns>
        /// Method ListColumns
        /// </returns>
        [System.Runtime.InteropServices.DispId(108)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        SQLObjectList ListColumns();
        
        /// <summary>
        /// Method ExportData
        /// </summary>
        /// <param name="Bcp">
        /// Property Bcp
        /// </param>
        /// <returns>
        /// Method ExportData
        /// </returns>
        [System.Runtime.InteropServices.DispId(107)]
        int ExportData([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] _BulkCopy Bcp);
        
        /// <summary>
        /// Method Deny
        /// </summary>
        /// <param name="Privileges">
        /// Property Privileges
        /// </param>
        /// <param name="DenyeeNames">
        /// Property DenyeeNames
        /// </param>
        /// <param name="ColumnNames">
        /// Optional property ColumnNames
        /// </param>
        /// <param name="GrantGrant">
        /// Optional property GrantGrant
        /// </param>
        [System.Runtime.InteropServices.DispId(109)]
        void Deny([System.Runtime.InteropServices.In()] SQLDMO_PRIVILEGE_TYPE Privileges, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string DenyeeNames, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object ColumnNames, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object GrantGrant);
        
        /// <summary>
        /// Method Alter
        /// </summary>
        /// <param name="NewText">
        /// Property NewText
        /// </param>
        [System.Runtime.InteropServices.DispId(110)]
        void Alter([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string NewText);
    }
    
    /// <summary>
    ///  Interface _View2<br />
    /// Guid: 10020716-E260-11CF-AE68-00AA004A34D5
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDual)]
    [System.Runtime.InteropServices.Guid("10020716-E260-11CF-AE68-00AA004A34D5")]
    public interface _View2 : _IVSQLDMOStdObject {
        
        /// <summary>
        /// Method Grant
        /// </summary>
        /// <param name="Privileges">
        /// Property Privileges
        /// </param>
        /// <param name="GranteeNames">
        /// Property GranteeNames
        /// </param>
        /// <param name="ColumnNames">
        /// Optional property ColumnNames
        /// </param>
        /// <param name="GrantGrant">
        /// Optional property GrantGrant
        /// </param>
        /// <param name="AsRole">
        /// Optional property AsRole
        /// </param>
        [System.Runtime.InteropServices.DispId(100)]
        void Grant([System.Runtime.InteropServices.In()] SQLDMO_PRIVILEGE_TYPE Privileges, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string GranteeNames, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object ColumnNames, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object GrantGrant, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object AsRole);
        
        /// <summary>
        /// Method Revoke
        /// </summary>
        /// <param name="Privileges">
        /// Property Privileges
        /// </param>
        /// <param name="RevokeeNames">
        /// Property RevokeeNames
        /// </param>
        /// <param name="ColumnNames">
        /// Optional property ColumnNames
        /// </param>
        /// <param name="GrantGrant">
        /// Optional property GrantGrant
        /// </param>
        /// <param name="RevokeGrantOption">
        /// Optional property RevokeGrantOption
        /// </param>
        /// <param name="AsRole">
        /// Optional property AsRole
        /// </param>
        [System.Runtime.InteropServices.DispId(101)]
        void Revoke(
                    [System.Runtime.InteropServices.In()] SQLDMO_PRIVILEGE_TYPE Privileges, 
                    [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string RevokeeNames, 
                    [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object ColumnNames, 
                    [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object GrantGrant, 
                    [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object RevokeGrantOption, 
                    [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object AsRole);
        
        /// <summary>
        /// Method Remove
        /// </summary>
        [System.Runtime.InteropServices.DispId(102)]
        void Remove();
        
        /// <summary>
        /// Method Script
        /// </summary>
        /// <param name="ScriptType">
        /// Optional property ScriptType
        /// Default Value: SQLDMO_SCRIPT_TYPE.SQLDMOScript_Default
        /// </param>
        /// <param name="ScriptFilePath">
        /// Optional property ScriptFilePath
        /// </param>
        /// <param name="Script2Type">
        /// Optional property Script2Type
        /// Default Value: SQLDMO_SCRIPT2_TYPE.SQLDMOScript2_Default
        /// </param>
        /// <returns>
        /// Method Script
        /// </returns>
        [System.Runtime.InteropServices.DispId(103)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string Script([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.DefaultParameterValue(SQLDMO_SCRIPT_TYPE.SQLDMOScript_Default)] SQLDMO_SCRIPT_TYPE ScriptType, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object ScriptFilePath, [System.Runtime.InteropServices.In()] SQLDMO_SCRIPT2_TYPE Script2Type = SQLDMO_SCRIPT2_TYPE.SQLDMOScript2_Default);
        
        /// <summary>
        /// Method EnumDependencies
        /// </summary>
        /// <param name="DependencyType">
        /// Optional property DependencyType
        /// Default Value: SQLDMO_DEPENDENCY_TYPE.SQLDMODep_Parents
        /// </param>
        /// <returns>
        /// Method EnumDependencies
        /// </returns>
        [System.Runtime.InteropServices.DispId(104)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        QueryResults EnumDependencies([System.Runtime.InteropServices.In()] SQLDMO_DEPENDENCY_TYPE DependencyType = SQLDMO_DEPENDENCY_TYPE.SQLDMODep_Parents);
        
        /// <summary>
        /// Method ListPermissions
        /// </summary>
        /// <param name="PrivilegeTypes">
        /// Optional property PrivilegeTypes
        /// Default Value: SQLDMO_PRIVILEGE_TYPE.SQLDMOPriv_AllObjectPrivs
        /// </param>
        /// <returns>
        /// Method ListPermissions
        /// </returns>
        [System.Runtime.InteropServices.DispId(105)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        SQLObjectList ListPermissions([System.Runtime.InteropServices.In()] SQLDMO_PRIVILEGE_TYPE PrivilegeTypes = SQLDMO_PRIVILEGE_TYPE.SQLDMOPriv_AllObjectPrivs);
        
        /// <summary>
        /// Method ListUserPermissions
        /// </summary>
        /// <param name="UserName">
        /// Property UserName
        /// </param>
        /// <returns>
        /// Method ListUserPermissions
        /// </returns>
        [System.Runtime.InteropServices.DispId(106)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        SQLObjectList ListUserPermissions([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string UserName);
        
        /// <summary>
        /// Method ListColumns
        /// </summary>
        /// <returns>
        /// Method ListColumns
        /// </returns>
        [System.Runtime.InteropServices.DispId(108)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        SQLObjectList ListColumns();
        
        /// <summary>
        /// Method ExportData
        /// </summary>
        /// <param name="Bcp">
        /// Property Bcp
        /// </param>
        /// <returns>
        /// Method ExportData
        /// </returns>
        [System.Runtime.InteropServices.DispId(107)]
        int ExportData([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] _BulkCopy Bcp);
        
        /// <summary>
        /// Method Deny
        /// </summary>
        /// <param name="Privileges">
        /// Property Privileges
        /// </param>
        /// <param name="DenyeeNames">
        /// Property DenyeeNames
        /// </param>
        /// <param name="ColumnNames">
        /// Optional property ColumnNames
        /// </param>
        /// <param name="GrantGrant">
        /// Optional property GrantGrant
        /// </param>
        [System.Runtime.InteropServices.DispId(109)]
        void Deny([System.Runtime.InteropServices.In()] SQLDMO_PRIVILEGE_TYPE Privileges, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string DenyeeNames, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object ColumnNames, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] object GrantGrant);
        
        /// <summary>
        /// Method Alter
        /// </summary>
        /// <param name="NewText">
        /// Property NewText
        /// </param>
        [System.Runtime.InteropServices.DispId(110)]
        void Alter([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string NewText);
        
        /// <summary>
        /// Method ListUserColumnPermissions
        /// </summary>
        /// <param name="UserName">
        /// Property UserName
        /// </param>
        /// <returns>
        /// Method ListUserColumnPermissions
        /// </returns>
        [System.Runtime.InteropServices.DispId(111)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        SQLObjectList ListUserColumnPermissions([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string UserName);
        
        /// <summary>
        /// Method ListColumnPermissions
        /// </summary>
        /// <returns>
        /// Method ListColumnPermissions
        /// </returns>
        [System.Runtime.InteropServices.DispId(112)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        SQLObjectList ListColumnPermissions();
    }
}
