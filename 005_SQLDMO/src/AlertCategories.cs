/*
 * Declares a dual COM collection interface over _Category objects that managed code can index,
 * count, enumerate with foreach, add to, remove from and refresh. Because it is ComImport and
 * dual, early-bound calls go through COM vtable slots in declaration order, after the members
 * inherited from _IVSQLDMOStdObject, while late-bound callers use the DispIds. Item is the default
 * member.
 */
namespace SQLDMO
{
    using System;
    using System.Collections;
    using System.Reflection;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;

    /// <summary>
    /// Reordering or inserting members would shift the vtable slots, so early-bound calls would
    /// land on the wrong COM method.
    /// </summary>
    [Guid("10041506-E260-11CF-AE68-00AA004A34D5"), ComImport, DefaultMember("Item")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface AlertCategories : _IVSQLDMOStdObject, IEnumerable
    {
        [DispId(1)]
        _Application Application
        {
            [MethodImpl(MethodImplOptions.InternalCall), DispId(1)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }
        [DispId(2)]
        _IVSQLDMOStdObject Parent
        {
            [MethodImpl(MethodImplOptions.InternalCall), DispId(2)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }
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
        /// <summary>
        /// DispId 0 together with DefaultMember("Item") makes Item the default value. Index is
        /// marshalled as a VARIANT, so any VARIANT-compatible key can be passed, unlike ItemByID,
        /// which takes only an int.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0)]
        [return: MarshalAs(UnmanagedType.Interface)]
        _Category Item([In, MarshalAs(UnmanagedType.Struct)] object Index);
        /// <summary>
        /// DispId -4 is the standard new-enum member. The custom marshaler wraps the returned COM
        /// enumerator as an IEnumerator, and new hides IEnumerable.GetEnumerator so that foreach
        /// uses this declaration.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(-4), TypeLibFunc(TypeLibFuncFlags.FRestricted)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers")]
        new IEnumerator GetEnumerator();
        [DispId(5)]
        int Count
        {
            [MethodImpl(MethodImplOptions.InternalCall), DispId(5)]
            get;
        }
        [MethodImpl(MethodImplOptions.InternalCall), DispId(6)]
        [return: MarshalAs(UnmanagedType.Interface)]
        _Category ItemByID([In] int ID);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(100)]
        void Add([In, MarshalAs(UnmanagedType.Interface)] _Category Object);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(101)]
        void Remove([In, MarshalAs(UnmanagedType.Struct)] object Index);
        /// <summary>
        /// ReleaseMemberObjects is an optional VARIANT, so callers may leave it out.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(102)]
        void Refresh([In, MarshalAs(UnmanagedType.Struct), Optional] object ReleaseMemberObjects);
    }
}
