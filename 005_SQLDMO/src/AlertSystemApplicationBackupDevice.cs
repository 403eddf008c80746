/*
 * Declares COM interop types for an alert-system object, its alert collection and two creatable
 * classes, and turns off warning 1591 (no XML doc comment on a public member) for them.
 * AlertSystem and Alerts are dual interfaces derived from _IVSQLDMOStdObject, and Alerts hands out
 * _Alert items by index, by ID or by enumeration. Application and BackupDevice are classes whose
 * extern methods the runtime forwards to the COM object created from their GUID. They implement
 * _Application and _BackupDevice with the same dispatch IDs.
 */
#pragma warning disable 1591

namespace SQLDMO
{
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;
    using System;
    using System.Collections;
    using System.Reflection;

    /// <summary>
    /// A dual interface is called either through its vtable, slot by slot in declaration order, or
    /// late-bound through IDispatch by DispId. The four _IVSQLDMOStdObject members come first again
    /// because a ComImport interface gets vtable slots only from its own declarations. Deriving
    /// from the base gives the type relation, not the slots.
    /// </summary>
    [ComImport, Guid("10040506-E260-11CF-AE68-00AA004A34D5"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface AlertSystem : _IVSQLDMOStdObject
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
        /// The DispIds jump from 4 to 7 here and from 7 to 10 next. Late-bound callers use the
        /// numbers exactly as written, so the gaps cannot be closed by renumbering.
        /// </summary>
        [DispId(7)]
        Properties Properties
        {
            [MethodImpl(MethodImplOptions.InternalCall), DispId(7)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }

        /// <summary>
        /// Strings are marshaled as BSTRs in both directions. Each read-write property here uses
        /// one DispId for both its getter and its setter.
        /// </summary>
        [DispId(10)]
        string FailSafeOperator
        {
            [MethodImpl(MethodImplOptions.InternalCall), DispId(10)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall), DispId(10)]
            [param: In, MarshalAs(UnmanagedType.BStr)]
            set;
        }

        [DispId(11)]
        SQLDMO_NOTIFY_TYPE NotificationMethod
        {
            [MethodImpl(MethodImplOptions.InternalCall), DispId(11)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall), DispId(11)]
            [param: In]
            set;
        }

        [DispId(12)]
        string ForwardingServer
        {
            [MethodImpl(MethodImplOptions.InternalCall), DispId(12)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall), DispId(12)]
            [param: In, MarshalAs(UnmanagedType.BStr)]
            set;
        }

