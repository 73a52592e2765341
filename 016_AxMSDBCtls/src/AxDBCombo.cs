/*
 * Hosts a COM data-bound combo control inside Windows Forms by deriving from AxHost. Nearly every
 * property and method forwards to the COM interface held in ocx, and throws
 * InvalidActiveXStateException while ocx is null; the overridden BackColor, ForeColor, Font,
 * Enabled and RightToLeft instead fall back to the inherited AxHost values. AxHost fills ocx
 * through AttachInterfaces and routes control events through CreateSink, which connects an
 * AxDBComboEventMulticaster; DetachSink later disconnects it. The multicaster calls the internal
 * Raise methods, and these invoke the delegates that the public events add and remove. When the
 * base CreateHandle throws NotSupportedException, CreateHandle builds ocx and the multicaster
 * through ControlWithoutCom instead.
 */
#pragma warning disable 1591

namespace AxMSDBCtls {

    using System;
    using System.ComponentModel;
    using System.Drawing;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;

    /// <summary>
    /// This CLSID must stay identical to the string passed to the base constructor, because both
    /// identify the same COM class.
    /// </summary>
    [AxHost.ClsidAttribute("{faeee760-117e-101b-8933-08002b2f4f5a}")]
    [DesignTimeVisible(true)]
    [DefaultEvent("Change")]
    [DefaultProperty("defText")]
    public class AxDBCombo : AxHost {

        /// <summary>
        /// Stays null until AttachInterfaces casts the object from GetOcx or the CreateHandle
        /// fallback assigns it, so every guarded member throws until one of those has run.
        /// </summary>
        private MSDBCtls.IDBCombo ocx;
        /// <summary>
        /// Receives calls from the COM control and turns them into the Raise methods below;
        /// CreateSink replaces it with a new instance each time it runs.
        /// </summary>
        private AxDBComboEventMulticaster eventMulticaster;
        /// <summary>
        /// Set only by CreateSink, never on the CreateHandle fallback path; if it was never
        /// assigned, the call in DetachSink throws and the empty catch there absorbs it.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;

        /// <summary>
        /// Each field holds the delegate chain behind one public event and is null while nothing is
        /// subscribed, which is why each Raise method tests it before invoking.
        /// </summary>
        private DDBComboEvents_ClickEventHandler onClickEvent;
        private DDBComboEvents_DblClickEventHandler onDblClick;
        private DDBComboEvents_KeyDownEventHandler onKeyDownEvent;
        private DDBComboEvents_KeyPressEventHandler onKeyPressEvent;
        private DDBComboEvents_KeyUpEventHandler onKeyUpEvent;
        private DDBComboEvents_MouseDownEventHandler onMouseDownEvent;
        private DDBComboEvents_MouseMoveEventHandler onMouseMoveEvent;
        private DDBComboEvents_MouseUpEventHandler onMouseUpEvent;
        /// <summary>
        /// Typed as plain EventHandler, so the Change event carries an empty EventArgs rather than
        /// a control-specific argument class.
        /// </summary>
        private EventHandler onChange;
        private DDBComboEvents_OLEStartDragEventHandler onOLEStartDrag;
        private DDBComboEvents_OLEGiveFeedbackEventHandler onOLEGiveFeedback;
        private DDBComboEvents_OLESetDataEventHandler onOLESetData;
        private DDBComboEvents_OLECompleteDragEventHandler onOLECompleteDrag;
        private DDBComboEvents_OLEDragOverEventHandler onOLEDragOver;
        private DDBComboEvents_OLEDragDropEventHandler onOLEDragDrop;

        /// <summary>
        /// Registers AboutBox with AxHost, so the about box shown by the host goes through AboutBox
        /// and throws the same exception as any other guarded call while ocx is null.
        /// </summary>
        public AxDBCombo() : base("faeee760-117e-101b-8933-08002b2f4f5a") {
            SetAboutBoxDelegate(new AxHost.AboutBoxDelegate(AboutBox));
        }

