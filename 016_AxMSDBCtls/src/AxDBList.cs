/*
 * Wraps a COM list control for Windows Forms by deriving from AxHost and forwarding each property
 * and method to the interface held in ocx. AxHost drives the order of setup: AttachInterfaces
 * fetches ocx, CreateSink connects an AxDBListEventMulticaster to the control's DDBListEvents
 * source, and DetachSink drops that connection again. If base handle creation throws
 * NotSupportedException, CreateHandle builds the object through ControlWithoutCom and connects the
 * multicaster there instead. The internal RaiseOn methods each fire one of the public events
 * declared here. The three small classes at the end carry key arguments for those events.
 */
namespace AxMSDBCtls
{
    using System;
    using System.Drawing;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;
    using System.Windows.Forms.Design;
    using System.ComponentModel;
		
		/// <summary>
		/// The GUID in ClsidAttribute is the same one passed to the base constructor, so if one
		/// changes the other has to change with it.
		/// </summary>
		[System.ComponentModel.DesignTimeVisible(true),System.ComponentModel.DefaultProperty("defText"),System.Windows.Forms.AxHost.ClsidAttribute("{02a69b00-081b-101b-8933-08002b2f4f5a}")]
	public class AxDBList : System.Windows.Forms.AxHost
	{
		/// <summary>
		/// Interface of the live control, null until AttachInterfaces succeeds or the CreateHandle
		/// fallback assigns it; every non-override member below throws InvalidActiveXStateException
		/// while it is null.
		/// </summary>
		private MSDBCtls.IDBList ocx = null;
		/// <summary>
		/// Receives the control's events; it is built either in CreateSink or in the CreateHandle
		/// fallback, and each time it is handed this control.
		/// </summary>
		private AxDBListEventMulticaster eventMulticaster;
		/// <summary>
		/// Connection to the control's event source, set only by CreateSink and released by
		/// DetachSink; the CreateHandle fallback never assigns it.
		/// </summary>
		private System.Windows.Forms.AxHost.ConnectionPointCookie cookie;
		
		/// <summary>
		/// Hands the class id to AxHost, which uses it to create the control; registering AboutBox
		/// lets AxHost offer the about box, which throws until ocx is attached.
		/// </summary>
		public AxDBList() :
				base("02a69b00-081b-101b-8933-08002b2f4f5a")
		{
			SetAboutBoxDelegate(new AboutBoxDelegate(AboutBox));
		}
		
