// STAND-IN: not Microsoft's DBList and DBCombo ActiveX controls, which can't be had here. Plain
// replacements carrying the controls' CLSIDs, so that AxDBList and AxDBCombo create them where COM
// is missing: they keep what is set on them, take ReFill and Refresh, and raise an event to the
// sink connected to them when one of their event methods is called.
using System.Runtime.InteropServices;

namespace MSDBCtls.StandIn
{
    /// <summary>
    /// What the list and the combo stand-ins share: they keep what is set on them and count
    /// ReFill and Refresh.
    /// </summary>
    public abstract class DataBoundControl
    {
        public string defText { get; set; }
        public bool Locked { get; set; }
        public string BoundText { get; set; }
        public MSDBCtls.IRowCursor RowSource { get; set; }
        public string BoundColumn { get; set; }
        public MSDBCtls.MousePointerConstants MousePointer { get; set; }
        public stdole.IPictureDisp MouseIcon { get; set; }
        public bool IntegralHeight { get; set; }
        public MSDBCtls.MatchEntryConstants MatchEntry { get; set; }
        public object SelectedItem { get; internal set; }
        /// <summary>
        /// Nothing in this file sets VisibleCount, MatchedWithList, Hwnd or SelectedItem, so they
        /// keep 0, false and null. Microsoft's control works them out from its list and its window.
        /// </summary>
        public short VisibleCount { get; internal set; }
        public string Text { get; set; }
        public string ListField { get; set; }
        public stdole.IFontDisp Font { get; set; }
        public bool Enabled { get; set; }
        public uint BackColor { get; set; }
        public uint ForeColor { get; set; }
        public bool MatchedWithList { get; internal set; }
        public MSDBCtls.AppearanceConstants Appearance { get; set; }
        public bool RightToLeft { get; set; }
        public int Hwnd { get; internal set; }
        public MSDBCtls.OLEDragConstants OLEDragMode { get; set; }
        public MSDBCtls.OLEDropConstants OLEDropMode { get; set; }
        public short CacheUp { get; set; }
        public short CacheDown { get; set; }
        public bool SmoothScroll { get; set; }

        public int ReFills { get; private set; }
        public int Refreshes { get; private set; }

        public void ReFill() { ReFills++; }
        public void Refresh() { Refreshes++; }
        /// <summary>
        /// This always gives null here, whatever the index, while Microsoft's control gives the
        /// bookmark of the visible item at that index.
        /// </summary>
        public object get_VisibleItems(short nIndex) { return null; }
        /// <summary>
        /// This does nothing here, where the ActiveX control shows its About dialog.
        /// </summary>
        public void AboutBox() { }
        public void OLEDrag() { }
        public void let_MouseIcon(stdole.IPictureDisp ppMouseIconDisp) { MouseIcon = ppMouseIconDisp; }
    }

    /// <summary>
    /// Stand-in for the list control: keeps what is set on it and counts ReFill and Refresh;
    /// calling one of its list event methods (DDBListEvents) raises that event to what is
    /// connected.
    /// </summary>
    [Guid("02A69B00-081B-101B-8933-08002B2F4F5A")]
    [ClassInterface(ClassInterfaceType.None)]
    public class DBList : DataBoundControl, MSDBCtls.DBList, MSDBCtls.DDBListEvents
    {
        public event MSDBCtls.DDBListEvents_ClickEventHandler Click;
        public event MSDBCtls.DDBListEvents_DblClickEventHandler DblClick;
        public event MSDBCtls.DDBListEvents_KeyDownEventHandler KeyDown;
        public event MSDBCtls.DDBListEvents_KeyPressEventHandler KeyPress;
        public event MSDBCtls.DDBListEvents_KeyUpEventHandler KeyUp;
        public event MSDBCtls.DDBListEvents_MouseDownEventHandler MouseDown;
        public event MSDBCtls.DDBListEvents_MouseMoveEventHandler MouseMove;
        public event MSDBCtls.DDBListEvents_MouseUpEventHandler MouseUp;
        public event MSDBCtls.DDBListEvents_OLEStartDragEventHandler OLEStartDrag;
        public event MSDBCtls.DDBListEvents_OLEGiveFeedbackEventHandler OLEGiveFeedback;
        public event MSDBCtls.DDBListEvents_OLESetDataEventHandler OLESetData;
        public event MSDBCtls.DDBListEvents_OLECompleteDragEventHandler OLECompleteDrag;
        public event MSDBCtls.DDBListEvents_OLEDragOverEventHandler OLEDragOver;
        public event MSDBCtls.DDBListEvents_OLEDragDropEventHandler OLEDragDrop;

