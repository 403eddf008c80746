namespace SQLDMO
{
    using System;
    using System.Collections;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ایجاد و دسترسی به نوع موضوع تعریف شده توسط کاربر در SQL Server.
    /// عناصر
    /// Application بازگرداندن برنامه ای که این شی متعلق به آن است.
    /// Parent بازگرداندن مرجع شی والد آن.
    /// UserData بازگرداندن یا تنظیم داده های عمومی (مربوط به کاربر).
    /// TypeOf بازگرداندن نوع آن.
    /// روش ها
    /// Add ایجاد یک موضوع تعریف شده توسط کاربر جدید در مجموعه.
    /// Item بازگرداندن یک شیء از مجموعه.
    /// ItemByID بازگرداندن یک شیء از مجموعه با شماره شناسایی آن.
    /// GetEnumerator بازگرداندن یک شمارنده ای که برای پیمایش مجموعه استفاده می شود.
    /// Refresh بازسازی مجموعه.
    /// Remove حذف یک شیء موضوع تعریف شده توسط کاربر از مجموعه. 
    /// </summary>
    [ComImport, Guid("10020803-E260-11CF-AE68-00AA004A34D5"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual), DefaultMember("Item")]
    public interface UserDefinedDatatypes : _IVSQLDMOStdObject, IEnumerable
    {
        /// <summary>
        /// بازگرداندن برنامه.
        /// </summary>
        [DispId(1)]
        _Application Application { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        /// <summary>
        /// بازگرداندن والد شی.
        /// </summary>
        [DispId(2)]
        _IVSQLDMOStdObject Parent { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(2)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        /// <summary>
        /// (مربوط به کاربر) داده های عمومی را بازگرداند و تنظیم کنید.
        /// </summary>
        [DispId(3)]
        int UserData { [DispId(3), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [DispId(3), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [param: In] set; }
        /// <summary>
        /// نوع شی را برمی گرداند.
        /// </summary>
        [DispId(4)]
        SQLDMO_OBJECT_TYPE TypeOf { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(4)] get; }

        /// <summary>
        /// بازگرداندن شی در ایندکس یا تولید خطای که در آن شاخص شی خارج از محدوده است.
        /// </summary>
        [DispId(0), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        _UserDefinedDatatype Item([In, MarshalAs(UnmanagedType.Struct)] object Index, [In, MarshalAs(UnmanagedType.Struct), Optional] object Owner);
        /// <summary>
        /// بازگرداندن یک شمارنده برای پیمایش مجموعه.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FRestricted), DispId(-4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers")]
        IEnumerator GetEnumerator();
        /// <summary>
        /// تعداد اشیا در مجموعه.
        /// </summary>
        [DispId(5)]
        int Count { [DispId(5), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }

        /// <summary>
        /// بازگرداندن شی مشخص شده توسط شماره شناسایی منحصر به فرد خود.
        /// </summary>
        [DispId(6), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        _UserDefinedDatatype ItemByID([In] int ID);
        /// <summary>
        /// نوع موضوع تعریف شده توسط کاربر جدید را به مجموعه اضافه می کند.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(100)]
        void Add([In, MarshalAs(UnmanagedType.Interface)] _UserDefinedDatatype Object);
        /// <summary>
        /// حذف یک شیء از مجموعه.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x65)]
        void Remove([In, MarshalAs(UnmanagedType.Struct)] object Index, [In, MarshalAs(UnmanagedType.Struct), Optional] object Owner);
        /// <summary>
        /// بازسازی مجموعه کاربران با استفاده از نوع داده تعریف شده از SQL Server جاری است.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x66)]
        void Refresh([In, MarshalAs(UnmanagedType.Struct), Optional] object ReleaseMemberObjects);
    }
}
