/*
 * Declares a runtime-callable wrapper for a COM object that implements only _UserDefinedFunction.
 * Each member is an extern InternalCall stub, so the runtime marshals the arguments to the COM
 * object and back, and nothing runs in managed code. Strings travel as BSTRs and optional flags as
 * VARIANTs. List and enumeration results come back as SQLObjectList or QueryResults interfaces.
 */
namespace SQLDMO
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// With ClassInterfaceType.None, callers reach these members through the _UserDefinedFunction
    /// interface or this class. Using new creates the COM object identified by this GUID.
    /// </summary>
    [Guid("10023700-E260-11CF-AE68-00AA004A34D5"), ClassInterface(ClassInterfaceType.None), ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class UserDefinedFunction : _UserDefinedFunction
    {
        /// <summary>
        /// The DispIds run in sequence from 100 here up to 110 on EnumOutputs. Late-bound callers
        /// find members by these numbers, so each one must match the COM type.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(100)]
        public virtual extern void Grant([In] SQLDMO_PRIVILEGE_TYPE Privileges, [In, MarshalAs(UnmanagedType.BStr)] string GranteeNames, [In, Optional, MarshalAs(UnmanagedType.Struct)] object GrantGrant, [In, Optional, MarshalAs(UnmanagedType.Struct)] object AsRole);
        /// <summary>
        /// Revoke takes one more optional VARIANT than Grant, named RevokeGrantOption, which comes
        /// before AsRole. Any optional argument the caller omits is passed as Type.Missing.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x65)]
        public virtual extern void Revoke([In] SQLDMO_PRIVILEGE_TYPE Privileges, [In, MarshalAs(UnmanagedType.BStr)] string RevokeeNames, [In, Optional, MarshalAs(UnmanagedType.Struct)] object GrantGrant, [In, Optional, MarshalAs(UnmanagedType.Struct)] object RevokeGrantOption, [In, MarshalAs(UnmanagedType.Struct), Optional] object AsRole);
        /// <summary>
        /// When the caller gives no argument, PrivilegeTypes defaults to SQLDMOPriv_AllObjectPrivs.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x66)]
        public virtual extern SQLObjectList ListPermissions([In] SQLDMO_PRIVILEGE_TYPE PrivilegeTypes = SQLDMO_PRIVILEGE_TYPE.SQLDMOPriv_AllObjectPrivs);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x67)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern SQLObjectList ListUserPermissions([In, MarshalAs(UnmanagedType.BStr)] string UserName);
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68)]
        public virtual extern QueryResults EnumParameters();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x69)]
        public virtual extern void Remove();
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6a)]
        public virtual extern string Script([In, Optional, DefaultParameterValue(SQLDMO_SCRIPT_TYPE.SQLDMOScript_Default)] SQLDMO_SCRIPT_TYPE ScriptType, [In, Optional, MarshalAs(UnmanagedType.Struct)] object ScriptFilePath, [In] SQLDMO_SCRIPT2_TYPE Script2Type = SQLDMO_SCRIPT2_TYPE.SQLDMOScript2_Default);
        /// <summary>
        /// When omitted, DependencyType defaults to SQLDMODep_Parents.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6b)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern QueryResults EnumDependencies([In] SQLDMO_DEPENDENCY_TYPE DependencyType = SQLDMO_DEPENDENCY_TYPE.SQLDMODep_Parents);
        /// <summary>
        /// Deny accepts only the GrantGrant option; it has neither the RevokeGrantOption nor the
        /// AsRole argument that Revoke takes.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6c)]
        public virtual extern void Deny([In] SQLDMO_PRIVILEGE_TYPE Privileges, [In, MarshalAs(UnmanagedType.BStr)] string DenyeeNames, [In, Optional, MarshalAs(UnmanagedType.Struct)] object GrantGrant);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6d)]
        public virtual extern void Alter([In, MarshalAs(UnmanagedType.BStr)] string NewText);
        /// <summary>
        /// 110 is the decimal form of 0x6e, which continues the sequence after Alter at 0x6d (109).
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(110)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern QueryResults EnumOutputs();
    }
}