        /// <summary>
        /// These events reach their handlers only when a caller invokes the interface method, as
        /// the example program does. Nothing here raises them from mouse or keyboard input, as the
        /// real control does.
        /// </summary>
        void MSDBCtls.DDBListEvents.Click() { if (Click != null) Click(); }
        void MSDBCtls.DDBListEvents.DblClick() { if (DblClick != null) DblClick(); }
        void MSDBCtls.DDBListEvents.KeyDown(ref short KeyCode, short Shift) { if (KeyDown != null) KeyDown(ref KeyCode, Shift); }
        void MSDBCtls.DDBListEvents.KeyPress(ref short KeyAscii) { if (KeyPress != null) KeyPress(ref KeyAscii); }
        void MSDBCtls.DDBListEvents.KeyUp(ref short KeyCode, short Shift) { if (KeyUp != null) KeyUp(ref KeyCode, Shift); }
        void MSDBCtls.DDBListEvents.MouseDown(short Button, short Shift, int x, int y) { if (MouseDown != null) MouseDown(Button, Shift, x, y); }
        void MSDBCtls.DDBListEvents.MouseMove(short Button, short Shift, int x, int y) { if (MouseMove != null) MouseMove(Button, Shift, x, y); }
        void MSDBCtls.DDBListEvents.MouseUp(short Button, short Shift, int x, int y) { if (MouseUp != null) MouseUp(Button, Shift, x, y); }
        void MSDBCtls.DDBListEvents.OLEStartDrag(ref MSDBCtls.DataObject Data, ref int AllowedEffects) { if (OLEStartDrag != null) OLEStartDrag(ref Data, ref AllowedEffects); }
        void MSDBCtls.DDBListEvents.OLEGiveFeedback(ref int Effect, ref bool DefaultCursors) { if (OLEGiveFeedback != null) OLEGiveFeedback(ref Effect, ref DefaultCursors); }
        void MSDBCtls.DDBListEvents.OLESetData(ref MSDBCtls.DataObject Data, ref short DataFormat) { if (OLESetData != null) OLESetData(ref Data, ref DataFormat); }
        void MSDBCtls.DDBListEvents.OLECompleteDrag(ref int Effect) { if (OLECompleteDrag != null) OLECompleteDrag(ref Effect); }
        void MSDBCtls.DDBListEvents.OLEDragOver(ref MSDBCtls.DataObject Data, ref int Effect, ref short Button, ref short Shift, ref float x, ref float y, ref short State) { if (OLEDragOver != null) OLEDragOver(ref Data, ref Effect, ref Button, ref Shift, ref x, ref y, ref State); }
        void MSDBCtls.DDBListEvents.OLEDragDrop(ref MSDBCtls.DataObject Data, ref int Effect, ref short Button, ref short Shift, ref float x, ref float y) { if (OLEDragDrop != null) OLEDragDrop(ref Data, ref Effect, ref Button, ref Shift, ref x, ref y); }
    }

    /// <summary>
    /// Stand-in for the combo control: keeps what is set on it and counts ReFill and Refresh;
    /// calling one of its combo event methods (DDBComboEvents) raises that event to what is
    /// connected.
    /// </summary>
    [Guid("FAEEE760-117E-101B-8933-08002B2F4F5A")]
    [ClassInterface(ClassInterfaceType.None)]
    public class DBCombo : DataBoundControl, MSDBCtls.DBCombo, MSDBCtls.DDBComboEvents
    {
        public MSDBCtls.StyleConstants Style { get; set; }
        public int SelStart { get; set; }
        public int SelLength { get; set; }
        /// <summary>
        /// SelText, SelStart and SelLength are only stored. Setting SelText does not replace the
        /// selected part of Text, and none of them is kept within the length of Text, as they are
        /// in the real combo box.
        /// </summary>
        public string SelText { get; set; }

