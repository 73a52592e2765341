/*
 * Declares managed bindings for two data-bound COM list controls, a plain list and a combo. It
 * also declares the data object those controls pass during OLE drag and drop. Managed code can
 * create the controls, read and write their properties and subscribe to their events. Every class
 * member is extern with InternalCall, so it has no managed body: the runtime's COM interop
 * forwards each call to the native object, identified by the member's DispId. Events travel the
 * other way: the control calls methods on the event interface named in ComSourceInterfaces, and
 * the runtime forwards each call to a delegate of the matching type declared at the end of the
 * namespace. Drag events hand over a DataObject by reference, and DataObjectClass wraps it with
 * Clear, GetData, GetFormat and SetData.
 */
namespace MSDBCtls
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System;

    /// <summary>
    /// ComImport with this Guid makes new DBListClass() create the native control registered under
    /// that class id, not a managed object. ComSourceInterfaces names DDBListEvents as the event
    /// source; the trailing double null ends the name list, as that attribute's string format
    /// requires.
    /// </summary>
    [Guid("02A69B00-081B-101B-8933-08002B2F4F5A"), ComImport, ComSourceInterfaces("MSDBCtls.DDBListEvents\0\0"), ClassInterface((short) 0), TypeLibType((short) 0x26)]
    public class DBListClass : IDBList, DBList, DDBListEvents_Event
    {
        /// <summary>
        /// DispId 0 is the automation default member, so a late-bound caller that reads or assigns
        /// the object itself, without naming a property, reaches defText.
        /// </summary>
        [DispId(0)]
        public virtual extern string defText { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(1)]
        public virtual extern bool Locked { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(2)]
        public virtual extern string BoundText { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// DispIds belong to each class: RowSource is 3 here but 16 on DBComboClass. A member
        /// copied between the two classes must take the other class's own id, or calls reach a
        /// different member on the control.
        /// </summary>
        [DispId(3)]
        public virtual extern IRowCursor RowSource { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(4)]
        public virtual extern string BoundColumn { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(5)]
        public virtual extern MousePointerConstants MousePointer { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(6)]
        public virtual extern stdole.IPictureDisp MouseIcon { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(7)]
        public virtual extern bool IntegralHeight { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(8)]
        public virtual extern MatchEntryConstants MatchEntry { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// Read-only and typed object, so the value arrives as whatever the returned VARIANT holds,
        /// and the caller must cast it.
        /// </summary>
        [DispId(9)]
        public virtual extern object SelectedItem { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        /// <summary>
        /// VisibleCount is 10 here and 14 on the combo, another id that differs between the two
        /// classes.
        /// </summary>
        [DispId(10)]
        public virtual extern short VisibleCount { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(11)]
        public virtual extern string Text { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(12)]
        public virtual extern string ListField { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// Negative ids are the standard automation ids for stock members. Font -512, Enabled -514,
        /// BackColor -501, ForeColor -513, Hwnd -515 and RightToLeft -611 are therefore identical
        /// on both classes. Several small positive ids differ, for example Locked, which is 1 here
        /// and 6 on the combo.
        /// </summary>
        [DispId(-512)]
        public virtual extern stdole.IFontDisp Font { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(-514)]
        public virtual extern bool Enabled { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// BackColor and ForeColor are uint, so a color passed in from signed arithmetic needs an
        /// unchecked conversion first.
        /// </summary>
        [DispId(-501)]
        public virtual extern uint BackColor { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(-513)]
        public virtual extern uint ForeColor { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// Read-only; MatchedWithList is 15 here but 19 on the combo.
        /// </summary>
        [DispId(15)]
        public virtual extern bool MatchedWithList { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(16)]
        public virtual extern AppearanceConstants Appearance { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(-611)]
        public virtual extern bool RightToLeft { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(-515)]
        public virtual extern int Hwnd { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        /// <summary>
        /// OLEDragMode 1550 and OLEDropMode 1551 reuse the numbers of the OLEStartDrag (0x60e =
        /// 1550) and OLEGiveFeedback (0x60f = 1551) events. This causes no clash because a DispId
        /// only has to be unique within one interface.
        /// </summary>
        [DispId(1550)]
        public virtual extern OLEDragConstants OLEDragMode { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(1551)]
        public virtual extern OLEDropConstants OLEDropMode { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// CacheUp, CacheDown and SmoothScroll use ids 100, 101 and 102 on both classes, apart from
        /// the control's other members.
        /// </summary>
        [DispId(100)]
        public virtual extern short CacheUp { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(101)]
        public virtual extern short CacheDown { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(102)]
        public virtual extern bool SmoothScroll { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// C# cannot declare a property that takes an argument, so the indexed VisibleItems
        /// property appears as this get_ method. SpecialName marks it as an accessor, and
        /// UnmanagedType.Struct marshals the returned VARIANT as object. The nIndex value is not
        /// checked on the managed side; it goes straight to the control.
        /// </summary>
        [DispId(14), MethodImpl(MethodImplOptions.InternalCall), SpecialName][return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object get_VisibleItems([In] short nIndex);
        /// <summary>
        /// Each event is extern, so adding or removing a handler is done by the runtime. It
        /// connects to the control's DDBListEvents source and invokes the delegate when the control
        /// fires the event with that DispId. The list's Click takes no arguments, unlike the
        /// combo's.
        /// </summary>
        public virtual extern event DDBListEvents_ClickEventHandler Click;
        public virtual extern event DDBListEvents_DblClickEventHandler DblClick;
        /// <summary>
        /// KeyCode is passed by reference, so a value the handler assigns is marshalled back to the
        /// control; Shift is by value and cannot be changed.
        /// </summary>
        public virtual extern event DDBListEvents_KeyDownEventHandler KeyDown;
        public virtual extern event DDBListEvents_KeyPressEventHandler KeyPress;
        public virtual extern event DDBListEvents_KeyUpEventHandler KeyUp;
        public virtual extern event DDBListEvents_MouseDownEventHandler MouseDown;
        public virtual extern event DDBListEvents_MouseMoveEventHandler MouseMove;
        public virtual extern event DDBListEvents_MouseUpEventHandler MouseUp;
        /// <summary>
        /// The OLE drag events carry the DataObject and effect values by reference, so a handler
        /// can read and replace them while a drag is in progress. The full parameter lists are on
        /// DDBListEvents.
        /// </summary>
        public virtual extern event DDBListEvents_OLEStartDragEventHandler OLEStartDrag;
        public virtual extern event DDBListEvents_OLEGiveFeedbackEventHandler OLEGiveFeedback;
        public virtual extern event DDBListEvents_OLESetDataEventHandler OLESetData;
        public virtual extern event DDBListEvents_OLECompleteDragEventHandler OLECompleteDrag;
        public virtual extern event DDBListEvents_OLEDragOverEventHandler OLEDragOver;
        public virtual extern event DDBListEvents_OLEDragDropEventHandler OLEDragDrop;
        /// <summary>
        /// let_MouseIcon shares DispId 6 with the MouseIcon property, so it reaches the same
        /// control member through a separate method that takes the picture as an interface. On
        /// DBComboClass the pair uses 7 instead.
        /// </summary>
        [DispId(6), MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        public virtual extern void let_MouseIcon([In, MarshalAs(UnmanagedType.Interface), ComAliasName("stdole.IPictureDisp")] stdole.IPictureDisp ppMouseIconDisp);
        /// <summary>
        /// With PreserveSig, the method keeps its native signature untranslated, so the runtime
        /// applies no HRESULT-to-exception conversion here. OLEDrag below lacks the attribute and
        /// so does get that conversion. ReFill is 13 here but 0x11 (17) on the combo.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(13), PreserveSig]
        public virtual extern void ReFill();
        /// <summary>
        /// AboutBox -552 and Refresh -550 are standard ids, so they match on both classes.
        /// </summary>
        [TypeLibFunc((short) 0x40), PreserveSig, MethodImpl(MethodImplOptions.InternalCall), DispId(-552)]
        public virtual extern void AboutBox();
        [DispId(-550), PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Refresh();
        /// <summary>
        /// OLEDrag is 0x610 (1552), the next number after OLEDragMode 1550 and OLEDropMode 1551.
        /// Without PreserveSig, a failing HRESULT from this call surfaces as a managed exception.
        /// </summary>
        [DispId(0x610), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void OLEDrag();
    }

    /// <summary>
    /// DBComboClass follows the same pattern as DBListClass with its own class id and
    /// DDBComboEvents as its event source. It adds Style, SelStart, SelLength, SelText and a Change
    /// event, and its Click and DblClick pass a short Area.
    /// </summary>
    [Guid("FAEEE760-117E-101B-8933-08002B2F4F5A"), ComImport, ClassInterface((short) 0), TypeLibType((short) 0x26), ComSourceInterfaces("MSDBCtls.DDBComboEvents\0\0")]
    public class DBComboClass : IDBCombo, DBCombo, DDBComboEvents_Event
    {
        [DispId(0)]
        public virtual extern string defText { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// ListField is 1 here but 12 on DBListClass; the ids on this class are numbered
        /// independently of the list's.
        /// </summary>
        [DispId(1)]
        public virtual extern string ListField { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(2)]
        public virtual extern string BoundText { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(3)]
        public virtual extern string BoundColumn { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(4)]
        public virtual extern StyleConstants Style { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(5)]
        public virtual extern MousePointerConstants MousePointer { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(6)]
        public virtual extern bool Locked { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(7)]
        public virtual extern stdole.IPictureDisp MouseIcon { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(8)]
        public virtual extern bool IntegralHeight { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// SelStart and SelLength are int, while counts such as VisibleCount are short. Nothing
        /// checks their range on the managed side; values go directly to the control.
        /// </summary>
        [DispId(9)]
        public virtual extern int SelStart { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(10)]
        public virtual extern int SelLength { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(11)]
        public virtual extern string SelText { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(12)]
        public virtual extern MatchEntryConstants MatchEntry { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(13)]
        public virtual extern object SelectedItem { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(14)]
        public virtual extern short VisibleCount { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(15)]
        public virtual extern string Text { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// RowSource is 16 here, against 3 on the list.
        /// </summary>
        [DispId(16)]
        public virtual extern IRowCursor RowSource { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(-501)]
        public virtual extern uint BackColor { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(-513)]
        public virtual extern uint ForeColor { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(-512)]
        public virtual extern stdole.IFontDisp Font { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(-514)]
        public virtual extern bool Enabled { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(19)]
        public virtual extern bool MatchedWithList { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(20)]
        public virtual extern AppearanceConstants Appearance { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(-515)]
        public virtual extern int Hwnd { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [DispId(-611)]
        public virtual extern bool RightToLeft { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(1550)]
        public virtual extern OLEDragConstants OLEDragMode { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(1551)]
        public virtual extern OLEDropConstants OLEDropMode { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(100)]
        public virtual extern short CacheUp { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(101)]
        public virtual extern short CacheDown { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(102)]
        public virtual extern bool SmoothScroll { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// Same accessor pattern as DBListClass.get_VisibleItems, with DispId 18 instead of 14.
        /// </summary>
        [DispId(18), MethodImpl(MethodImplOptions.InternalCall), SpecialName][return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object get_VisibleItems([In] short nIndex);
        /// <summary>
        /// The combo's Click and DblClick delegates receive a short Area, which the list's versions
        /// do not.
        /// </summary>
        public virtual extern event DDBComboEvents_ClickEventHandler Click;
        public virtual extern event DDBComboEvents_DblClickEventHandler DblClick;
        public virtual extern event DDBComboEvents_KeyDownEventHandler KeyDown;
        public virtual extern event DDBComboEvents_KeyPressEventHandler KeyPress;
        public virtual extern event DDBComboEvents_KeyUpEventHandler KeyUp;
        public virtual extern event DDBComboEvents_MouseDownEventHandler MouseDown;
        public virtual extern event DDBComboEvents_MouseMoveEventHandler MouseMove;
        public virtual extern event DDBComboEvents_MouseUpEventHandler MouseUp;
        /// <summary>
        /// Change exists only on the combo; it is DispId 1 on DDBComboEvents and carries no
        /// arguments.
        /// </summary>
        public virtual extern event DDBComboEvents_ChangeEventHandler Change;
        public virtual extern event DDBComboEvents_OLEStartDragEventHandler OLEStartDrag;
        public virtual extern event DDBComboEvents_OLEGiveFeedbackEventHandler OLEGiveFeedback;
        public virtual extern event DDBComboEvents_OLESetDataEventHandler OLESetData;
        public virtual extern event DDBComboEvents_OLECompleteDragEventHandler OLECompleteDrag;
        public virtual extern event DDBComboEvents_OLEDragOverEventHandler OLEDragOver;
        public virtual extern event DDBComboEvents_OLEDragDropEventHandler OLEDragDrop;
        /// <summary>
        /// Uses 7, matching this class's MouseIcon property, not the 6 used on DBListClass.
        /// </summary>
        [DispId(7), MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        public virtual extern void let_MouseIcon([In, MarshalAs(UnmanagedType.Interface), ComAliasName("stdole.IPictureDisp")] stdole.IPictureDisp ppMouseIconDisp);
        /// <summary>
        /// ReFill is 0x11 (17) here; like the list's, it is PreserveSig, so no exception is raised
        /// from its HRESULT.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x11), PreserveSig]
        public virtual extern void ReFill();
        [PreserveSig, TypeLibFunc((short) 0x40), MethodImpl(MethodImplOptions.InternalCall), DispId(-552)]
        public virtual extern void AboutBox();
        [DispId(-550), PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Refresh();
        [DispId(0x610), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void OLEDrag();
    }

    /// <summary>
    /// Sink interface the combo calls when it raises events; the runtime matches each call by
    /// DispId. Every method is PreserveSig, and the DDBComboEvents_ delegates below repeat these
    /// signatures parameter for parameter.
    /// </summary>
    [Guid("FAEEE762-117E-101B-8933-08002B2F4F5A"), ComImport, TypeLibType((short) 0x1010), InterfaceType((short) 2)]
    public interface DDBComboEvents
    {
        /// <summary>
        /// Ids -600 to -607 are the standard ids for click, key and mouse events, shared with
        /// DDBListEvents.
        /// </summary>
        [DispId(-600), PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        void Click(short Area);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), DispId(-601)]
        void DblClick(short Area);
        [DispId(-602), PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        void KeyDown(ref short KeyCode, short Shift);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(-603), PreserveSig]
        void KeyPress(ref short KeyAscii);
        [DispId(-604), PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        void KeyUp(ref short KeyCode, short Shift);
        /// <summary>
        /// x and y are int pixel positions, per the OLE_XPOS_PIXELS and OLE_YPOS_PIXELS aliases,
        /// whereas the OLE drag events below report float x and y.
        /// </summary>
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), DispId(-605)]
        void MouseDown(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), DispId(-606)]
        void MouseMove(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
        [DispId(-607), MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        void MouseUp(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
        [PreserveSig, DispId(1), MethodImpl(MethodImplOptions.InternalCall)]
        void Change();
        /// <summary>
        /// Data and AllowedEffects are In, Out by reference, so a handler may replace the data
        /// object or the allowed effects and the new values are marshalled back.
        /// </summary>
        [PreserveSig, DispId(0x60e), MethodImpl(MethodImplOptions.InternalCall)]
        void OLEStartDrag([MarshalAs(UnmanagedType.Interface), In, Out] ref DataObject Data, [In, Out] ref int AllowedEffects);
        /// <summary>
        /// Effect and DefaultCursors are both in-out, so the handler's assignments return to the
        /// control.
        /// </summary>
        [PreserveSig, DispId(0x60f), MethodImpl(MethodImplOptions.InternalCall)]
        void OLEGiveFeedback([In, Out] ref int Effect, [In, Out] ref bool DefaultCursors);
        [DispId(0x610), MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        void OLESetData([MarshalAs(UnmanagedType.Interface), In, Out] ref DataObject Data, [In, Out] ref short DataFormat);
        [DispId(0x611), MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        void OLECompleteDrag([In, Out] ref int Effect);
        /// <summary>
        /// OLEDragOver has a State argument that OLEDragDrop lacks. Every argument is by reference
        /// and In, Out, so changes to Effect, Button, Shift or the coordinates are copied back.
        /// </summary>
        [DispId(0x612), PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        void OLEDragOver([MarshalAs(UnmanagedType.Interface), In, Out] ref DataObject Data, [In, Out] ref int Effect, [In, Out] ref short Button, [In, Out] ref short Shift, [In, Out] ref float x, [In, Out] ref float y, [In, Out] ref short State);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x613), PreserveSig]
        void OLEDragDrop([MarshalAs(UnmanagedType.Interface), In, Out] ref DataObject Data, [In, Out] ref int Effect, [In, Out] ref short Button, [In, Out] ref short Shift, [In, Out] ref float x, [In, Out] ref float y);
    }
    /// <summary>
    /// Sink for DBListClass using the same event ids as DDBComboEvents. It differs in that Click
    /// and DblClick take no Area and there is no Change event.
    /// </summary>
    [Guid("02A69B02-081B-101B-8933-08002B2F4F5A"), ComImport, TypeLibType((short) 0x1010), InterfaceType((short) 2)]
    public interface DDBListEvents
    {
        /// <summary>
        /// Click here is -600 with no arguments, matching the parameterless
        /// DDBListEvents_ClickEventHandler.
        /// </summary>
        [DispId(-600), MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        void Click();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(-602), PreserveSig]
        void KeyDown(ref short KeyCode, short Shift);
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig, DispId(-601)]
        void DblClick();
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), DispId(-603)]
        void KeyPress(ref short KeyAscii);
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig, DispId(-604)]
        void KeyUp(ref short KeyCode, short Shift);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), DispId(-605)]
        void MouseDown(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), DispId(-606)]
        void MouseMove(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
        [DispId(-607), PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        void MouseUp(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
        [DispId(0x60e), MethodImpl(MethodImplOptions.InternalCall), PreserveSig]
        void OLEStartDrag([In, Out, MarshalAs(UnmanagedType.Interface)] ref DataObject Data, [In, Out] ref int AllowedEffects);
        [DispId(0x60f), PreserveSig, MethodImpl(MethodImplOptions.InternalCall)]
        void OLEGiveFeedback([In, Out] ref int Effect, [In, Out] ref bool DefaultCursors);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), DispId(0x610)]
        void OLESetData([MarshalAs(UnmanagedType.Interface), In, Out] ref DataObject Data, [In, Out] ref short DataFormat);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), DispId(0x611)]
        void OLECompleteDrag([In, Out] ref int Effect);
        /// <summary>
        /// Same in-out parameter list as the combo's OLEDragOver, including State.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), PreserveSig, DispId(0x612)]
        void OLEDragOver([In, Out, MarshalAs(UnmanagedType.Interface)] ref DataObject Data, [In, Out] ref int Effect, [In, Out] ref short Button, [In, Out] ref short Shift, [In, Out] ref float x, [In, Out] ref float y, [In, Out] ref short State);
        [PreserveSig, MethodImpl(MethodImplOptions.InternalCall), DispId(0x613)]
        void OLEDragDrop([In, Out, MarshalAs(UnmanagedType.Interface)] ref DataObject Data, [In, Out] ref int Effect, [In, Out] ref short Button, [In, Out] ref short Shift, [In, Out] ref float x, [In, Out] ref float y);
    }

    /// <summary>
    /// ComImport wrapper for the data object passed through the OLE drag events. It implements
    /// IVBDataObject and DataObject and, unlike the controls, declares no event source.
    /// </summary>
    [Guid("2334D2B2-713E-11CF-8AE5-00AA00C00905"), ComImport, ClassInterface((short) 0)]
    public class DataObjectClass : IVBDataObject, DataObject
    {
        [DispId(1), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Clear();
        /// <summary>
        /// The format is a short and the result is a VARIANT marshalled as object, so the caller
        /// casts it according to the format requested.
        /// </summary>
        [DispId(2), MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object GetData([In] short sFormat);
        /// <summary>
        /// Returns a bool for the given short format, using the same format numbering as GetData.
        /// </summary>
        [DispId(3), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool GetFormat([In] short sFormat);
        /// <summary>
        /// Both arguments are Optional VARIANTs, so vFormat is an object here rather than the short
        /// taken by GetData and GetFormat.
        /// </summary>
        [DispId(4), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SetData([MarshalAs(UnmanagedType.Struct), In, Optional] object vValue, [MarshalAs(UnmanagedType.Struct), In, Optional] object vFormat);
    }

    /// <summary>
    /// ComVisible(false) keeps these delegates out of COM; they exist only for managed handlers.
    /// Each one mirrors the method of the same name on the event interface with its prefix, and
    /// Change has no arguments.
    /// </summary>
    [ComVisible(false)]
    public delegate void DDBComboEvents_ChangeEventHandler();
    /// <summary>
    /// Takes the short Area that DDBComboEvents.Click supplies.
    /// </summary>
    [ComVisible(false)]
    public delegate void DDBComboEvents_ClickEventHandler(short Area);
    [ComVisible(false)]
    public delegate void DDBComboEvents_DblClickEventHandler(short Area);
    /// <summary>
    /// KeyCode is by reference, so a handler's assignment is returned to the control.
    /// </summary>
    [ComVisible(false)]
    public delegate void DDBComboEvents_KeyDownEventHandler(ref short KeyCode, short Shift);
    [ComVisible(false)]
    public delegate void DDBComboEvents_KeyPressEventHandler(ref short KeyAscii);
    [ComVisible(false)]
    public delegate void DDBComboEvents_KeyUpEventHandler(ref short KeyCode, short Shift);
    [ComVisible(false)]
    public delegate void DDBComboEvents_MouseDownEventHandler(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
    [ComVisible(false)]
    public delegate void DDBComboEvents_MouseMoveEventHandler(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
    [ComVisible(false)]
    public delegate void DDBComboEvents_MouseUpEventHandler(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
    /// <summary>
    /// Effect is in-out, so the handler can report a different final effect.
    /// </summary>
    [ComVisible(false)]
    public delegate void DDBComboEvents_OLECompleteDragEventHandler([In, Out] ref int Effect);
    [ComVisible(false)]
    public delegate void DDBComboEvents_OLEDragDropEventHandler([MarshalAs(UnmanagedType.Interface), In, Out] ref DataObject Data, [In, Out] ref int Effect, [In, Out] ref short Button, [In, Out] ref short Shift, [In, Out] ref float x, [In, Out] ref float y);
    /// <summary>
    /// Includes State, the argument that the OLEDragDrop delegate lacks.
    /// </summary>
    [ComVisible(false)]
    public delegate void DDBComboEvents_OLEDragOverEventHandler([MarshalAs(UnmanagedType.Interface), In, Out] ref DataObject Data, [In, Out] ref int Effect, [In, Out] ref short Button, [In, Out] ref short Shift, [In, Out] ref float x, [In, Out] ref float y, [In, Out] ref short State);
    [ComVisible(false)]
    public delegate void DDBComboEvents_OLEGiveFeedbackEventHandler([In, Out] ref int Effect, [In, Out] ref bool DefaultCursors);
    [ComVisible(false)]
    public delegate void DDBComboEvents_OLESetDataEventHandler([MarshalAs(UnmanagedType.Interface), In, Out] ref DataObject Data, [In, Out] ref short DataFormat);
    [ComVisible(false)]
    public delegate void DDBComboEvents_OLEStartDragEventHandler([MarshalAs(UnmanagedType.Interface), In, Out] ref DataObject Data, [In, Out] ref int AllowedEffects);
    /// <summary>
    /// Parameterless, matching DDBListEvents.Click, unlike the combo's Click delegate.
    /// </summary>
    [ComVisible(false)]
    public delegate void DDBListEvents_ClickEventHandler();
    [ComVisible(false)]
    public delegate void DDBListEvents_DblClickEventHandler();
    /// <summary>
    /// Same shape as the combo's KeyDown delegate: KeyCode by reference, Shift by value.
    /// </summary>
    [ComVisible(false)]
    public delegate void DDBListEvents_KeyDownEventHandler(ref short KeyCode, short Shift);
    [ComVisible(false)]
    public delegate void DDBListEvents_KeyPressEventHandler(ref short KeyAscii);
    [ComVisible(false)]
    public delegate void DDBListEvents_KeyUpEventHandler(ref short KeyCode, short Shift);
    [ComVisible(false)]
    public delegate void DDBListEvents_MouseDownEventHandler(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
    [ComVisible(false)]
    public delegate void DDBListEvents_MouseMoveEventHandler(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
    [ComVisible(false)]
    public delegate void DDBListEvents_MouseUpEventHandler(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
    [ComVisible(false)]
    public delegate void DDBListEvents_OLECompleteDragEventHandler([In, Out] ref int Effect);
    [ComVisible(false)]
    public delegate void DDBListEvents_OLEDragDropEventHandler([MarshalAs(UnmanagedType.Interface), In, Out] ref DataObject Data, [In, Out] ref int Effect, [In, Out] ref short Button, [In, Out] ref short Shift, [In, Out] ref float x, [In, Out] ref float y);
    /// <summary>
    /// All seven arguments are in-out references, copied back after the handler runs.
    /// </summary>
    [ComVisible(false)]
    public delegate void DDBListEvents_OLEDragOverEventHandler([MarshalAs(UnmanagedType.Interface), In, Out] ref DataObject Data, [In, Out] ref int Effect, [In, Out] ref short Button, [In, Out] ref short Shift, [In, Out] ref float x, [In, Out] ref float y, [In, Out] ref short State);
    [ComVisible(false)]
    public delegate void DDBListEvents_OLEGiveFeedbackEventHandler([In, Out] ref int Effect, [In, Out] ref bool DefaultCursors);
    [ComVisible(false)]
    public delegate void DDBListEvents_OLESetDataEventHandler([In, Out, MarshalAs(UnmanagedType.Interface)] ref DataObject Data, [In, Out] ref short DataFormat);
    /// <summary>
    /// Data and AllowedEffects are by reference, as in DDBListEvents.OLEStartDrag.
    /// </summary>
    [ComVisible(false)]
    public delegate void DDBListEvents_OLEStartDragEventHandler([MarshalAs(UnmanagedType.Interface), In, Out] ref DataObject Data, [In, Out] ref int AllowedEffects);
}
