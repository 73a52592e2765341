/*
 * Declares the managed view of a COM type library: dispatch interfaces for list and combo controls
 * and for a drag-and-drop data object, a creatable file-list collection class, and the
 * enumerations that their properties and errors use. No member has a managed body. The runtime's
 * COM interop sends each call to the underlying object, which selects the member by its DispId, so
 * the ids decide what runs, not the member names or their order. Object parameters travel as
 * VARIANTs and strings as BSTRs. The CoClass link lets `new DataObjectFiles()` create a
 * DataObjectFilesClass instance, and the files collection can be walked with foreach through its
 * dispid -4 enumerator.
 */
namespace MSDBCtls {
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Dispatch interface for DataObjectFiles Class
    ///
    /// </summary>
    [ComImport]
    [CoClass(typeof(DataObjectFilesClass))]
    [Guid("2334D2B3-713E-11CF-8AE5-00AA00C00905")]
    public interface DataObjectFiles : IVBDataObjectFiles {
    }

    /// <summary>
    /// CoClass DataObjectFilesClass
    ///
    /// </summary>
    [ComImport]
    [Guid("2334D2B4-713E-11CF-8AE5-00AA00C00905")]
    [ClassInterface(ClassInterfaceType.None)]
    public class DataObjectFilesClass : IVBDataObjectFiles, DataObjectFiles, System.Collections.IEnumerable {
        /// <summary>
        /// Mirrors IVBDataObjectFiles.Add with the same DispId. vIndex is optional: passing
        /// Type.Missing sends it as an omitted argument, which differs from passing null.
        /// </summary>
        [DispId(0x00000002)]
        [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern void Add([In] [MarshalAs(UnmanagedType.BStr)] string bstrFilename, [In, Optional] [MarshalAs(UnmanagedType.Struct)] object vIndex);
        [DispId(0x00000003)]
        [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern void Clear();
        /// <summary>
        /// Unlike Add's index, this one is required, and it is passed as a VARIANT, so the COM
        /// object decides how a number or a string is read.
        /// </summary>
        [DispId(0x00000004)]
        [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern void Remove([In] [MarshalAs(UnmanagedType.Struct)] object vIndex);
        /// <summary>
        /// DispId -4 is the standard _NewEnum id. The custom marshaler wraps the COM enumerator
        /// that comes back as a .NET IEnumerator, which is what lets foreach work, and TypeLibFunc
        /// 0x0040 (FHidden) marks the member as hidden.
        /// </summary>
        [DispId(-4)]
        [TypeLibFunc((short)0x0040)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern System.Collections.IEnumerator GetEnumerator();
    }

    /// <summary>
    /// Dispatch interface for IVBDataObject Interface
    ///
    /// </summary>
    [ComImport]
    [Guid("2334D2B1-713E-11CF-8AE5-00AA00C00905")]
    [TypeLibType((short)0x10D0)]
    public interface IVBDataObject
    {
        [DispId(0x00000001)]
        [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void Clear();
        /// <summary>
        /// Returns a VARIANT for the format code sFormat; what each short value means is fixed by
        /// the COM object, not here.
        /// </summary>
        [DispId(0x00000002)]
        [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object GetData([In] short sFormat);
        /// <summary>
        /// Returns only a Boolean for one format code and does not fetch the data itself.
        /// </summary>
        [DispId(0x00000003)]
        [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        bool GetFormat([In] short sFormat);
        /// <summary>
        /// Both arguments are optional VARIANTs. Type.Missing reaches the object as an omitted
        /// argument, whereas null is sent as an empty VARIANT, so the two are not interchangeable.
        /// </summary>
        [DispId(0x00000004)]
        [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void SetData([In, Optional] [MarshalAs(UnmanagedType.Struct)] object vValue, [In, Optional] [MarshalAs(UnmanagedType.Struct)] object vFormat);
    }

    /// <summary>
    /// Dispatch interface for IVBDataObjectFiles Interface
    ///
    /// </summary>
    [ComImport]
    [Guid("2334D2B3-713E-11CF-8AE5-00AA00C00905")]
    [TypeLibType((short)0x10D0)]
    public interface IVBDataObjectFiles : System.Collections.IEnumerable
    {
        /// <summary>
        /// DataObjectFiles inherits this interface and carries the same Guid, so a reference of
        /// either type reaches these same DispIds.
        /// </summary>
        [DispId(0x00000002)]
        [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void Add([In] [MarshalAs(UnmanagedType.BStr)] string bstrFilename, [In, Optional] [MarshalAs(UnmanagedType.Struct)] object vIndex);
        [DispId(0x00000003)]
        [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void Clear();
        [DispId(0x00000004)]
        [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void Remove([In] [MarshalAs(UnmanagedType.Struct)] object vIndex);
        /// <summary>
        /// `new` hides IEnumerable.GetEnumerator, so a caller holding this interface binds to the
        /// marshaled dispid -4 version.
        /// </summary>
        [DispId(-4)]
        [TypeLibFunc((short)0x0040)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        new System.Collections.IEnumerator GetEnumerator();
    }

    /// <summary>
    /// Enum OLEDragConstants
    /// </summary>
    [Guid("D8898460-742F-11CF-8AEA-00AA00C00905")]
    public enum OLEDragConstants
    {
        dblOLEDragManual = 0,
        dblOLEDragAutomatic = 1,
    }

    /// <summary>
    /// Enum OLEDropConstants
    /// </summary>
    [Guid("D8898461-742F-11CF-8AEA-00AA00C00905")]
    public enum OLEDropConstants
    {
        dblOLEDropNone = 0,
        dblOLEDropManual = 1,
    }

    /// <summary>
    /// Enum DragOverConstants
    /// </summary>
    [Guid("D8898464-742F-11CF-8AEA-00AA00C00905")]
    public enum DragOverConstants
    {
        dblEnter = 0,
        dblLeave = 1,
        dblOver = 2,
    }

    /// <summary>
    /// Enum OLEDropEffectConstants
    /// </summary>
    [Guid("D8898463-742F-11CF-8AEA-00AA00C00905")]
    public enum OLEDropEffectConstants
    {
        /// <summary>
        /// None, Copy and Scroll use disjoint bits; Scroll is int.MinValue, only the top bit. An OR
        /// such as Copy | Scroll gives 0x80000001, which is negative as an int, yet (v &amp; Copy)
        /// != 0 still finds Copy where an == test would not.
        /// </summary>
        dblOLEDropEffectNone = 0,
        dblOLEDropEffectCopy = 1,
        dblOLEDropEffectMove = 2,
        dblOLEDropEffectScroll = int.MinValue,
    }

    /// <summary>
    /// Enum MousePointerConstants
    /// </summary>
    [Guid("C4D37200-476E-11CF-AEBE-00AA00A8F7F3")]
    public enum MousePointerConstants
    {
        dblDefault = 0,
        dblArrow = 1,
        dblCross = 2,
        dblIBeam = 3,
        dblIcon = 4,
        dblSize = 5,
        dblSizeNESW = 6,
        dblSizeNS = 7,
        dblSizeNWSE = 8,
        dblSizeEW = 9,
        dblUpArrow = 10,
        dblHourglass = 11,
        dblNoDrop = 12,
        dblArrowHourglass = 13,
        dblArrowQuestion = 14,
        dblSizeAll = 15,
        /// <summary>
        /// Values 0 to 15 are contiguous, but dblCustom jumps to 99, so a 0..15 range check would
        /// reject it.
        /// </summary>
        dblCustom = 99,
    }

    /// <summary>
    /// Enum StyleConstants
    /// </summary>
    [Guid("D15B2340-4F2C-11CF-AEBE-00AA00A8F7F3")]
    public enum StyleConstants
    {
        /// <summary>
        /// IDBCombo.Style is typed with these values; IDBList has no Style member.
        /// </summary>
        dbcDropdownCombo = 0,
        dbcSimpleCombo = 1,
        dbcDropdownList = 2,
    }

    /// <summary>
    /// Enum MatchEntryConstants
    /// </summary>
    [Guid("DAFCA9C0-476E-11CF-AEBE-00AA00A8F7F3")]
    public enum MatchEntryConstants
    {
        dblBasicMatching = 0,
        dblExtendedMatching = 1,
    }

    /// <summary>
    /// Enum ErrorConstants
    /// </summary>
    [Guid("AF756AC0-C499-11CF-8E6D-00A0C90F26F8")]
    public enum ErrorConstants
    {
        /// <summary>
        /// The members hold error numbers, not indexes, and are not in ascending order (394 follows
        /// 425), so code must match them by value, never by declaration position.
        /// </summary>
        dblInvalidProcedureCall = 5,
        dblOutOfMemory = 7,
        dblInvalidObjectUse = 425,
        dblGetNotSupported = 394,
        dblInvalidPropertyValue = 380,
        dblSetNotPermitted = 387,
        dblWrongClipboardFormat = 461,
        dblDataObjectLocked = 672,
        dblExpectedAnArgument = 673,
        dblRecursiveOleDrag = 674,
        dblFormatNotByteArray = 675,
        dblDataNotSetForFormat = 676,
    }

    /// <summary>
    /// Dispatch interface for DBCombo Interface
    ///
    /// </summary>
    [ComImport]
    [Guid("09194002-DF6E-11CF-8E74-00A0C90F26F8")]
    [TypeLibType((short)0x10D0)]
    public interface IDBCombo
    {
        // Properties by the DispIds the AxDBCombo wrapper gives them; VisibleItems takes the one
        // free id in that table (18).
        [DispId(0)]
        string defText { get; set; }
        [DispId(1)]
        string ListField { get; set; }
        [DispId(2)]
        string BoundText { get; set; }
        [DispId(3)]
        string BoundColumn { get; set; }
        [DispId(4)]
        StyleConstants Style { get; set; }
        [DispId(5)]
        MousePointerConstants MousePointer { get; set; }
        [DispId(6)]
        bool Locked { get; set; }
        [DispId(7)]
        stdole.IPictureDisp MouseIcon { get; set; }
        [DispId(8)]
        bool IntegralHeight { get; set; }
        [DispId(9)]
        int SelStart { get; set; }
        [DispId(10)]
        int SelLength { get; set; }
        [DispId(11)]
        string SelText { get; set; }
        [DispId(12)]
        MatchEntryConstants MatchEntry { get; set; }
        [DispId(13)]
        object SelectedItem { get; }
        [DispId(14)]
        short VisibleCount { get; }
        [DispId(15)]
        string Text { get; set; }
        [DispId(16)]
        IRowCursor RowSource { get; set; }
        /// <summary>
        /// -501, -513, -512 and -514 are the standard OLE stock ids for back colour, fore colour,
        /// font and enabled. The colours are uint, so a value with the high bit set, such as
        /// 0x80000005, stays 2147483653 instead of becoming negative.
        /// </summary>
        [DispId(-501)]
        uint BackColor { get; set; }
        [DispId(-513)]
        uint ForeColor { get; set; }
        [DispId(-512)]
        stdole.IFontDisp Font { get; set; }
        [DispId(-514)]
        bool Enabled { get; set; }
        [DispId(19)]
        bool MatchedWithList { get; }
        [DispId(20)]
        AppearanceConstants Appearance { get; set; }
        /// <summary>
        /// -515 is the stock window-handle id; the handle comes back read-only as a 32-bit int.
        /// </summary>
        [DispId(-515)]
        int Hwnd { get; }
        [DispId(-611)]
        bool RightToLeft { get; set; }
        /// <summary>
        /// OLEDragMode, OLEDropMode and OLEDrag keep ids 1550 to 1552 on both IDBCombo and IDBList,
        /// unlike most members, whose ids differ between the two.
        /// </summary>
        [DispId(1550)]
        OLEDragConstants OLEDragMode { get; set; }
        [DispId(1551)]
        OLEDropConstants OLEDropMode { get; set; }
        /// <summary>
        /// CacheUp, CacheDown and SmoothScroll likewise keep ids 100 to 102 on both interfaces.
        /// </summary>
        [DispId(100)]
        short CacheUp { get; set; }
        [DispId(101)]
        short CacheDown { get; set; }
        [DispId(102)]
        bool SmoothScroll { get; set; }
        /// <summary>
        /// VisibleItems is an indexed property, which C# cannot declare by name, so it appears as
        /// this getter method; callers pass a short index to get_VisibleItems and get a VARIANT
        /// back.
        /// </summary>
        [DispId(18)]
        [SpecialName]
        [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object get_VisibleItems([In] short nIndex);
        /// <summary>
        /// -552 is the stock about-box id. PreserveSig with a void return means a failure result
        /// from the object is not turned into an exception.
        /// </summary>
        [DispId(-552)]
        [TypeLibFunc((short)0x0040)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void AboutBox();
        /// <summary>
        /// Shares DispId 7 with the MouseIcon property, so both name the same COM member; this
        /// method is a second way to assign the picture.
        /// </summary>
        [DispId(7)]
        [SpecialName]
        [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void let_MouseIcon([In] [MarshalAs(UnmanagedType.Interface)] [ComAliasName("stdole.IPictureDisp")] stdole.IPictureDisp ppMouseIconDisp);
        /// <summary>
        /// ReFill is id 17 here but 13 on IDBList; Refresh uses the stock -550 id on both. Like
        /// AboutBox, both use PreserveSig.
        /// </summary>
        [DispId(17)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void ReFill();
        [DispId(-550)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void Refresh();
        /// <summary>
        /// Without PreserveSig, a failure result from OLEDrag is raised as a .NET exception, unlike
        /// ReFill and Refresh.
        /// </summary>
        [DispId(1552)]
        [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void OLEDrag();
    }

    /// <summary>
    /// Dispatch interface for DBList Interface
    ///
    /// </summary>
    [ComImport]
    [Guid("09194000-DF6E-11CF-8E74-00A0C90F26F8")]
    [TypeLibType((short)0x10D0)]
    public interface IDBList
    {
        // Properties by the DispIds the AxDBList wrapper gives them; VisibleItems takes the one
        // free id in that table (14).
        [DispId(0)]
        string defText { get; set; }
        [DispId(1)]
        bool Locked { get; set; }
        [DispId(2)]
        string BoundText { get; set; }
        /// <summary>
        /// RowSource is id 3 here but 16 on IDBCombo. Many same-named members differ in this way,
        /// so ids from one interface must not be reused for the other.
        /// </summary>
        [DispId(3)]
        IRowCursor RowSource { get; set; }
        [DispId(4)]
        string BoundColumn { get; set; }
        [DispId(5)]
        MousePointerConstants MousePointer { get; set; }
        [DispId(6)]
        stdole.IPictureDisp MouseIcon { get; set; }
        [DispId(7)]
        bool IntegralHeight { get; set; }
        [DispId(8)]
        MatchEntryConstants MatchEntry { get; set; }
        [DispId(9)]
        object SelectedItem { get; }
        [DispId(10)]
        short VisibleCount { get; }
        [DispId(11)]
        string Text { get; set; }
        [DispId(12)]
        string ListField { get; set; }
        [DispId(-512)]
        stdole.IFontDisp Font { get; set; }
        [DispId(-514)]
        bool Enabled { get; set; }
        [DispId(-501)]
        uint BackColor { get; set; }
        [DispId(-513)]
        uint ForeColor { get; set; }
        /// <summary>
        /// MatchedWithList is 15 here and 19 on IDBCombo.
        /// </summary>
        [DispId(15)]
        bool MatchedWithList { get; }
        [DispId(16)]
        AppearanceConstants Appearance { get; set; }
        [DispId(-611)]
        bool RightToLeft { get; set; }
        [DispId(-515)]
        int Hwnd { get; }
        [DispId(1550)]
        OLEDragConstants OLEDragMode { get; set; }
        [DispId(1551)]
        OLEDropConstants OLEDropMode { get; set; }
        [DispId(100)]
        short CacheUp { get; set; }
        [DispId(101)]
        short CacheDown { get; set; }
        [DispId(102)]
        bool SmoothScroll { get; set; }
        /// <summary>
        /// As on IDBCombo, VisibleItems is exposed only as this getter method, here at id 14.
        /// </summary>
        [DispId(14)]
        [SpecialName]
        [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object get_VisibleItems([In] short nIndex);
        [DispId(-552)]
        [TypeLibFunc((short)0x0040)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void AboutBox();
        /// <summary>
        /// Shares DispId 6 with MouseIcon on this interface, not 7 as on IDBCombo.
        /// </summary>
        [DispId(6)]
        [SpecialName]
        [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void let_MouseIcon([In] [MarshalAs(UnmanagedType.Interface)] [ComAliasName("stdole.IPictureDisp")] stdole.IPictureDisp ppMouseIconDisp);
        /// <summary>
        /// ReFill is id 13 here and keeps PreserveSig, so a failure result is not raised.
        /// </summary>
        [DispId(13)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void ReFill();
        [DispId(-550)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void Refresh();
        /// <summary>
        /// OLEDrag uses the same id as on IDBCombo and, lacking PreserveSig, raises a failure
        /// result as an exception.
        /// </summary>
        [DispId(1552)]
        [MethodImplAttribute(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void OLEDrag();
    }
}
