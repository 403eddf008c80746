/*
 * Declares managed views of COM types so .NET code can drive the underlying component through the
 * runtime's interop layer. StoredProcedure is a creatable coclass whose bodiless methods the
 * runtime forwards to the COM object it creates. ServerRoles is a dual collection interface whose
 * items, count and enumeration are all served by the COM side. The delegates fix the handler
 * signatures for the server event sink. Nothing here is checked against the component's type
 * library at compile time, so DispIds and marshaling attributes must be kept in step with it by
 * hand.
 */
namespace SQLDMO {
    using System;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    
    
    /// <summary>
    /// Constructing this class with new asks COM to create the object registered under the Guid
    /// below; ClassInterfaceType.None exposes no extra class interface, and the public methods
    /// implicitly implement _StoredProcedure.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("10020D00-E260-11CF-AE68-00AA004A34D5")]
    [ComImport()]
    public class StoredProcedure : _StoredProcedure, _StoredProcedure2 {
        
        /// <summary>
        /// Privileges and GranteeNames are required, while GrantGrant and AsRole are VARIANTs that
        /// may be omitted; DispId 100 is the identifier late-bound callers resolve, so it must stay
        /// aligned with the component.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(100)]
        public virtual extern void Grant([In()] SQLDMO_PRIVILEGE_TYPE Privileges, [In()] [MarshalAs(UnmanagedType.BStr)] string GranteeNames, [In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object GrantGrant, [In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object AsRole);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(101)]
        public virtual extern void Revoke([In()] SQLDMO_PRIVILEGE_TYPE Privileges, [In()] [MarshalAs(UnmanagedType.BStr)] string RevokeeNames, [In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object GrantGrant, [In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object RevokeGrantOption, [In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object AsRole);
        
        /// <summary>
        /// A call with no argument passes SQLDMOPriv_Execute.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(102)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern SQLObjectList ListPermissions([In()] SQLDMO_PRIVILEGE_TYPE PrivilegeTypes = SQLDMO_PRIVILEGE_TYPE.SQLDMOPriv_Execute);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(103)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern SQLObjectList ListUserPermissions([In()] [MarshalAs(UnmanagedType.BStr)] string UserName);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(104)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern QueryResults EnumParameters();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(105)]
        public virtual extern void Remove();
        
        /// <summary>
        /// ScriptType gets its default through DefaultParameterValue and Script2Type through a C#
        /// default, so a bare call sends SQLDMOScript_Default, an omitted ScriptFilePath VARIANT
        /// and SQLDMOScript2_Default; the returned BSTR becomes a managed string.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(106)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string Script([In()] [Optional()] [DefaultParameterValue(SQLDMO_SCRIPT_TYPE.SQLDMOScript_Default)] SQLDMO_SCRIPT_TYPE ScriptType, [In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object ScriptFilePath, [In()] SQLDMO_SCRIPT2_TYPE Script2Type = SQLDMO_SCRIPT2_TYPE.SQLDMOScript2_Default);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(107)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern QueryResults EnumDependencies([In()] SQLDMO_DEPENDENCY_TYPE DependencyType = SQLDMO_DEPENDENCY_TYPE.SQLDMODep_Parents);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(108)]
        public virtual extern void Deny([In()] SQLDMO_PRIVILEGE_TYPE Privileges, [In()] [MarshalAs(UnmanagedType.BStr)] string DenyeeNames, [In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object GrantGrant);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(109)]
        public virtual extern void Alter([In()] [MarshalAs(UnmanagedType.BStr)] string NewText);
        
        /// <summary>
        /// These explicit implementations are what a call through a _StoredProcedure2 reference
        /// binds to; they are forwarded to the COM object like the public methods above and repeat
        /// their signatures.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void _StoredProcedure2.Grant([In()] SQLDMO_PRIVILEGE_TYPE Privileges, [In()] [MarshalAs(UnmanagedType.BStr)] string GranteeNames, [In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object GrantGrant, [In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object AsRole);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void _StoredProcedure2.Revoke([In()] SQLDMO_PRIVILEGE_TYPE Privileges, [In()] [MarshalAs(UnmanagedType.BStr)] string RevokeeNames, [In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object GrantGrant, [In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object RevokeGrantOption, [In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object AsRole);
        
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern SQLObjectList _StoredProcedure2.ListPermissions([In()] SQLDMO_PRIVILEGE_TYPE PrivilegeTypes = SQLDMO_PRIVILEGE_TYPE.SQLDMOPriv_Execute);
        
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern SQLObjectList _StoredProcedure2.ListUserPermissions([In()] [MarshalAs(UnmanagedType.BStr)] string UserName);
        
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern QueryResults _StoredProcedure2.EnumParameters();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void _StoredProcedure2.Remove();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        extern string _StoredProcedure2.Script([In()] [Optional()] [DefaultParameterValue(SQLDMO_SCRIPT_TYPE.SQLDMOScript_Default)] SQLDMO_SCRIPT_TYPE ScriptType, [In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object ScriptFilePath, [In()] SQLDMO_SCRIPT2_TYPE Script2Type = SQLDMO_SCRIPT2_TYPE.SQLDMOScript2_Default);
        
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern QueryResults _StoredProcedure2.EnumDependencies([In()] SQLDMO_DEPENDENCY_TYPE DependencyType = SQLDMO_DEPENDENCY_TYPE.SQLDMODep_Parents);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void _StoredProcedure2.Deny([In()] SQLDMO_PRIVILEGE_TYPE Privileges, [In()] [MarshalAs(UnmanagedType.BStr)] string DenyeeNames, [In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object GrantGrant);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void _StoredProcedure2.Alter([In()] [MarshalAs(UnmanagedType.BStr)] string NewText);
    }
    
    /// <summary>
    /// No InterfaceType attribute is given, so the interface is treated as dual. The runtime lays
    /// out its vtable in declaration order after IDispatch, so members must not be reordered,
    /// inserted or removed. Base members are redeclared with new because a ComImport interface does
    /// not inherit its base's slots.
    /// </summary>
    [Guid("10022F03-E260-11CF-AE68-00AA004A34D5")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    [DefaultMember("Item")]
    [ComImport()]
    public interface ServerRoles : _IVSQLDMOStdObject, System.Collections.IEnumerable {
        
        /// <summary>
        /// The first of four redeclared base members: their position fixes the vtable slots, and
        /// their DispIds serve late-bound callers.
        /// </summary>
        [DispId(1)]
        new _Application Application {
            [return: MarshalAs(UnmanagedType.Interface)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(1)]
            get;
        }
        
        [DispId(2)]
        new _IVSQLDMOStdObject Parent {
            [return: MarshalAs(UnmanagedType.Interface)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(2)]
            get;
        }
        
        /// <summary>
        /// Of the redeclared members, this is the one with a setter.
        /// </summary>
        [DispId(3)]
        new int UserData {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(3)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(3)]
            [param: In()]
            set;
        }
        
        [DispId(4)]
        new SQLDMO_OBJECT_TYPE TypeOf {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(4)]
            get;
        }
        
        /// <summary>
        /// DispId 0 is the default-value identifier, matching DefaultMember("Item"), so languages
        /// with default properties can index the collection directly; ItemIndex travels as a
        /// VARIANT built from the caller's object.
        /// </summary>
        [DispId(0)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        _ServerRole Item([In()] [MarshalAs(UnmanagedType.Struct)] object ItemIndex);
        
        /// <summary>
        /// DispId -4 marks the standard new-enum member; the custom marshaler wraps the
        /// IEnumVARIANT the component returns in a managed IEnumerator, which is what foreach over
        /// this IEnumerable uses.
        /// </summary>
        [DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers")]
        [TypeLibFunc(TypeLibFuncFlags.FRestricted)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        System.Collections.IEnumerator GetEnumerator();
        
        /// <summary>
        /// Each read calls into the COM object, so the value reflects its current state rather than
        /// a managed cache.
        /// </summary>
        [DispId(5)]
        int Count {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(5)]
            get;
        }
        
        /// <summary>
        /// ReleaseMemberObjects is an optional VARIANT that may be omitted.
        /// </summary>
        [DispId(102)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Refresh([In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object ReleaseMemberObjects);
    }
    
    /// <summary>
    /// ComVisible(false) keeps these delegates out of any exported type library; each fixes the
    /// parameter list, in order, that a managed handler needs for one sink event.
    /// </summary>
    [ComVisible(false)]
    public delegate void ServerSink_RemoteLoginFailedEventHandler([In] int Severity, [In] int MessageNumber, [In] int MessageState, [In] string Message);
    
    [ComVisible(false)]
    public delegate void ServerSink_ServerMessageEventHandler([In] int Severity, [In] int MessageNumber, [In] int MessageState, [In] string Message);
    
    [ComVisible(false)]
    public delegate void ServerSink_CommandSentEventHandler([In] string SQLCommand);
    
    /// <summary>
    /// Unlike the void handlers, this returns a bool to the code raising the event, so a handler's
    /// return value is passed back to the event source.
    /// </summary>
    [ComVisible(false)]
    public delegate bool ServerSink_QueryTimeoutEventHandler([In] string Message);
    
    [ComVisible(false)]
    public delegate bool ServerSink_ConnectionBrokenEventHandler([In] string Message);
}
