/*
 * Declares the merge-replication wrappers: two creatable classes, MergeArticle and MergeArticle2,
 * that each implement both _MergeArticle and _MergeArticle2, and a creatable
 * MergeDynamicSnapshotJob class. It also declares the two collection interfaces that hand these
 * objects out through Item and ItemByID. The classes keep no fields, so calls such as BeginAlter,
 * DoAlter and CancelAlter share no managed state, and anything linking them is held by the COM
 * object. The collections use the layout of the other SQL-DMO collections: standard members at
 * DispIds 1 to 4, Item at 0, Count at 5, ItemByID at 6, then Add, Remove and Refresh at 100 to
 * 102.
 */
namespace SQLDMO {
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Collections;
    using System.Reflection;
    
    
    /// <summary>
    /// This CLSID differs from MergeArticle2's, so new MergeArticle() and new MergeArticle2()
    /// create two different registered classes, even though both wrappers implement the same pair
    /// of interfaces.
    /// </summary>
    [ComImport()]
    [Guid("10030500-E260-11CF-AE68-00AA004A34D5")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ClassInterface(ClassInterfaceType.None)]
    public class MergeArticle : _MergeArticle, _MergeArticle2 {
        
        /// <summary>
        /// The public DispIds are 100 and then 104 to 108; each must equal the COM object's own
        /// number, since late-bound calls are routed by it.
        /// </summary>
        [DispId(100)]
        public virtual extern void Remove();
        
        [DispId(104)]
        public virtual extern void BeginAlter();
        
        [DispId(105)]
        public virtual extern void DoAlter();
        
        [DispId(106)]
        public virtual extern void CancelAlter();
        