        /// <summary>
        /// DispId 0 marks this as the COM default member, and DefaultProperty points at it as well.
        /// Like every guarded member, the getter and setter report PropertyGet or PropertySet in
        /// the exception, so callers can tell which access failed before the control existed.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        [DispId(0)]
        public virtual string defText {
            get {
                if (ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("defText", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.defText;
            }
            set {
                if (ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("defText", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.defText = value;
            }
        }

        /// <summary>
        /// Passes the string straight through; Hidden keeps the designer from writing it into
        /// generated code, so it has to be set at run time after the control is created.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1)]
        public virtual string ListField {
            get {
                if (ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("ListField", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ListField;
            }
            set {
                if (ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("ListField", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.ListField = value;
            }
        }

        /// <summary>
        /// The only member marked with BindableSupport.Default; the value read or written is
        /// whatever the COM control holds, with no conversion.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Bindable(BindableSupport.Default)]
        [DispId(2)]
        public virtual string BoundText {
            get {
                if (ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("BoundText", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.BoundText;
            }
            set {
                if (ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("BoundText", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.BoundText = value;
            }
        }

        /// <summary>
        /// Passed through unchanged, with no check that the named column exists in RowSource.
        /// </summary>
        [DispId(3)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string BoundColumn {
            get {
                if (ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("BoundColumn", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.BoundColumn;
            }
            set {
                if (ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("BoundColumn", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.BoundColumn = value;
            }
        }

        /// <summary>
        /// Uses the enumeration from the MSDBCtls interop assembly directly, so values travel to
        /// the COM control without any mapping.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(4)]
        public virtual MSDBCtls.StyleConstants Style {
            get {
                if (ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("Style", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Style;
            }
            set {
                if (ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("Style", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.Style = value;
            }
        }

        /// <summary>
        /// Another enum value from MSDBCtls, forwarded unchanged in both directions.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(5)]
        public virtual MSDBCtls.MousePointerConstants MousePointer {
            get {
                if (ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("MousePointer", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.MousePointer;
            }
            set {
                if (ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("MousePointer", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.MousePointer = value;
            }
        }

        /// <summary>
        /// Forwards the bool as is; nothing on the managed side enforces it.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(6)]
        public virtual bool Locked {
            get {
                if (ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("Locked", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Locked;
            }
            set {
                if (ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("Locked", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.Locked = value;
            }
        }

        /// <summary>
        /// Converts in both directions with AxHost helpers: the getter turns the COM picture into a
        /// managed Image, and the setter turns an Image back into an IPictureDisp.
        /// </summary>
        [ComAliasName("stdole.IPictureDisp")]
        [DispId(7)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual Image MouseIcon {
            get {
                if (ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("MouseIcon", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return AxHost.GetPictureFromIPicture(ocx.MouseIcon);
            }
            set {
                if (ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("MouseIcon", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // GetIPictureFromPicture returns object, so the cast to stdole.IPictureDisp is
                // needed to match the type of the COM property.
                ocx.MouseIcon = (stdole.IPictureDisp)AxHost.GetIPictureFromPicture(value);
            }
        }

        /// <summary>
        /// Forwarded bool with no managed logic.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(8)]
        public virtual bool IntegralHeight {
            get {
                if (ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("IntegralHeight", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.IntegralHeight;
            }
            set {
                if (ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("IntegralHeight", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.IntegralHeight = value;
            }
        }

        /// <summary>
        /// SelStart, SelLength and SelText are hidden from the property grid and from
        /// serialization, so they only make sense at run time on a live control.
        /// </summary>
        [DispId(9)]
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int SelStart {
            get {
                if (ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("SelStart", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.SelStart;
            }
            set {
                if (ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("SelStart", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.SelStart = value;
            }
        }

        /// <summary>
        /// Forwarded int; the managed side does not check it against SelStart or the text length.
        /// </summary>
        [Browsable(false)]
        [DispId(10)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int SelLength {
            get {
                if (ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("SelLength", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.SelLength;
            }
            set {
                if (ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("SelLength", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.SelLength = value;
            }
        }

        /// <summary>
        /// Forwarded string, read and written through the COM control.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(11)]
        public virtual string SelText {
            get {
                if (ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("SelText", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.SelText;
            }
            set {
                if (ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("SelText", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.SelText = value;
            }
        }

        /// <summary>
        /// MSDBCtls enumeration, forwarded unchanged.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(12)]
        public virtual MSDBCtls.MatchEntryConstants MatchEntry {
            get {
                if (ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("MatchEntry", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.MatchEntry;
            }
            set {
                if (ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("MatchEntry", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.MatchEntry = value;
            }
        }

        /// <summary>
        /// Read-only, with no setter; returns the COM object as an untyped object without
        /// unwrapping it.
        /// </summary>
        [DispId(13)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual object SelectedItem {
            get {
                if (ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("SelectedItem", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.SelectedItem;
            }
        }

        /// <summary>
        /// Read-only short taken straight from the COM control.
        /// </summary>
        [DispId(14)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short VisibleCount {
            get {
                if (ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("VisibleCount", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.VisibleCount;
            }
        }

        /// <summary>
        /// Reads and writes ocx.Text under the name CtlText; the inherited Text member of the
        /// Windows Forms control is not overridden, so the two are separate properties.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(15)]
        public virtual string CtlText {
            get {
                if (ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("CtlText", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Text;
            }
            set {
                if (ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("CtlText", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.Text = value;
            }
        }

        /// <summary>
        /// Marked bindable but not browsable, so RowSource is assigned in code with an IRowCursor
        /// that is handed directly to the COM control.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Bindable(BindableSupport.Yes)]
        [Browsable(false)]
        [DispId(16)]
        public virtual MSDBCtls.IRowCursor RowSource {
            get {
                if (ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("RowSource", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.RowSource;
            }
            set {
                if (ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("RowSource", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.RowSource = value;
            }
        }

        /// <summary>
        /// Unlike the guarded properties, this one never throws. The getter reads the COM value
        /// only when ocx exists and PropsValid() is true, and otherwise returns the base color.
        /// ComAliasName maps it to a 32-bit OLE color.
        /// </summary>
        [Browsable(true)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(-501)]
        [ComAliasName("System.UInt32")]
        public override Color BackColor {
            get {
                if (ocx != null && PropsValid()) {
                    return AxHost.GetColorFromOleColor(ocx.BackColor);
                }
                return base.BackColor;
            }
            set {
                // The base value is stored first, so a color set before the COM control exists is
                // kept by AxHost and the getter can still return it. The conversion to an OLE
                // color puts red in the low byte; for example, Color.Red becomes 0x000000FF, which
                // is 255.
                base.BackColor = value;
                if (ocx != null) {
                    ocx.BackColor = AxHost.GetOleColorFromColor(value);
                }
            }
        }

        /// <summary>
        /// Same fallback pattern as BackColor: the getter needs both a live ocx and PropsValid(),
        /// and the setter always updates the base value first.
        /// </summary>
        [Browsable(true)]
        [ComAliasName("System.UInt32")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(-513)]
        public override Color ForeColor {
            get {
                if (ocx != null && PropsValid()) {
                    return AxHost.GetColorFromOleColor(ocx.ForeColor);
                }
                return base.ForeColor;
            }
            set {
                base.ForeColor = value;
                if (ocx != null) {
                    ocx.ForeColor = AxHost.GetOleColorFromColor(value);
                }
            }
        }

        /// <summary>
        /// Converts between a managed Font and IFontDisp with AxHost helpers; the setter stores the
        /// base Font first and pushes it to COM only if ocx exists.
        /// </summary>
        [ComAliasName("stdole.IFontDisp")]
        [Bindable(BindableSupport.Yes)]
        [DispId(-512)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(true)]
        public override Font Font {
            get {
                if (ocx != null && PropsValid()) {
                    return AxHost.GetFontFromIFont(ocx.Font);
                }
                return base.Font;
            }
            set {
                base.Font = value;
                if (ocx != null) {
                    ocx.Font = (stdole.IFontDisp)AxHost.GetIFontFromFont(value);
                }
            }
        }

        /// <summary>
        /// The setter updates base.Enabled and, when present, the COM control, so the two agree
        /// after every set made while ocx exists.
        /// </summary>
        [Browsable(true)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(-514)]
        [Bindable(BindableSupport.Yes)]
        public override bool Enabled {
            get {
                if (ocx != null && PropsValid()) {
                    return ocx.Enabled;
                }
                return base.Enabled;
            }
            set {
                base.Enabled = value;
                if (ocx != null) {
                    ocx.Enabled = value;
                }
            }
        }

        /// <summary>
        /// Read-only bool reported by the COM control.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(19)]
        public virtual bool MatchedWithList {
            get {
                if (ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("MatchedWithList", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.MatchedWithList;
            }
        }

        /// <summary>
        /// MSDBCtls enumeration, forwarded unchanged.
        /// </summary>
        [DispId(20)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual MSDBCtls.AppearanceConstants Appearance {
            get {
                if (ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("Appearance", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Appearance;
            }
            set {
                if (ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("Appearance", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.Appearance = value;
            }
        }

        /// <summary>
        /// Read-only int taken from the COM control; it is a separate member from the Handle
        /// property inherited from Control.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(-515)]
        [ComAliasName("System.Int32")]
        public virtual int Hwnd {
            get {
                if (ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("Hwnd", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Hwnd;
            }
        }

        /// <summary>
        /// Overrides AxHost's bool RightToLeft with the same fallback and write-through pattern as
        /// BackColor.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(true)]
        [DispId(-611)]
        public override bool RightToLeft {
            get {
                if (ocx != null && PropsValid()) {
                    return ocx.RightToLeft;
                }
                return base.RightToLeft;
            }
            set {
                base.RightToLeft = value;
                if (ocx != null) {
                    ocx.RightToLeft = value;
                }
            }
        }

        /// <summary>
        /// The OLEDragMode and OLEDropMode enumerations are forwarded unchanged; the OLE drag
        /// events below report what happens under them.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1550)]
        public virtual MSDBCtls.OLEDragConstants OLEDragMode {
            get {
                if (ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("OLEDragMode", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.OLEDragMode;
            }
            set {
                if (ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("OLEDragMode", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.OLEDragMode = value;
            }
        }

        /// <summary>
        /// Forwarded enum, with the same guard as OLEDragMode.
        /// </summary>
        [DispId(1551)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual MSDBCtls.OLEDropConstants OLEDropMode {
            get {
                if (ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("OLEDropMode", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.OLEDropMode;
            }
            set {
                if (ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("OLEDropMode", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.OLEDropMode = value;
            }
        }

        /// <summary>
        /// CacheUp, CacheDown and SmoothScroll are hidden from the designer and forwarded without
        /// range checks, so out-of-range shorts reach the COM control as is.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(100)]
        [Browsable(false)]
        public virtual short CacheUp {
            get {
                if (ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("CacheUp", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CacheUp;
            }
            set {
                if (ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("CacheUp", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.CacheUp = value;
            }
        }

        /// <summary>
        /// Forwarded short, handled like CacheUp.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(101)]
        [Browsable(false)]
        public virtual short CacheDown {
            get {
                if (ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("CacheDown", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CacheDown;
            }
            set {
                if (ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("CacheDown", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.CacheDown = value;
            }
        }

        /// <summary>
        /// Forwarded bool, read and written at run time only.
        /// </summary>
        [Browsable(false)]
        [DispId(102)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool SmoothScroll {
            get {
                if (ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("SmoothScroll", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.SmoothScroll;
            }
            set {
                if (ocx == null) {
                    throw new AxHost.InvalidActiveXStateException("SmoothScroll", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.SmoothScroll = value;
            }
        }

        /// <summary>
        /// Synchronized add and remove lock on this instance, so subscribers added or removed
        /// concurrently are not lost. The Raise methods read the field without that lock. The Event
        /// suffix keeps ClickEvent separate from the Click event inherited from Control, and the
        /// two fire independently.
        /// </summary>
        public event DDBComboEvents_ClickEventHandler ClickEvent {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { onClickEvent += value; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { onClickEvent -= value; }
        }

        /// <summary>
        /// Not suffixed, because Control has no member named DblClick.
        /// </summary>
        public event DDBComboEvents_DblClickEventHandler DblClick {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { onDblClick += value; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { onDblClick -= value; }
        }

        /// <summary>
        /// Separate from the inherited KeyDown event. Handlers can change e.KeyCode, and the
        /// multicaster writes that value back to the COM control.
        /// </summary>
        public event DDBComboEvents_KeyDownEventHandler KeyDownEvent {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { onKeyDownEvent += value; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { onKeyDownEvent -= value; }
        }

        /// <summary>
        /// A handler may replace e.KeyAscii, and the multicaster copies it back into the ref
        /// parameter after all handlers have run.
        /// </summary>
        public event DDBComboEvents_KeyPressEventHandler KeyPressEvent {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { onKeyPressEvent += value; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { onKeyPressEvent -= value; }
        }

        /// <summary>
        /// As with KeyDownEvent, a changed e.KeyCode is returned to the COM control.
        /// </summary>
        public event DDBComboEvents_KeyUpEventHandler KeyUpEvent {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { onKeyUpEvent += value; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { onKeyUpEvent -= value; }
        }

        /// <summary>
        /// The mouse events only report values; their argument classes have no setters, so nothing
        /// flows back to the control.
        /// </summary>
        public event DDBComboEvents_MouseDownEventHandler MouseDownEvent {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { onMouseDownEvent += value; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { onMouseDownEvent -= value; }
        }

        /// <summary>
        /// Report-only, like MouseDownEvent.
        /// </summary>
        public event DDBComboEvents_MouseMoveEventHandler MouseMoveEvent {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { onMouseMoveEvent += value; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { onMouseMoveEvent -= value; }
        }

        /// <summary>
        /// Report-only, like MouseDownEvent.
        /// </summary>
        public event DDBComboEvents_MouseUpEventHandler MouseUpEvent {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { onMouseUpEvent += value; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { onMouseUpEvent -= value; }
        }

        /// <summary>
        /// The class's DefaultEvent; handlers receive an empty EventArgs with the control as
        /// sender.
        /// </summary>
        public event EventHandler Change {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { onChange += value; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { onChange -= value; }
        }

        /// <summary>
        /// Handlers may replace e.Data and e.AllowedEffects; the multicaster casts Data back to
        /// MSDBCtls.DataObject, so a replacement of any other type fails that cast.
        /// </summary>
        public event DDBComboEvents_OLEStartDragEventHandler OLEStartDrag {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { onOLEStartDrag += value; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { onOLEStartDrag -= value; }
        }

        /// <summary>
        /// Both e.Effect and e.DefaultCursors are copied back after the handlers run.
        /// </summary>
        public event DDBComboEvents_OLEGiveFeedbackEventHandler OLEGiveFeedback {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { onOLEGiveFeedback += value; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { onOLEGiveFeedback -= value; }
        }

        /// <summary>
        /// e.DataFormat is an int in the argument class but is narrowed to short on the way back,
        /// so values outside the short range wrap.
        /// </summary>
        public event DDBComboEvents_OLESetDataEventHandler OLESetData {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { onOLESetData += value; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { onOLESetData -= value; }
        }

        /// <summary>
        /// A changed e.Effect is returned to the COM control.
        /// </summary>
        public event DDBComboEvents_OLECompleteDragEventHandler OLECompleteDrag {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { onOLECompleteDrag += value; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { onOLECompleteDrag -= value; }
        }

        /// <summary>
        /// Data is read-only here. Effect, Button, Shift, X, Y and State are copied back, with
        /// Button, Shift and State narrowed from int to short.
        /// </summary>
        public event DDBComboEvents_OLEDragOverEventHandler OLEDragOver {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { onOLEDragOver += value; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { onOLEDragOver -= value; }
        }

        /// <summary>
        /// Unlike OLEDragOver, Data is writable and copied back, while there is no State.
        /// </summary>
        public event DDBComboEvents_OLEDragDropEventHandler OLEDragDrop {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add { onOLEDragDrop += value; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove { onOLEDragDrop -= value; }
        }

        /// <summary>
        /// Methods use MethodInvoke as the invoke kind in the exception and otherwise forward the
        /// call directly.
        /// </summary>
        public virtual void ReFill() {
            if (ocx == null) {
                throw new AxHost.InvalidActiveXStateException("ReFill", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.ReFill();
        }

        /// <summary>
        /// Exposes the indexed COM property as a method taking a short index and returning an
        /// untyped object; the index is not range-checked here.
        /// </summary>
        public virtual object get_VisibleItems(short nIndex) {
            if (ocx == null) {
                throw new AxHost.InvalidActiveXStateException("get_VisibleItems", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.get_VisibleItems(nIndex);
        }

        /// <summary>
        /// Also reached through the delegate registered in the constructor.
        /// </summary>
        public virtual void AboutBox() {
            if (ocx == null) {
                throw new AxHost.InvalidActiveXStateException("AboutBox", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.AboutBox();
        }

        /// <summary>
        /// Declared virtual without override, so it hides Control.Refresh: a call through a Control
        /// reference runs the inherited Refresh, not this forwarding method.
        /// </summary>
        public virtual void Refresh() {
            if (ocx == null) {
                throw new AxHost.InvalidActiveXStateException("Refresh", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.Refresh();
        }

        /// <summary>
        /// Forwards the request to the COM control, which then raises the OLE drag events above.
        /// </summary>
        public virtual void OLEDrag() {
            if (ocx == null) {
                throw new AxHost.InvalidActiveXStateException("OLEDrag", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.OLEDrag();
        }

        /// <summary>
        /// Where AxHost cannot create the ActiveX control (no COM), the stand-in carrying this
        /// CLSID is created instead and its events connected to the multicaster; the host then has
        /// no window of its own.
        /// </summary>
        protected override void CreateHandle() {
            // Only NotSupportedException is caught; any other exception from base.CreateHandle
            // propagates to the caller.
            try {
                base.CreateHandle();
            }
            catch (NotSupportedException) {
                // The null test keeps a repeated CreateHandle after the fallback from creating a
                // second object and connecting a second multicaster.
                if (ocx == null) {
                    ocx = (MSDBCtls.IDBCombo)ControlWithoutCom.Create(typeof(AxDBCombo));
                    eventMulticaster = new AxDBComboEventMulticaster(this);
                    // Connects with the DDBComboEvents_Event type rather than the DDBComboEvents
                    // interface used by CreateSink, and it does not assign cookie.
                    ControlWithoutCom.Connect(ocx, typeof(MSDBCtls.DDBComboEvents_Event), eventMulticaster);
                }
            }
        }

        /// <summary>
        /// Relies on ocx already being set, because the connection point is taken from it. Any
        /// exception is swallowed, leaving the events unrouted and cookie unchanged while the fresh
        /// multicaster stays assigned.
        /// </summary>
        protected override void CreateSink() {
            try {
                eventMulticaster = new AxDBComboEventMulticaster(this);
                cookie = new AxHost.ConnectionPointCookie(ocx, eventMulticaster, typeof(MSDBCtls.DDBComboEvents));
            }
            catch (Exception) {
            }
        }

        /// <summary>
        /// Any failure during disconnection, including a cookie that was never set, is swallowed,
        /// so teardown continues.
        /// </summary>
        protected override void DetachSink() {
            try {
                cookie.Disconnect();
            }
            catch (Exception) {
            }
        }

        /// <summary>
        /// If the object from GetOcx is not an IDBCombo, the failed cast is swallowed and ocx keeps
        /// its previous value, so the guarded members go on throwing InvalidActiveXStateException.
        /// </summary>
        protected override void AttachInterfaces() {
            try {
                ocx = (MSDBCtls.IDBCombo)GetOcx();
            }
            catch (Exception) {
            }
        }

        /// <summary>
        /// Called by the multicaster with the control as sender. Handlers run synchronously on the
        /// caller's thread, so any changes they make to e are visible to the multicaster as soon as
        /// this returns.
        /// </summary>
        internal void RaiseOnClickEvent(object sender, DDBComboEvents_ClickEvent e) {
            if (onClickEvent != null) {
                onClickEvent(sender, e);
            }
        }

        /// <summary>
        /// Invoked only when at least one handler is subscribed.
        /// </summary>
        internal void RaiseOnDblClick(object sender, DDBComboEvents_DblClickEvent e) {
            if (onDblClick != null) {
                onDblClick(sender, e);
            }
        }

        /// <summary>
        /// Handlers run before the multicaster reads e.KeyCode back.
        /// </summary>
        internal void RaiseOnKeyDownEvent(object sender, DDBComboEvents_KeyDownEvent e) {
            if (onKeyDownEvent != null) {
                onKeyDownEvent(sender, e);
            }
        }

        /// <summary>
        /// Handlers run before e.KeyAscii is read back.
        /// </summary>
        internal void RaiseOnKeyPressEvent(object sender, DDBComboEvents_KeyPressEvent e) {
            if (onKeyPressEvent != null) {
                onKeyPressEvent(sender, e);
            }
        }

        /// <summary>
        /// Same ordering as the KeyDown raise.
        /// </summary>
        internal void RaiseOnKeyUpEvent(object sender, DDBComboEvents_KeyUpEvent e) {
            if (onKeyUpEvent != null) {
                onKeyUpEvent(sender, e);
            }
        }

        /// <summary>
        /// Values pass one way only, from the control to the handlers.
        /// </summary>
        internal void RaiseOnMouseDownEvent(object sender, DDBComboEvents_MouseDownEvent e) {
            if (onMouseDownEvent != null) {
                onMouseDownEvent(sender, e);
            }
        }

        /// <summary>
        /// One-way, like the MouseDown raise.
        /// </summary>
        internal void RaiseOnMouseMoveEvent(object sender, DDBComboEvents_MouseMoveEvent e) {
            if (onMouseMoveEvent != null) {
                onMouseMoveEvent(sender, e);
            }
        }

        /// <summary>
        /// One-way, like the MouseDown raise.
        /// </summary>
        internal void RaiseOnMouseUpEvent(object sender, DDBComboEvents_MouseUpEvent e) {
            if (onMouseUpEvent != null) {
                onMouseUpEvent(sender, e);
            }
        }

        /// <summary>
        /// With no subscribers, the empty EventArgs built by the multicaster is simply discarded.
        /// </summary>
        internal void RaiseOnChange(object sender, EventArgs e) {
            if (onChange != null) {
                onChange(sender, e);
            }
        }

        /// <summary>
        /// Handlers must finish before Data and AllowedEffects are copied back.
        /// </summary>
        internal void RaiseOnOLEStartDrag(object sender, DDBComboEvents_OLEStartDragEvent e) {
            if (onOLEStartDrag != null) {
                onOLEStartDrag(sender, e);
            }
        }

        /// <summary>
        /// Handlers run before Effect and DefaultCursors are read back.
        /// </summary>
        internal void RaiseOnOLEGiveFeedback(object sender, DDBComboEvents_OLEGiveFeedbackEvent e) {
            if (onOLEGiveFeedback != null) {
                onOLEGiveFeedback(sender, e);
            }
        }

        /// <summary>
        /// Handlers run before Data and DataFormat are read back.
        /// </summary>
        internal void RaiseOnOLESetData(object sender, DDBComboEvents_OLESetDataEvent e) {
            if (onOLESetData != null) {
                onOLESetData(sender, e);
            }
        }

        /// <summary>
        /// Handlers run before Effect is read back.
        /// </summary>
        internal void RaiseOnOLECompleteDrag(object sender, DDBComboEvents_OLECompleteDragEvent e) {
            if (onOLECompleteDrag != null) {
                onOLECompleteDrag(sender, e);
            }
        }

        /// <summary>
        /// Handlers run before the six writable values are read back.
        /// </summary>
        internal void RaiseOnOLEDragOver(object sender, DDBComboEvents_OLEDragOverEvent e) {
            if (onOLEDragOver != null) {
                onOLEDragOver(sender, e);
            }
        }

        /// <summary>
        /// The last raise method; handlers run before Data and the pointer values are returned to
        /// the COM control.
        /// </summary>
        internal void RaiseOnOLEDragDrop(object sender, DDBComboEvents_OLEDragDropEvent e) {
            if (onOLEDragDrop != null) {
                onOLEDragDrop(sender, e);
            }
        }
    }
}

#pragma warning restore 1591
