/*
 * Declares a runtime-callable wrapper for a COM object that implements both _UserDefinedDatatype2
 * and _UserDefinedDatatype. Every method is extern and marked InternalCall, so no managed code
 * runs: the runtime marshals the arguments, forwards the call to the underlying COM object, and
 * marshals the result back. The public virtual members serve the _UserDefinedDatatype2 interface.
 * Explicit implementations forward the same six operations when a caller holds an
 * _UserDefinedDatatype reference.
 */
namespace SQLDMO
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ComImport with this GUID binds the class to a COM class identifier, so using new creates the
    /// COM object. ClassInterfaceType.None means no class interface is generated, and members are
    /// reached only through the implemented interfaces.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), ComImport, Guid("100208C1-E260-11CF-AE68-00AA004A34D5"), TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class UserDefinedDatatype2 : _UserDefinedDatatype2, _UserDefinedDatatype
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(100)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern SQLObjectList ListBoundColumns();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x65)]
        public virtual extern void Remove();
        /// <summary>
        /// If the caller omits them, ScriptType defaults to SQLDMOScript_Default through
        /// DefaultParameterValue, and Script2Type takes its C# default. An omitted ScriptFilePath
        /// is passed as Type.Missing in a VARIANT. The result arrives as a BSTR and is converted to
        /// a string.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x66)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string Script([In, Optional, DefaultParameterValue(SQLDMO_SCRIPT_TYPE.SQLDMOScript_Default)] SQLDMO_SCRIPT_TYPE ScriptType, [In, Optional, MarshalAs(UnmanagedType.Struct)] object ScriptFilePath, [In] SQLDMO_SCRIPT2_TYPE Script2Type = SQLDMO_SCRIPT2_TYPE.SQLDMOScript2_Default);
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x67)]
        public virtual extern string GenerateSQL([In, MarshalAs(UnmanagedType.Interface)] _Database pDB);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68)]
        public virtual extern void BindDefault([In, MarshalAs(UnmanagedType.BStr)] string DefaultOwner, [In, MarshalAs(UnmanagedType.BStr)] string DefaultName, [In] bool Bind);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x69)]
        public virtual extern void BindRule([In, MarshalAs(UnmanagedType.BStr)] string RuleOwner, [In, MarshalAs(UnmanagedType.BStr)] string RuleName, [In] bool Bind);
        /// <summary>
        /// These explicit implementations for _UserDefinedDatatype carry no DispId. They make sure
        /// that calls made through an _UserDefinedDatatype reference are also forwarded to the COM
        /// object.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern SQLObjectList _UserDefinedDatatype.ListBoundColumns();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern void _UserDefinedDatatype.Remove();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        extern string _UserDefinedDatatype.Script([In, Optional, DefaultParameterValue(SQLDMO_SCRIPT_TYPE.SQLDMOScript_Default)] SQLDMO_SCRIPT_TYPE ScriptType, [In, Optional, MarshalAs(UnmanagedType.Struct)] object ScriptFilePath, [In] SQLDMO_SCRIPT2_TYPE Script2Type = SQLDMO_SCRIPT2_TYPE.SQLDMOScript2_Default);
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern string _UserDefinedDatatype.GenerateSQL([In, MarshalAs(UnmanagedType.Interface)] _Database pDB);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern void _UserDefinedDatatype.BindDefault([In, MarshalAs(UnmanagedType.BStr)] string DefaultOwner, [In, MarshalAs(UnmanagedType.BStr)] string DefaultName, [In] bool Bind);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        extern void _UserDefinedDatatype.BindRule([In, MarshalAs(UnmanagedType.BStr)] string RuleOwner, [In, MarshalAs(UnmanagedType.BStr)] string RuleName, [In] bool Bind);
    }
}
