/*
 * Declares two COM-imported coclass wrappers, __Transfer and __Transfer2, whose methods have no
 * managed bodies: each extern method marked InternalCall is routed by the runtime to the
 * underlying COM object, with arguments marshaled as the attributes specify. Both classes expose
 * the same operations, adding objects by name or by reference, listing names per object type,
 * aborting, and reading error text. Each class implements two interfaces, one publicly and the
 * other explicitly, so a caller holding either interface reaches the same native object. Events
 * from the object arrive through the TransferSink source interface named on each class.
 */
namespace SQLDMO
{
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.GuidAttribute("10021E00-E260-11CF-AE68-00AA004A34D5")]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("SQLDMO.TransferSink\0\0")]
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public partial class __Transfer : SQLDMO._Transfer, SQLDMO._Transfer2
    {

        /// <summary>
        /// Dispatch id 100 is the same in both classes, so late-bound callers reach this call
        /// through either one. ObjectName is converted to a BSTR for the call. Owner is optional
        /// and marshaled as a VARIANT; a C# caller that leaves it out passes Type.Missing, which
        /// the interop layer sends as a missing-parameter VARIANT rather than a null reference.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(100)]
        public virtual extern void AddObjectByName([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] System.String ObjectName, [System.Runtime.InteropServices.InAttribute()] SQLDMO.SQLDMO_OBJECT_TYPE ObjectType, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OptionalAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] System.Object Owner);

        /// <summary>
        /// The DBObject argument is passed as a COM interface pointer taken from the runtime
        /// callable wrapper, so it must come from the same COM library and cannot be a plain
        /// managed object that does not implement that interface.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(101)]
        public virtual extern void AddObject([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] SQLDMO.DBObject DBObject);

        /// <summary>
        /// Only the object type is sent; the native side decides which names belong to it. The
        /// returned interface pointer is wrapped by the runtime in a NameList wrapper that the
        /// caller then holds.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.InteropServices.DispIdAttribute(102)]
        public virtual extern SQLDMO.NameList ListObjectNames([System.Runtime.InteropServices.InAttribute()] SQLDMO.SQLDMO_OBJECT_TYPE ObjectType);

        /// <summary>
        /// Takes no arguments and returns nothing, so any failure reported by the COM object
        /// surfaces to managed code as an exception translated from its HRESULT, not as a return
        /// value.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(103)]
        public virtual extern void Abort();

        /// <summary>
        /// The FHidden flag only hides this member in type-library browsers; it stays callable. The
        /// BSTR returned by the COM object is copied into a managed string, and the marshaler
        /// releases the native string afterwards.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.InteropServices.DispIdAttribute(104)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        public virtual extern System.String RetrieveErrors();

        /// <summary>
        /// Same marshaling as RetrieveErrors: a native BSTR comes back as a managed string.
        /// Dispatch id 105 matches the one in __Transfer2.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.InteropServices.DispIdAttribute(105)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        public virtual extern System.String RetrieveWriteFileErrors();

        /// <summary>
        /// Explicit implementation of _Transfer2, so it runs only when the object is reached
        /// through that interface; the runtime asks the COM object for _Transfer2 and forwards the
        /// call, with the same BSTR and optional VARIANT marshaling as the public method.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void SQLDMO._Transfer2.AddObjectByName([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] System.String ObjectName, [System.Runtime.InteropServices.InAttribute()] SQLDMO.SQLDMO_OBJECT_TYPE ObjectType, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OptionalAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] System.Object Owner);

        /// <summary>
        /// Reached only through a _Transfer2 reference; the DBObject is sent as an interface
        /// pointer, as in the public AddObject.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void SQLDMO._Transfer2.AddObject([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] SQLDMO.DBObject DBObject);

        /// <summary>
        /// Reached through _Transfer2; the returned interface pointer is wrapped as a NameList,
        /// just as in the public ListObjectNames.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        extern SQLDMO.NameList SQLDMO._Transfer2.ListObjectNames([System.Runtime.InteropServices.InAttribute()] SQLDMO.SQLDMO_OBJECT_TYPE ObjectType);

        /// <summary>
        /// Forwarded through the _Transfer2 interface with no arguments; errors come back as
        /// exceptions mapped from the HRESULT.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void SQLDMO._Transfer2.Abort();

        /// <summary>
        /// Hidden in type-library browsers like its public counterpart; returns the native BSTR as
        /// a managed string.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        extern System.String SQLDMO._Transfer2.RetrieveErrors();

        /// <summary>
        /// Explicit _Transfer2 counterpart of RetrieveWriteFileErrors with the same hidden flag and
        /// BSTR return marshaling.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        extern System.String SQLDMO._Transfer2.RetrieveWriteFileErrors();

        /// <summary>
        /// Takes no arguments, and this class declares it only publicly, with no explicit interface
        /// counterpart among its members.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void RemoveAllObjects();
    }
}

