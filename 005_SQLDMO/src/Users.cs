/*
 * Declares the dual COM collection interface whose items are _User objects. Every member is an
 * extern stub that the runtime forwards to the COM object. The members are declared in the vtable
 * order of the COM type, starting with the four _IVSQLDMOStdObject members.
 */
namespace SQLDMO
{
    using System;
    using System.Collections;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// تعداد کاربران یا گروه هایی که می توانند به نمونه ای از SQL Server متصل و دسترسی فعال کنند.
    /// </summary>
    [ComImport, Guid("10020B03-E260-11CF-AE68-00AA004A34D5"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual), DefaultMember("Item")]
    public interface Users : _IVSQLDMOStdObject, IEnumerable
    {
        /// <summary>
        /// These first four members repeat _IVSQLDMOStdObject because an imported interface
        /// inherits no vtable slots from its base, so their order must be kept.
        /// </summary>
        [DispId(1)]
        _Application Application { [DispId(1), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        [DispId(2)]
        _IVSQLDMOStdObject Parent { [DispId(2), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        [DispId(3)]
        int UserData { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(3)] get; [DispId(3), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [param: In] set; }
        [DispId(4)]
        SQLDMO_OBJECT_TYPE TypeOf { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(4)] get; }
        /// <summary>
        /// Unlike the datatype and function collections, Item takes only Index and has no Owner
        /// argument. Index is marshaled as a VARIANT, so its type is checked by the COM object
        /// rather than by the compiler.
        /// </summary>
        [DispId(0), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        _User Item([In, MarshalAs(UnmanagedType.Struct)] object Index);
        /// <summary>
        /// The custom marshaler adapts the returned IEnumVARIANT to an IEnumerator, which lets
        /// foreach iterate the collection.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FRestricted), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers")]
        IEnumerator GetEnumerator();
        [DispId(5)]
        int Count { [DispId(5), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(6)]
        [return: MarshalAs(UnmanagedType.Interface)]
        _User ItemByID([In] int ID);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(100)]
        void Add([In, MarshalAs(UnmanagedType.Interface)] _User Object);
        /// <summary>
        /// Like Item, Remove takes only Index. DispId 0x65 is 101, directly after Add at 100.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x65)]
        void Remove([In, MarshalAs(UnmanagedType.Struct)] object Index);
        /// <summary>
        /// The single optional VARIANT taken by Refresh is passed as Type.Missing when the caller
        /// omits it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x66)]
        void Refresh([In, Optional, MarshalAs(UnmanagedType.Struct)] object ReleaseMemberObjects);
    }
}