        [DispId(13)]
        int ForwardingSeverity
        {
            [MethodImpl(MethodImplOptions.InternalCall), DispId(13)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall), DispId(13)]
            [param: In]
            set;
        }

        [DispId(14)]
        string PagerToTemplate
        {
            [MethodImpl(MethodImplOptions.InternalCall), DispId(14)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall), DispId(14)]
            [param: In, MarshalAs(UnmanagedType.BStr)]
            set;
        }

        [DispId(15)]
        string PagerCCTemplate
        {
            [MethodImpl(MethodImplOptions.InternalCall), DispId(15)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall), DispId(15)]
            [param: In, MarshalAs(UnmanagedType.BStr)]
            set;
        }

        [DispId(16)]
        string PagerSubjectTemplate
        {
            [DispId(16), MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [DispId(16), MethodImpl(MethodImplOptions.InternalCall)]
            [param: In, MarshalAs(UnmanagedType.BStr)]
            set;
        }

        /// <summary>
        /// In a COM interface a bool is marshaled by default as a VARIANT_BOOL, in which true is
        /// -1.
        /// </summary>
        [DispId(17)]
        bool PagerSendSubjectOnly
        {
            [MethodImpl(MethodImplOptions.InternalCall), DispId(17)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall), DispId(17)]
            [param: In]
            set;
        }

        /// <summary>
        /// Refresh is 100 and the next three are 0x65 to 0x67, that is 101 to 103, so the four
        /// methods are numbered one after another.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(100)]
        void Refresh();
        [DispId(0x65), MethodImpl(MethodImplOptions.InternalCall)]
        void BeginAlter();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x66)]
        void DoAlter();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x67)]
        void CancelAlter();
        /// <summary>
        /// DispId 0x12 is 18, one after PagerSendSubjectOnly's 17. The property is declared after
        /// the methods, however, and its vtable slots follow that position, not the number.
        /// </summary>
        [DispId(0x12)]
        bool ForwardAlways
        {
            [MethodImpl(MethodImplOptions.InternalCall), DispId(0x12)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall), DispId(0x12)]
            [param: In]
            set;
        }
    }

    /// <summary>
    /// DefaultMember("Item") makes Item the member that late-bound and reflection callers use as
    /// the indexer, and IEnumerable lets foreach walk the collection through GetEnumerator.
    /// </summary>
    [Guid("10040603-E260-11CF-AE68-00AA004A34D5"), DefaultMember("Item"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), ComImport]
    public interface Alerts : _IVSQLDMOStdObject, IEnumerable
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
            [DispId(3), MethodImpl(MethodImplOptions.InternalCall)]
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
        /// DispId 0 is the value member of an IDispatch object. Index is passed as a VARIANT, so
        /// any boxed value can be given.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0)]
        _Alert Item([In, MarshalAs(UnmanagedType.Struct)] object Index);

        /// <summary>
        /// DispId -4 is the standard new-enumerator ID. The custom marshaler turns the IEnumVARIANT
        /// the object returns into an IEnumerator, and FRestricted hides the method from scripting
        /// callers.
        /// </summary>
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler,CustomMarshalers")]
        [TypeLibFunc(TypeLibFuncFlags.FRestricted), MethodImpl(MethodImplOptions.InternalCall), DispId(-4)]
        IEnumerator GetEnumerator();
        [DispId(5)]
        int Count
        {
            [DispId(5), MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }

        [MethodImpl(MethodImplOptions.InternalCall), DispId(6)]
        [return: MarshalAs(UnmanagedType.Interface)]
        _Alert ItemByID([In] int ID);

        [MethodImpl(MethodImplOptions.InternalCall), DispId(100)]
        void Add([In, MarshalAs(UnmanagedType.Interface)] _Alert Object);

        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x65)]
        void Remove([In, MarshalAs(UnmanagedType.Struct)] object Index);

        /// <summary>
        /// When a C# caller omits the optional object argument, it is passed as Type.Missing and
        /// marshaled as a VARIANT, which is how COM marks an omitted argument.
        /// </summary>
        [DispId(0x66), MethodImpl(MethodImplOptions.InternalCall)]
        void Refresh([Optional, In, MarshalAs(UnmanagedType.Struct)] object ReleaseMemberObjects);

        /// <summary>
        /// ScriptType takes its default from DefaultParameterValue and Script2Type from a C#
        /// default. Each default is its enum's first member, so both pass 0 when omitted.
        /// </summary>
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x67)]
        string Script([Optional, DefaultParameterValue(SQLDMO_SCRIPT_TYPE.SQLDMOScript_Default), In] SQLDMO_SCRIPT_TYPE ScriptType, [Optional, In, MarshalAs(UnmanagedType.Struct)] object ScriptFilePath, [In] SQLDMO_SCRIPT2_TYPE Script2Type = SQLDMO_SCRIPT2_TYPE.SQLDMOScript2_Default);
    }

    /// <summary>
    /// A ComImport class marked FCanCreate: new creates the COM object whose class ID is this GUID,
    /// and each extern InternalCall method is dispatched to that object. With
    /// ClassInterfaceType.None no class interface is generated, so the object's members are reached
    /// through _Application.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), DefaultMember("Name"), TypeLibType(TypeLibTypeFlags.FAppObject | TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FPreDeclId), Guid("10020100-E260-11CF-AE68-00AA004A34D5"), ComImport]
    public class Application : _Application
    {
        /// <summary>
        /// Quit and ListAvailableSQLServers carry the same DispIds that _Application gives them,
        /// 100 and 0x66 (102).
        /// </summary>
        [DispId(100), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Quit();

        [DispId(0x66), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern NameList ListAvailableSQLServers();

    }

    /// <summary>
    /// Created in the same way as Application, and its four methods implement _BackupDevice with
    /// matching DispIds.
    /// </summary>
    [Guid("10021100-E260-11CF-AE68-00AA004A34D5"), TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None), ComImport]
    public class BackupDevice : _BackupDevice
    {
        [DispId(0x6c), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Remove();
        [DispId(0x6d), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern QueryResults ReadBackupHeader();
        /// <summary>
        /// DispId 110 is written in decimal. Together with 0x6c, 0x6d and 0x6f, the four methods
        /// are numbered 108, 109, 110 and 111 in declaration order.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(110)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string Script([Optional, DefaultParameterValue(SQLDMO_SCRIPT_TYPE.SQLDMOScript_Default), In] SQLDMO_SCRIPT_TYPE ScriptType, [Optional, In, MarshalAs(UnmanagedType.Struct)] object ScriptFilePath, [Optional, MarshalAs(UnmanagedType.Struct), In] object NewPhysicalLocation, [In] SQLDMO_SCRIPT2_TYPE Script2Type = SQLDMO_SCRIPT2_TYPE.SQLDMOScript2_Default);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6f)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern QueryResults ReadMediaHeader();
    }
}
#pragma warning restore 1591