namespace SQLDMO
{
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("SQLDMO.TransferSink\0\0")]
    [System.Runtime.InteropServices.GuidAttribute("10021EC1-E260-11CF-AE68-00AA004A34D5")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    public partial class __Transfer2 : SQLDMO._Transfer2, SQLDMO._Transfer
    {

        /// <summary>
        /// Mirrors __Transfer.AddObjectByName with the same dispatch id 100 and marshaling:
        /// ObjectName as a BSTR, and an optional Owner sent as a VARIANT, which stands for a
        /// missing parameter when the caller leaves it out.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(100)]
        public virtual extern void AddObjectByName([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] System.String ObjectName, [System.Runtime.InteropServices.InAttribute()] SQLDMO.SQLDMO_OBJECT_TYPE ObjectType, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OptionalAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] System.Object Owner);

        /// <summary>
        /// Passes DBObject as a COM interface pointer under dispatch id 101, matching __Transfer.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(101)]
        public virtual extern void AddObject([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] SQLDMO.DBObject DBObject);

        /// <summary>
        /// Dispatch id 102; the NameList returned by the COM object is wrapped by the runtime
        /// before the caller receives it.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.InteropServices.DispIdAttribute(102)]
        public virtual extern SQLDMO.NameList ListObjectNames([System.Runtime.InteropServices.InAttribute()] SQLDMO.SQLDMO_OBJECT_TYPE ObjectType);

        /// <summary>
        /// Dispatch id 103; has no arguments and no result, so a failure reported by the COM object
        /// reaches the caller only as an exception.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(103)]
        public virtual extern void Abort();

        /// <summary>
        /// Hidden from type-library browsers but still callable; the BSTR it returns is copied into
        /// a managed string.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.InteropServices.DispIdAttribute(104)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        public virtual extern System.String RetrieveErrors();

        /// <summary>
        /// Dispatch id 105, hidden like RetrieveErrors, with the same conversion of the returned
        /// BSTR to a managed string.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.InteropServices.DispIdAttribute(105)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        public virtual extern System.String RetrieveWriteFileErrors();

        /// <summary>
        /// In this class RemoveAllObjects carries dispatch id 106, so late-bound callers using
        /// __Transfer2 can address it by that id.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(106)]
        public virtual extern void RemoveAllObjects();

        /// <summary>
        /// Explicit implementation of the older _Transfer interface, so code written against
        /// _Transfer can hold a __Transfer2 instance; the call is forwarded through that interface
        /// with the same marshaling as the public method.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void SQLDMO._Transfer.AddObjectByName([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] System.String ObjectName, [System.Runtime.InteropServices.InAttribute()] SQLDMO.SQLDMO_OBJECT_TYPE ObjectType, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OptionalAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] System.Object Owner);

        /// <summary>
        /// Reached only through a _Transfer reference; DBObject travels as an interface pointer.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void SQLDMO._Transfer.AddObject([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] SQLDMO.DBObject DBObject);

        /// <summary>
        /// Forwarded through _Transfer; the returned interface pointer is wrapped as a NameList.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        extern SQLDMO.NameList SQLDMO._Transfer.ListObjectNames([System.Runtime.InteropServices.InAttribute()] SQLDMO.SQLDMO_OBJECT_TYPE ObjectType);

        /// <summary>
        /// Explicit _Transfer form of Abort, with no arguments; errors surface as exceptions mapped
        /// from the HRESULT.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        extern void SQLDMO._Transfer.Abort();

        /// <summary>
        /// Hidden in type-library browsers, like the public member; returns the native BSTR as a
        /// managed string.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        extern System.String SQLDMO._Transfer.RetrieveErrors();

        /// <summary>
        /// Explicit _Transfer counterpart of RetrieveWriteFileErrors, with the same hidden flag and
        /// BSTR-to-string conversion.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        extern System.String SQLDMO._Transfer.RetrieveWriteFileErrors();
    }
}