        public event MSDBCtls.DDBComboEvents_ClickEventHandler Click;
        public event MSDBCtls.DDBComboEvents_DblClickEventHandler DblClick;
        public event MSDBCtls.DDBComboEvents_KeyDownEventHandler KeyDown;
        public event MSDBCtls.DDBComboEvents_KeyPressEventHandler KeyPress;
        public event MSDBCtls.DDBComboEvents_KeyUpEventHandler KeyUp;
        public event MSDBCtls.DDBComboEvents_MouseDownEventHandler MouseDown;
        public event MSDBCtls.DDBComboEvents_MouseMoveEventHandler MouseMove;
        public event MSDBCtls.DDBComboEvents_MouseUpEventHandler MouseUp;
        public event MSDBCtls.DDBComboEvents_ChangeEventHandler Change;
        public event MSDBCtls.DDBComboEvents_OLEStartDragEventHandler OLEStartDrag;
        public event MSDBCtls.DDBComboEvents_OLEGiveFeedbackEventHandler OLEGiveFeedback;
        public event MSDBCtls.DDBComboEvents_OLESetDataEventHandler OLESetData;
        public event MSDBCtls.DDBComboEvents_OLECompleteDragEventHandler OLECompleteDrag;
        public event MSDBCtls.DDBComboEvents_OLEDragOverEventHandler OLEDragOver;
        public event MSDBCtls.DDBComboEvents_OLEDragDropEventHandler OLEDragDrop;

        void MSDBCtls.DDBComboEvents.Click(short Area) { if (Click != null) Click(Area); }
        void MSDBCtls.DDBComboEvents.DblClick(short Area) { if (DblClick != null) DblClick(Area); }
        void MSDBCtls.DDBComboEvents.KeyDown(ref short KeyCode, short Shift) { if (KeyDown != null) KeyDown(ref KeyCode, Shift); }
        void MSDBCtls.DDBComboEvents.KeyPress(ref short KeyAscii) { if (KeyPress != null) KeyPress(ref KeyAscii); }
        void MSDBCtls.DDBComboEvents.KeyUp(ref short KeyCode, short Shift) { if (KeyUp != null) KeyUp(ref KeyCode, Shift); }
        void MSDBCtls.DDBComboEvents.MouseDown(short Button, short Shift, int x, int y) { if (MouseDown != null) MouseDown(Button, Shift, x, y); }
        void MSDBCtls.DDBComboEvents.MouseMove(short Button, short Shift, int x, int y) { if (MouseMove != null) MouseMove(Button, Shift, x, y); }
        void MSDBCtls.DDBComboEvents.MouseUp(short Button, short Shift, int x, int y) { if (MouseUp != null) MouseUp(Button, Shift, x, y); }
        void MSDBCtls.DDBComboEvents.Change() { if (Change != null) Change(); }
        void MSDBCtls.DDBComboEvents.OLEStartDrag(ref MSDBCtls.DataObject Data, ref int AllowedEffects) { if (OLEStartDrag != null) OLEStartDrag(ref Data, ref AllowedEffects); }
        void MSDBCtls.DDBComboEvents.OLEGiveFeedback(ref int Effect, ref bool DefaultCursors) { if (OLEGiveFeedback != null) OLEGiveFeedback(ref Effect, ref DefaultCursors); }
        void MSDBCtls.DDBComboEvents.OLESetData(ref MSDBCtls.DataObject Data, ref short DataFormat) { if (OLESetData != null) OLESetData(ref Data, ref DataFormat); }
        void MSDBCtls.DDBComboEvents.OLECompleteDrag(ref int Effect) { if (OLECompleteDrag != null) OLECompleteDrag(ref Effect); }
        void MSDBCtls.DDBComboEvents.OLEDragOver(ref MSDBCtls.DataObject Data, ref int Effect, ref short Button, ref short Shift, ref float x, ref float y, ref short State) { if (OLEDragOver != null) OLEDragOver(ref Data, ref Effect, ref Button, ref Shift, ref x, ref y, ref State); }
        void MSDBCtls.DDBComboEvents.OLEDragDrop(ref MSDBCtls.DataObject Data, ref int Effect, ref short Button, ref short Shift, ref float x, ref float y) { if (OLEDragDrop != null) OLEDragDrop(ref Data, ref Effect, ref Button, ref Shift, ref x, ref y); }
    }
}