        /// <summary>
        /// Script returns a BSTR as a string; both arguments are optional VARIANTs, sent as
        /// Type.Missing when omitted.
        /// </summary>
        [DispId(107)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string Script([In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object ScriptType, [In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object ScriptFilePath);
        
        /// <summary>
        /// ScriptDestinationObject takes the two arguments of Script followed by Script2Type.
        /// </summary>
        [DispId(108)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string ScriptDestinationObject([In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object ScriptType, [In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object ScriptFilePath, [In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object Script2Type);
        
        /// <summary>
        /// The explicit _MergeArticle2 forms, with no DispId, serve callers holding a
        /// _MergeArticle2 reference; the public members above serve direct calls and _MergeArticle.
        /// </summary>
        extern void _MergeArticle2.Remove();
        
        extern void _MergeArticle2.BeginAlter();
        
        extern void _MergeArticle2.DoAlter();
        
        extern void _MergeArticle2.CancelAlter();
        
        [return: MarshalAs(UnmanagedType.BStr)]
        extern string _MergeArticle2.Script([In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object ScriptType, [In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object ScriptFilePath);
        
        [return: MarshalAs(UnmanagedType.BStr)]
        extern string _MergeArticle2.ScriptDestinationObject([In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object ScriptType, [In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object ScriptFilePath, [In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object Script2Type);
        
        /// <summary>
        /// ListReplicatedColumns and the three methods after it have no DispId in this class, while
        /// MergeArticle2 numbers the same four 109 to 112.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern SQLObjectList ListReplicatedColumns();
        
        /// <summary>
        /// Columns is passed as one BSTR; the wrapper neither splits nor checks it, so its format
        /// is whatever the COM object accepts.
        /// </summary>
        public virtual extern void AddReplicatedColumns([In()] [MarshalAs(UnmanagedType.BStr)] string Columns);
        
        public virtual extern void RemoveReplicatedColumns([In()] [MarshalAs(UnmanagedType.BStr)] string Columns);
        
        /// <summary>
        /// ScriptDestinationObject2 adds an optional BSTR, bstrDestinationObject, after the three
        /// VARIANT arguments of ScriptDestinationObject.
        /// </summary>
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string ScriptDestinationObject2([In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object ScriptType, [In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object ScriptFilePath, [In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object Script2Type, [In()] [Optional()] [MarshalAs(UnmanagedType.BStr)] string bstrDestinationObject);
    }
    
    /// <summary>
    /// Dual collection of _MergeArticle pointers with the standard DispId layout; member order is
    /// the vtable order, so no member may be moved.
    /// </summary>
    [ComImport()]
    [Guid("10030503-E260-11CF-AE68-00AA004A34D5")]
    [DefaultMember("Item")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface MergeArticles : _IVSQLDMOStdObject, IEnumerable {
        
        [DispId(1)]
        _Application Application {
            [DispId(1)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }
        
        [DispId(2)]
        _IVSQLDMOStdObject Parent {
            [DispId(2)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }
        
        [DispId(3)]
        int UserData {
            [DispId(3)]
            get;
            [DispId(3)]
            [param: In()]
            set;
        }
        
        [DispId(4)]
        SQLDMO_OBJECT_TYPE TypeOf {
            [DispId(4)]
            get;
        }
        
        /// <summary>
        /// Item returns the _MergeArticle interface, not a class. Reaching _MergeArticle2 needs a
        /// cast, which the runtime turns into QueryInterface and which throws InvalidCastException
        /// if the object lacks that interface.
        /// </summary>
        [DispId(0)]
        [return: MarshalAs(UnmanagedType.Interface)]
        _MergeArticle Item([In()] [MarshalAs(UnmanagedType.Struct)] object Index);
        
        /// <summary>
        /// GetEnumerator is declared new because it hides IEnumerable.GetEnumerator; the
        /// MarshalType string is split with + only for line length.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FRestricted)]
        [DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler" +
            ", CustomMarshalers")]
        new IEnumerator GetEnumerator();
        
        [DispId(5)]
        int Count {
            [DispId(5)]
            get;
        }
        
        /// <summary>
        /// ItemByID returns the same interface as Item but takes an int ID.
        /// </summary>
        [DispId(6)]
        [return: MarshalAs(UnmanagedType.Interface)]
        _MergeArticle ItemByID([In()] int ID);
        
        /// <summary>
        /// Add accepts any _MergeArticle, including one from a MergeArticle2 object, since that
        /// class implements the interface too; Remove takes the VARIANT index form used by Item.
        /// </summary>
        [DispId(100)]
        void Add([In()] [MarshalAs(UnmanagedType.Interface)] _MergeArticle Object);
        
        [DispId(101)]
        void Remove([In()] [MarshalAs(UnmanagedType.Struct)] object Index);
        
        [DispId(102)]
        void Refresh([In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object ReleaseMemberObjects);
    }
    
    /// <summary>
    /// MergeArticle2 lists _MergeArticle2 first and mirrors MergeArticle. Its public members serve
    /// _MergeArticle2 and direct calls, and the explicit forms below serve _MergeArticle.
    /// </summary>
    [ComImport()]
    [Guid("100305C1-E260-11CF-AE68-00AA004A34D5")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class MergeArticle2 : _MergeArticle2, _MergeArticle {
        
        [DispId(100)]
        public virtual extern void Remove();
        
        [DispId(104)]
        public virtual extern void BeginAlter();
        
        [DispId(105)]
        public virtual extern void DoAlter();
        
        [DispId(106)]
        public virtual extern void CancelAlter();
        
        [DispId(107)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string Script([In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object ScriptType, [In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object ScriptFilePath);
        
        [DispId(108)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string ScriptDestinationObject([In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object ScriptType, [In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object ScriptFilePath, [In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object Script2Type);
        
        /// <summary>
        /// Here the four added members carry DispIds 109 to 112, continuing after
        /// ScriptDestinationObject at 108.
        /// </summary>
        [DispId(109)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern SQLObjectList ListReplicatedColumns();
        
        [DispId(110)]
        public virtual extern void AddReplicatedColumns([In()] [MarshalAs(UnmanagedType.BStr)] string Columns);
        
        [DispId(111)]
        public virtual extern void RemoveReplicatedColumns([In()] [MarshalAs(UnmanagedType.BStr)] string Columns);
        
        [DispId(112)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string ScriptDestinationObject2([In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object ScriptType, [In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object ScriptFilePath, [In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object Script2Type, [In()] [Optional()] [MarshalAs(UnmanagedType.BStr)] string bstrDestinationObject);
        
        /// <summary>
        /// Six explicit _MergeArticle forms follow, one for each public member from Remove to
        /// ScriptDestinationObject; the members at 109 to 112 get none.
        /// </summary>
        extern void _MergeArticle.Remove();
        
        extern void _MergeArticle.BeginAlter();
        
        extern void _MergeArticle.DoAlter();
        
        extern void _MergeArticle.CancelAlter();
        
        [return: MarshalAs(UnmanagedType.BStr)]
        extern string _MergeArticle.Script([In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object ScriptType, [In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object ScriptFilePath);
        
        [return: MarshalAs(UnmanagedType.BStr)]
        extern string _MergeArticle.ScriptDestinationObject([In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object ScriptType, [In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object ScriptFilePath, [In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object Script2Type);
    }
    
    /// <summary>
    /// MergeDynamicSnapshotJob implements the single interface _MergeDynamicSnapshotJob, so it has
    /// no explicit forms; its CLSID lets new create the job through COM.
    /// </summary>
    [ComImport()]
    [Guid("10036100-E260-11CF-AE68-00AA004A34D5")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ClassInterface(ClassInterfaceType.None)]
    public class MergeDynamicSnapshotJob : _MergeDynamicSnapshotJob {
        
        [DispId(100)]
        public virtual extern void Remove();
        
        /// <summary>
        /// BeginAlter, DoAlter and CancelAlter are 102 to 104 here but 104 to 106 in MergeArticle,
        /// so DispIds are taken per class and never from a neighbour. No field tracks which of the
        /// three has run.
        /// </summary>
        [DispId(102)]
        public virtual extern void BeginAlter();
        
        [DispId(103)]
        public virtual extern void DoAlter();
        
        [DispId(104)]
        public virtual extern void CancelAlter();
    }
    
    /// <summary>
    /// Same layout as MergeArticles, with Item and ItemByID returning _MergeDynamicSnapshotJob.
    /// </summary>
    [ComImport()]
    [Guid("10036103-E260-11CF-AE68-00AA004A34D5")]
    [DefaultMember("Item")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface MergeDynamicSnapshotJobs : _IVSQLDMOStdObject, IEnumerable {
        
        [DispId(1)]
        _Application Application {
            [DispId(1)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }
        
        [DispId(2)]
        _IVSQLDMOStdObject Parent {
            [DispId(2)]
            [return: MarshalAs(UnmanagedType.Interface)]
            get;
        }
        
        [DispId(3)]
        int UserData {
            [DispId(3)]
            get;
            [DispId(3)]
            [param: In()]
            set;
        }
        
        [DispId(4)]
        SQLDMO_OBJECT_TYPE TypeOf {
            [DispId(4)]
            get;
        }
        
        [DispId(0)]
        [return: MarshalAs(UnmanagedType.Interface)]
        _MergeDynamicSnapshotJob Item([In()] [MarshalAs(UnmanagedType.Struct)] object Index);
        
        [TypeLibFunc(TypeLibFuncFlags.FRestricted)]
        [DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler" +
            ", CustomMarshalers")]
        new IEnumerator GetEnumerator();
        
        [DispId(5)]
        int Count {
            [DispId(5)]
            get;
        }
        
        [DispId(6)]
        [return: MarshalAs(UnmanagedType.Interface)]
        _MergeDynamicSnapshotJob ItemByID([In()] int ID);
        
        /// <summary>
        /// Add takes a job interface pointer, Remove takes the VARIANT index form used by Item, and
        /// Refresh takes an optional ReleaseMemberObjects that is sent as Type.Missing when
        /// omitted.
        /// </summary>
        [DispId(100)]
        void Add([In()] [MarshalAs(UnmanagedType.Interface)] _MergeDynamicSnapshotJob Object);
        
        [DispId(101)]
        void Remove([In()] [MarshalAs(UnmanagedType.Struct)] object Index);
        
        [DispId(102)]
        void Refresh([In()] [Optional()] [MarshalAs(UnmanagedType.Struct)] object ReleaseMemberObjects);
    }
}