		/// <summary>
		/// Like every plain pass-through property here, each accessor refuses to run before the
		/// control is attached and names the property and whether a get or set failed; nothing is
		/// stored in the wrapper, so each read goes to the control.
		/// </summary>
		[DispId(0), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(false)]
		public virtual string defText {
			get {
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("defText", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.defText;
			}
			set  {
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("defText", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.defText = value;
			}
		}
		
		[DispId(1), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool Locked {
			get {
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("Locked", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.Locked;
			}
			set  {
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("Locked", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.Locked = value;
			}
		}
		
		[DispId(2), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Bindable(BindableSupport.Default)]
		public virtual string BoundText {
			get {
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("BoundText", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.BoundText;
			}
			set  {
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("BoundText", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.BoundText = value;
			}
		}
		
		/// <summary>
		/// Hidden from the property grid but marked bindable; the control's IRowCursor is returned
		/// and set as is, with no conversion.
		/// </summary>
		[DispId(3), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Bindable(BindableSupport.Yes), Browsable(false)]
		public virtual MSDBCtls.IRowCursor RowSource {
			get {
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("RowSource", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.RowSource;
			}
			set  {
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("RowSource", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.RowSource = value;
			}
		}
		
		[DispId(4), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual string BoundColumn {
			get {
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("BoundColumn", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.BoundColumn;
			}
			set  {
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("BoundColumn", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.BoundColumn = value;
			}
		}
		
		[DispId(5), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual MSDBCtls.MousePointerConstants MousePointer {
			get {
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("MousePointer", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.MousePointer;
			}
			set  {
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("MousePointer", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.MousePointer = value;
			}
		}
		
		/// <summary>
		/// Converted through AxHost's picture helpers in both directions: an IPictureDisp from the
		/// control becomes an Image on read, and a set Image becomes an IPictureDisp before it
		/// reaches the control.
		/// </summary>
		[DispId(6), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), ComAliasName("stdole.IPictureDisp")]
		public virtual System.Drawing.Image MouseIcon {
			get {
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("MouseIcon", AxHost.ActiveXInvokeKind.PropertyGet);
				return (System.Drawing.Image)GetPictureFromIPicture(ocx.MouseIcon);
			}
			set  {
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("MouseIcon", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.MouseIcon = (stdole.IPictureDisp)GetIPictureFromPicture(value);
			}
		}
		
		[DispId(7), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool IntegralHeight {
			get {
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("IntegralHeight", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.IntegralHeight;
			}
			set  {
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("IntegralHeight", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.IntegralHeight = value;
			}
		}
		
		[DispId(8), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual MSDBCtls.MatchEntryConstants MatchEntry {
			get {
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("MatchEntry", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.MatchEntry;
			}
			set  {
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("MatchEntry", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.MatchEntry = value;
			}
		}
		
		[DispId(9), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual object SelectedItem {
			get {
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("SelectedItem", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.SelectedItem;
			}
		}
		
		[DispId(10), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual short VisibleCount {
			get {
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("VisibleCount", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.VisibleCount;
			}
		}
		
		/// <summary>
		/// Forwards to the control's own Text member under a separate name, leaving the inherited
		/// Text property untouched by this class.
		/// </summary>
		[DispId(11), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual string CtlText {
			get {
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("CtlText", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.Text;
			}
			set  {
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("CtlText", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.Text = value;
			}
		}
		
		[DispId(12), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual string ListField {
			get {
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("ListField", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.ListField;
			}
			set  {
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("ListField", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.ListField = value;
			}
		}
			
		[DispId(-512), Bindable(BindableSupport.Yes), ComAliasName("stdole.IFontDisp"), Browsable(true), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public override System.Drawing.Font Font {
			get {
				if (ocx != null && PropsValid()) {
					return (System.Drawing.Font)GetFontFromIFont(ocx.Font);
				}
				return base.Font;
			}
			// The setter stores the value in base first and forwards it to the control only when
			// ocx exists, so a value set before attachment is still kept by the base control.
			set  {
				base.Font = value;
				if (ocx != null) {
					ocx.Font = (stdole.IFontDisp)GetIFontFromFont(value);
				}
			}
		}

		
		[DispId(-514), Bindable(BindableSupport.Yes), Browsable(true), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public override bool Enabled {
			get {
				if (ocx != null && PropsValid()) {
					return ocx.Enabled;
				}
				return base.Enabled;
			}
			set  {
				base.Enabled = value;
				if (ocx != null) {
					ocx.Enabled = value;
				}
			}
		}

		
		[ComAliasName("System.UInt32"), DispId(-501), Browsable(true), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public override System.Drawing.Color BackColor {
			get {
				if (ocx != null && PropsValid()) {
					return (System.Drawing.Color)GetColorFromOleColor(ocx.BackColor);
				}
				return base.BackColor;
			}
			set  {
				base.BackColor = value;
				if (ocx != null) {
					ocx.BackColor = (uint)GetOleColorFromColor(value);
				}
			}
		}
		
		[DispId(-513), ComAliasName("System.UInt32"), Browsable(true), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public override System.Drawing.Color ForeColor {
			get {
				if (ocx != null && PropsValid()) {
					return (System.Drawing.Color)GetColorFromOleColor(ocx.ForeColor);
				}
				return base.ForeColor;
			}
			set  {
				base.ForeColor = value;
				if (ocx != null) {
					ocx.ForeColor = (uint)GetOleColorFromColor(value);
				}
			}
		}

		
		[DispId(15), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual bool MatchedWithList {
			get {
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("MatchedWithList", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.MatchedWithList;
			}
		}
		
		[DispId(16), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual MSDBCtls.AppearanceConstants Appearance {
			get {
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("Appearance", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.Appearance;
			}
			set  {
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("Appearance", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.Appearance = value;
			}
		}

		
		[DispId(-611), Browsable(true), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public override bool RightToLeft {
			get {
				if (ocx != null && PropsValid()) {
					return ocx.RightToLeft;
				}
				return base.RightToLeft;
			}
			set  {
				base.RightToLeft = value;
				if (ocx != null) {
					ocx.RightToLeft = value;
				}
			}
		}
		
		[ComAliasName("System.Int32"), DispId(-515), Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int Hwnd {
			get {
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("Hwnd", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.Hwnd;
			}
		}
		
		[DispId(1550), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual MSDBCtls.OLEDragConstants OLEDragMode {
			get {
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("OLEDragMode", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.OLEDragMode;
			}
			set  {
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("OLEDragMode", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.OLEDragMode = value;
			}
		}
		
		[DispId(1551), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual MSDBCtls.OLEDropConstants OLEDropMode {
			get {
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("OLEDropMode", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.OLEDropMode;
			}
			set  {
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("OLEDropMode", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.OLEDropMode = value;
			}
		}

		/// <summary>
		/// CacheUp, CacheDown and SmoothScroll are hidden from the property grid but otherwise
		/// behave like the other pass-through properties.
		/// </summary>
		[DispId(100), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(false)]
		public virtual short CacheUp {
			get {
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("CacheUp", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CacheUp;
			}
			set  {
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("CacheUp", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.CacheUp = value;
			}
		}
		
		[DispId(101), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(false)]
		public virtual short CacheDown {
			get {
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("CacheDown", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.CacheDown;
			}
			set  {
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("CacheDown", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.CacheDown = value;
			}
		}
		
		[DispId(102), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(false)]
		public virtual bool SmoothScroll {
			get {
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("SmoothScroll", AxHost.ActiveXInvokeKind.PropertyGet);
				return ocx.SmoothScroll;
			}
			set  {
				if (ocx == null)
					throw new AxHost.InvalidActiveXStateException("SmoothScroll", AxHost.ActiveXInvokeKind.PropertySet);
				ocx.SmoothScroll = value;
			}
		}
				
		/// <summary>
		/// The Click, key and mouse events carry an Event suffix so they stay separate from the
		/// events Control already declares under the plain names; DblClick and the OLE drag events
		/// have no such counterpart in Control and keep their names.
		/// </summary>
		public event System.EventHandler ClickEvent;	
		public event DDBListEvents_KeyDownEventHandler KeyDownEvent;	
		public event System.EventHandler DblClick;	
		public event DDBListEvents_KeyPressEventHandler KeyPressEvent;	
		public event DDBListEvents_KeyUpEventHandler KeyUpEvent;	
		public event DDBListEvents_MouseDownEventHandler MouseDownEvent;	
		public event DDBListEvents_MouseMoveEventHandler MouseMoveEvent;	
		public event DDBListEvents_MouseUpEventHandler MouseUpEvent;	
		public event DDBListEvents_OLEStartDragEventHandler OLEStartDrag;	
		public event DDBListEvents_OLEGiveFeedbackEventHandler OLEGiveFeedback;	
		public event DDBListEvents_OLESetDataEventHandler OLESetData;	
		public event DDBListEvents_OLECompleteDragEventHandler OLECompleteDrag;	
		public event DDBListEvents_OLEDragOverEventHandler OLEDragOver;	
		public event DDBListEvents_OLEDragDropEventHandler OLEDragDrop;
		
	/// <summary>
	/// Pure pass-through: it throws before attachment and otherwise hands the call to the control.
	/// </summary>
	public virtual void ReFill()
	{
		if (ocx == null)
			throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ReFill", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
		ocx.ReFill();
	}
	
	/// <summary>
	/// No range check happens here; nIndex goes to the control unchanged, and whatever it returns
	/// comes back as object.
	/// </summary>
	public virtual object get_VisibleItems(short nIndex)
	{
		if (ocx == null)
			throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("get_VisibleItems", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
		object VisibleItems = (object) ocx.get_VisibleItems(nIndex);
		return VisibleItems;
	}

	/// <summary>
	/// Declared virtual with the same signature as Control.Refresh, so it hides that method instead
	/// of overriding it: a call through a Control reference runs the base version, while a call on
	/// an AxDBList reference throws until ocx is set.
	/// </summary>
	public virtual void Refresh()
	{
		if (ocx == null)
			throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Refresh", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
		ocx.Refresh();
	}

	public virtual void AboutBox()
	{
		if (ocx == null)
			throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AboutBox", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
		ocx.AboutBox();
	}
	
	public virtual void OLEDrag()
	{
		if (ocx == null)
			throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("OLEDrag", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
		ocx.OLEDrag();
	}

	/// <summary>
	/// AxHost calls this once the control exists; it wraps the multicaster in a
	/// ConnectionPointCookie on the DDBListEvents interface. Any failure is dropped, so the control
	/// then runs without event delivery and cookie may stay null.
	/// </summary>
	protected override void CreateSink() 
	{
		try {
			eventMulticaster = new AxDBListEventMulticaster(this);
			cookie = new AxHost.ConnectionPointCookie(ocx, eventMulticaster, typeof(MSDBCtls.DDBListEvents));
		}
		catch (Exception) {
		}
	}

	/// <summary>
	/// Where AxHost cannot create the ActiveX control (no COM), the stand-in carrying this CLSID
	/// is created instead and its events connected to the multicaster; the host then has no window
	/// of its own.
	/// </summary>
	protected override void CreateHandle()
	{
		// Handle creation takes its normal path here; only NotSupportedException switches to the
		// fallback, and any other exception propagates to the caller.
		try {
			base.CreateHandle();
		}
		catch (NotSupportedException) {
			// Checking ocx first keeps a repeated handle creation from building a second object
			// and a second multicaster.
			if (ocx == null) {
				ocx = (MSDBCtls.IDBList) ControlWithoutCom.Create(typeof(AxDBList));
				eventMulticaster = new AxDBListEventMulticaster(this);
				// Events on this path are connected through the DDBListEvents_Event type rather
				// than a cookie, so DetachSink has nothing of its own to release for it.
				ControlWithoutCom.Connect(ocx, typeof(MSDBCtls.DDBListEvents_Event), eventMulticaster);
			}
		}
	}

	/// <summary>
	/// Releases the connection made by CreateSink; any exception, including the one raised when
	/// cookie is null because CreateSink failed or never ran, is caught and dropped.
	/// </summary>
	protected override void DetachSink() 
	{
		try {
			cookie.Disconnect();
		}
		catch (Exception) {
		}
	}

	/// <summary>
	/// AxHost calls this after creating the control; GetOcx returns the underlying object and the
	/// cast to IDBList fills ocx. If that fails the exception is dropped and ocx stays null, so the
	/// pass-through members keep throwing InvalidActiveXStateException.
	/// </summary>
	protected override void AttachInterfaces() 
	{
		try {
			ocx = (MSDBCtls.IDBList) GetOcx();
		}
		catch (Exception) {
		}
	}
	
	/// <summary>
	/// Each RaiseOn method fires one public event with the sender and arguments unchanged, and does
	/// nothing when no handler is attached.
	/// </summary>
	internal void RaiseOnClickEvent(object sender, EventArgs e)
	{
		if (ClickEvent != null) ClickEvent(sender, e);
	}
	
	/// <summary>
	/// The key code and shift state reach handlers inside a DDBListEvents_KeyDownEvent object,
	/// passed along as is.
	/// </summary>
	internal void RaiseOnKeyDownEvent(object sender, DDBListEvents_KeyDownEvent e)
	{
		if (KeyDownEvent != null) KeyDownEvent(sender, e);
	}
	
	internal void RaiseOnDblClick(object sender, EventArgs e)
	{
		if (DblClick != null) DblClick(sender, e);
	}
	
	/// <summary>
	/// The key value reaches handlers in a DDBListEvents_KeyPressEvent whose public field they can
	/// read or change.
	/// </summary>
	internal void RaiseOnKeyPressEvent(object sender, DDBListEvents_KeyPressEvent e)
	{
		if (KeyPressEvent != null) KeyPressEvent(sender, e);
	}
	
	internal void RaiseOnKeyUpEvent(object sender, DDBListEvents_KeyUpEvent e)
	{
		if (KeyUpEvent != null) KeyUpEvent(sender, e);
	}
	
	/// <summary>
	/// Mouse notifications are passed on the same way, each with its own argument type.
	/// </summary>
	internal void RaiseOnMouseDownEvent(object sender, DDBListEvents_MouseDownEvent e)
	{
		if (MouseDownEvent != null) MouseDownEvent(sender, e);
	}
	
	internal void RaiseOnMouseMoveEvent(object sender, DDBListEvents_MouseMoveEvent e)
	{
		if (MouseMoveEvent != null) MouseMoveEvent(sender, e);
	}
	
	internal void RaiseOnMouseUpEvent(object sender, DDBListEvents_MouseUpEvent e)
	{
		if (MouseUpEvent != null) MouseUpEvent(sender, e);
	}
	
	/// <summary>
	/// Drag-and-drop notifications follow the same rule: the argument object goes to handlers
	/// unchanged, and nothing happens without a subscriber.
	/// </summary>
	internal void RaiseOnOLEStartDrag(object sender, DDBListEvents_OLEStartDragEvent e)
	{
		if (OLEStartDrag != null) OLEStartDrag(sender, e);
	}
	
	internal void RaiseOnOLEGiveFeedback(object sender, DDBListEvents_OLEGiveFeedbackEvent e)
	{
		if (OLEGiveFeedback != null) OLEGiveFeedback(sender, e);
	}
	
	internal void RaiseOnOLESetData(object sender, DDBListEvents_OLESetDataEvent e)
	{
		if (OLESetData != null) OLESetData(sender, e);
	}
	
	internal void RaiseOnOLECompleteDrag(object sender, DDBListEvents_OLECompleteDragEvent e)
	{
		if (OLECompleteDrag != null) OLECompleteDrag(sender, e);
	}
	
	internal void RaiseOnOLEDragOver(object sender, DDBListEvents_OLEDragOverEvent e)
	{
		if (OLEDragOver != null) OLEDragOver(sender, e);
	}
	
	internal void RaiseOnOLEDragDrop(object sender, DDBListEvents_OLEDragDropEvent e)
	{
		if (OLEDragDrop != null) OLEDragDrop(sender, e);
	}

	}
	
	/// <summary>
	/// Holds a key code and shift state as 16-bit values; both fields are public and writable by
	/// any handler that receives the object.
	/// </summary>
	public class DDBListEvents_KeyDownEvent
	{
		public short keyCode;

		public short shift;
		
		public DDBListEvents_KeyDownEvent(short keyCode, short shift)
		{
			this.keyCode = keyCode;
			this.shift = shift;
		}
	}

	/// <summary>
	/// Carries a single 16-bit key value in a public, writable field.
	/// </summary>
	public class DDBListEvents_KeyPressEvent
	{
		public short keyAscii;
		
		public DDBListEvents_KeyPressEvent(short keyAscii)
		{
			this.keyAscii = keyAscii;
		}
	}

	/// <summary>
	/// Has the same shape as the key-down arguments: a 16-bit key code and shift state in public
	/// fields.
	/// </summary>
	public class DDBListEvents_KeyUpEvent
	{
		public short keyCode;

		public short shift;
		
		public DDBListEvents_KeyUpEvent(short keyCode, short shift)
		{
			this.keyCode = keyCode;
			this.shift = shift;
		}
	}
}
