/*
 * Declares the SQL-DMO key and language collections and two creatable classes, Language and
 * LinkedServer, whose GUIDs are the CLSIDs COM uses when one is created with new. Each collection
 * interface redeclares Application, Parent, UserData and TypeOf from _IVSQLDMOStdObject at DispIds
 * 1 to 4. The runtime lays out a COM interface's vtable only from the members that interface
 * declares itself, in declaration order. Item sits at DispId 0, the COM default member, Count at 5
 * and GetEnumerator at -4. No type keeps fields, so every lookup and command is forwarded to the
 * COM object, and a failing HRESULT surfaces as an exception.
 */
namespace SQLDMO
{
    using System;
    using System.Collections;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    /// <summary>
    /// FDual means callers may go through the vtable or through IDispatch::Invoke, so both the
    /// member order and the DispIds must stay as declared; moving one member shifts every later
    /// vtable slot.
    /// </summary>
    [ComImport, Guid("10020F03-E260-11CF-AE68-00AA004A34D5"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), DefaultMember("Item")]
    public interface Keys : _IVSQLDMOStdObject, IEnumerable
    {
        [DispId(1)]
        _Application Application
        {
            [return: MarshalAs(UnmanagedType.Interface)]
            [MethodImpl(MethodImplOptions.InternalCall), DispId(1)]
            get;
        }
        [DispId(2)]
        _IVSQLDMOStdObject Parent
        {
            [return: MarshalAs(UnmanagedType.Interface)]
            [MethodImpl(MethodImplOptions.InternalCall), DispId(2)]
            get;
        }
        /// <summary>
        /// UserData is the only one of the four standard members with a setter; getter and setter
        /// share DispId 3 and differ only by the property-get or property-put flag.
        /// </summary>
        [DispId(3)]
        int UserData
        {
            [MethodImpl(MethodImplOptions.InternalCall), DispId(3)]
            get;
            [param: In]
            [MethodImpl(MethodImplOptions.InternalCall), DispId(3)]
            set;
        }
        [DispId(4)]
        SQLDMO_OBJECT_TYPE TypeOf
        {
            [MethodImpl(MethodImplOptions.InternalCall), DispId(4)]
            get;
        }
        /// <summary>
        /// ItemIndex is marshaled as a VARIANT, so any value that converts to one, such as an int
        /// or a string, can be passed, and the COM object decides how to resolve it.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0)]
        _Key Item([In, MarshalAs(UnmanagedType.Struct)] object ItemIndex);
        /// <summary>
        /// DispId -4 is DISPID_NEWENUM. The custom marshaler wraps the IEnumVARIANT the object
        /// returns as an IEnumerator, which is what lets foreach walk the collection, and
        /// FRestricted hides the method from scripting callers.
        /// </summary>
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler,CustomMarshalers")]
        [MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FRestricted), DispId(-4)]
        IEnumerator GetEnumerator();
        [DispId(5)]
        int Count
        {
            [MethodImpl(MethodImplOptions.InternalCall), DispId(5)]
            get;
        }
        /// <summary>
        /// Add takes a _Key interface pointer, so the key must already exist as a COM object;
        /// Remove takes the same VARIANT index form as Item.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(100)]
        void Add([In, MarshalAs(UnmanagedType.Interface)] _Key Object);
        [DispId(101), MethodImpl(MethodImplOptions.InternalCall)]
        void Remove([In, MarshalAs(UnmanagedType.Struct)] object Index);
        /// <summary>
        /// ReleaseMemberObjects is optional; when a C# caller omits it, Type.Missing is sent, which
        /// COM receives as an absent argument rather than as false.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(102)]
        void Refresh([In, Optional, MarshalAs(UnmanagedType.Struct)] object ReleaseMemberObjects);
    }

    /// <summary>
    /// With ComImport and FCanCreate, new Language() has COM create the object from this CLSID; the
    /// class keeps no fields of its own.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None), Guid("10021400-E260-11CF-AE68-00AA004A34D5")]
    public class Language : _Language
    {
        /// <summary>
        /// get_ShortMonth and get_Day are property getters that take an argument. C# has no
        /// parameterised properties, so they appear as methods that keep the get_ prefix, at
        /// DispIds 23 and 24.
        /// </summary>
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall), DispId(23)]
        public virtual extern string get_ShortMonth([In] int Month);
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall), DispId(24)]
        public virtual extern string get_Day([In] int Day);
    }

    /// <summary>
    /// Languages shares the first six members of Keys but has no Add or Remove, and it puts
    /// ItemByID at DispId 6, between Count and Refresh.
    /// </summary>
    [ComImport, DefaultMember("Item"), Guid("10021403-E260-11CF-AE68-00AA004A34D5"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface Languages : _IVSQLDMOStdObject, IEnumerable
    {
        [DispId(1)]
        _Application Application
        {
            [return: MarshalAs(UnmanagedType.Interface)]
            [MethodImpl(MethodImplOptions.InternalCall), DispId(1)]
            get;
        }
        [DispId(2)]
        _IVSQLDMOStdObject Parent
        {
            [return: MarshalAs(UnmanagedType.Interface)]
            [MethodImpl(MethodImplOptions.InternalCall), DispId(2)]
            get;
        }
        [DispId(3)]
        int UserData
        {
            [MethodImpl(MethodImplOptions.InternalCall), DispId(3)]
            get;
            [param: In]
            [MethodImpl(MethodImplOptions.InternalCall), DispId(3)]
            set;
        }
        [DispId(4)]
        SQLDMO_OBJECT_TYPE TypeOf
        {
            [MethodImpl(MethodImplOptions.InternalCall), DispId(4)]
            get;
        }
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0)]
        _Language Item([In, MarshalAs(UnmanagedType.Struct)] object Index);
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler,CustomMarshalers")]
        [DispId(-4), MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FRestricted)]
        IEnumerator GetEnumerator();
        [DispId(5)]
        int Count
        {
            [MethodImpl(MethodImplOptions.InternalCall), DispId(5)]
            get;
        }
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(6), MethodImpl(MethodImplOptions.InternalCall)]
        _Language ItemByID([In] int ID);
        [DispId(102), MethodImpl(MethodImplOptions.InternalCall)]
        void Refresh([In, Optional, MarshalAs(UnmanagedType.Struct)] object ReleaseMemberObjects);
    }

    /// <summary>
    /// LinkedServer implements _LinkedServer and _LinkedServer2. The public virtual members answer
    /// direct calls and calls through _LinkedServer, while the explicit members below answer calls
    /// made through _LinkedServer2.
    /// </summary>
    [Guid("10023300-E260-11CF-AE68-00AA004A34D5"), ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None)]
    public class LinkedServer : _LinkedServer, _LinkedServer2
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(100)]
        public virtual extern void Remove();
        /// <summary>
        /// The public members run from DispId 100 to 106 in declaration order. Length is an
        /// optional VARIANT, so leaving it out sends Type.Missing, not zero.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(101)]
        public virtual extern void ExecuteImmediate([In, MarshalAs(UnmanagedType.BStr)] string Command, [In, MarshalAs(UnmanagedType.Struct), Optional] object Length);
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall), DispId(102)]
        public virtual extern QueryResults ExecuteWithResults([In, MarshalAs(UnmanagedType.BStr)] string Command, [In, Optional, MarshalAs(UnmanagedType.Struct)] object Length);
        /// <summary>
        /// Messages is an out BSTR that the COM object fills and the runtime turns into a string
        /// after the call. Length comes before it here but after it in
        /// ExecuteWithResultsAndMessages2, so the positional call (cmd, len, out msgs) fits this
        /// method and (cmd, out msgs, len) fits the other.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall), DispId(103)]
        public virtual extern QueryResults ExecuteWithResultsAndMessages([In, MarshalAs(UnmanagedType.BStr)] string Command, [In, Optional, MarshalAs(UnmanagedType.Struct)] object Length, [MarshalAs(UnmanagedType.BStr)] out string Messages);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(104)]
        public virtual extern void SetOptions([In] SQLDMO_SRVOPTION_TYPE Options, [In] bool Setting);
        /// <summary>
        /// EnumTables and EnumColumns each take four optional VARIANT filters and return a
        /// QueryResults interface pointer. The first three filters are TableName, SchemaName and
        /// CatalogName in both, and omitted filters go as Type.Missing.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall), DispId(105)]
        public virtual extern QueryResults EnumTables([In, MarshalAs(UnmanagedType.Struct), Optional] object TableName, [In, Optional, MarshalAs(UnmanagedType.Struct)] object SchemaName, [In, Optional, MarshalAs(UnmanagedType.Struct)] object CatalogName, [In, Optional, MarshalAs(UnmanagedType.Struct)] object TableType);
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall), DispId(106)]
        public virtual extern QueryResults EnumColumns([In, MarshalAs(UnmanagedType.Struct), Optional] object TableName, [In, Optional, MarshalAs(UnmanagedType.Struct)] object SchemaName, [In, Optional, MarshalAs(UnmanagedType.Struct)] object CatalogName, [In, MarshalAs(UnmanagedType.Struct), Optional] object ColumnName);
        /// <summary>
        /// These explicit _LinkedServer2 forms carry MethodImpl but no DispId, and they keep the
        /// same parameter lists as the public members, optional flags included.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void _LinkedServer2.Remove();
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void _LinkedServer2.ExecuteImmediate([In, MarshalAs(UnmanagedType.BStr)] string Command, [In, Optional, MarshalAs(UnmanagedType.Struct)] object Length);
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern QueryResults _LinkedServer2.ExecuteWithResults([In, MarshalAs(UnmanagedType.BStr)] string Command, [In, MarshalAs(UnmanagedType.Struct), Optional] object Length);
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern QueryResults _LinkedServer2.ExecuteWithResultsAndMessages([In, MarshalAs(UnmanagedType.BStr)] string Command, [In, Optional, MarshalAs(UnmanagedType.Struct)] object Length, [MarshalAs(UnmanagedType.BStr)] out string Messages);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void _LinkedServer2.SetOptions([In] SQLDMO_SRVOPTION_TYPE Options, [In] bool Setting);
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern QueryResults _LinkedServer2.EnumTables([In, Optional, MarshalAs(UnmanagedType.Struct)] object TableName, [In, Optional, MarshalAs(UnmanagedType.Struct)] object SchemaName, [In, Optional, MarshalAs(UnmanagedType.Struct)] object CatalogName, [In, MarshalAs(UnmanagedType.Struct), Optional] object TableType);
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern QueryResults _LinkedServer2.EnumColumns([In, MarshalAs(UnmanagedType.Struct), Optional] object TableName, [In, Optional, MarshalAs(UnmanagedType.Struct)] object SchemaName, [In, Optional, MarshalAs(UnmanagedType.Struct)] object CatalogName, [In, MarshalAs(UnmanagedType.Struct), Optional] object ColumnName);
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern QueryResults ExecuteWithResultsAndMessages2([In, MarshalAs(UnmanagedType.BStr)] string Command, [MarshalAs(UnmanagedType.BStr)] out string Messages, [In, Optional, MarshalAs(UnmanagedType.Struct)] object Length);
        /// <summary>
        /// This Refresh takes no arguments, unlike the collections' Refresh with its optional
        /// ReleaseMemberObjects.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Refresh();
    }
}
