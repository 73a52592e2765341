/*
 * Wraps the DBGrid ActiveX control in a Windows Forms host and turns the control's COM events into
 * .NET events. When AxHost activates the control, AttachInterfaces stores the control object in
 * ocx and CreateSink advises an AxDBGridEventMulticaster on the DBGridEvents connection point. The
 * multicaster then calls the internal RaiseOn methods, and each of those invokes the matching
 * public event. If AxHost cannot create the control and throws NotSupportedException, CreateHandle
 * builds the object itself from a type found by GUID and advises the multicaster directly.
 * DetachSink disconnects the connection CreateSink made, using the stored cookie.
 */
namespace AxMSDBGrid
{
    using System;
    using System.Reflection;
    using System.Runtime.InteropServices.ComTypes;
    using System.Windows.Forms;

    /// <summary>
    /// Hosts the DBGrid control and raises its events, which AxDBGridEventMulticaster forwards
    /// from the control, as .NET events.
    /// </summary>
    // Not the grid's own CLSID: it isn't in these files, so this is the stand-in's
    // (stubs/MSDBGrid). Where the real grid is installed, its CLSID belongs here and in the base
    // constructor.
    [AxHost.Clsid("{2c3e90e3-64dd-4dcf-98a9-d40acf61f2b7}")]
    public class AxDBGrid : AxHost
    {
        /// <summary>
        /// The control object behind the host, filled by AttachInterfaces from GetOcx or by the
        /// fallback in CreateHandle with a directly created instance; it stays null until one of
        /// these runs.
        /// </summary>
        private object ocx;
        /// <summary>
        /// Receives the control's events and passes them on to the RaiseOn methods below; a new one
        /// is created in CreateSink and again in the fallback path.
        /// </summary>
        private AxDBGridEventMulticaster eventMulticaster;
        /// <summary>
        /// Connection returned by CreateSink and used by DetachSink to disconnect; it stays null if
        /// CreateSink threw before assigning it.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;

        /// <summary>
        /// The GUID passed to the base must match the Clsid attribute. AxHost creates the control
        /// from this string, while the fallback in CreateHandle reads the attribute, so differing
        /// values would make the two paths create different classes.
        /// </summary>
        public AxDBGrid() :
                base("2c3e90e3-64dd-4dcf-98a9-d40acf61f2b7")
        {
        }

        /// <summary>
        /// Events typed System.EventHandler carry no data from the control; the others use the
        /// DBGridEvents_ argument classes. ClickEvent and the mouse and key events take an Event
        /// suffix because Control already declares Click, MouseMove, MouseDown, MouseUp, KeyUp,
        /// KeyDown and KeyPress, and same-named events here would hide them.
        /// </summary>
        public event System.EventHandler ClickEvent;
        public event System.EventHandler DblClick;
        public event DBGridEvents_AfterColUpdateEventHandler AfterColUpdate;
        public event System.EventHandler AfterDelete;
        public event System.EventHandler AfterInsert;
        public event System.EventHandler AfterUpdate;
        public event DBGridEvents_BeforeColUpdateEventHandler BeforeColUpdate;
        public event DBGridEvents_BeforeDeleteEventHandler BeforeDelete;
        public event DBGridEvents_BeforeInsertEventHandler BeforeInsert;
        public event DBGridEvents_BeforeUpdateEventHandler BeforeUpdate;
        public event DBGridEvents_ColResizeEventHandler ColResize;
        public event DBGridEvents_HeadClickEventHandler HeadClick;
        public event DBGridEvents_RowColChangeEventHandler RowColChange;
        public event DBGridEvents_RowResizeEventHandler RowResize;
        public event DBGridEvents_ScrollEventHandler ScrollEvent;
        public event DBGridEvents_SelChangeEventHandler SelChange;
        public event System.EventHandler SplitChange;
        public event DBGridEvents_MouseMoveEventHandler MouseMoveEvent;
        public event DBGridEvents_MouseDownEventHandler MouseDownEvent;
        public event DBGridEvents_MouseUpEventHandler MouseUpEvent;
        public event DBGridEvents_KeyUpEventHandler KeyUpEvent;
        public event DBGridEvents_KeyDownEventHandler KeyDownEvent;
        public event DBGridEvents_KeyPressEventHandler KeyPressEvent;
        public event System.EventHandler Change;
        public event DBGridEvents_UnboundGetRelativeBookmarkEventHandler UnboundGetRelativeBookmark;
        public event DBGridEvents_UnboundReadDataEventHandler UnboundReadData;
        public event DBGridEvents_UnboundWriteDataEventHandler UnboundWriteData;
        public event DBGridEvents_UnboundAddDataEventHandler UnboundAddData;
        public event DBGridEvents_UnboundDeleteRowEventHandler UnboundDeleteRow;
        public event DBGridEvents_ErrorEventHandler Error;
        public event DBGridEvents_AfterColEditEventHandler AfterColEdit;
        public event DBGridEvents_BeforeColEditEventHandler BeforeColEdit;
        public event DBGridEvents_ColEditEventHandler ColEdit;
        public event DBGridEvents_ButtonClickEventHandler ButtonClick;
        public event System.EventHandler OnAddNew;

        /// <summary>
        /// Connects the multicaster to the DBGridEvents connection point of ocx, so ocx must
        /// already be set by AttachInterfaces. Any exception is caught and dropped, which leaves
        /// the host without events and with cookie possibly null.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                this.eventMulticaster = new AxDBGridEventMulticaster(this);
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(MSDBGrid.DBGridEvents));
            }
            catch (Exception)
            {
            }
        }

        protected override void DetachSink()
        {
            try
            {
                // If CreateSink failed, cookie is null and this call throws; the catch absorbs
                // that the same way it absorbs a failure from Disconnect itself.
                this.cookie.Disconnect();
            }
            catch (Exception)
            {
            }
        }

        protected override void AttachInterfaces()
        {
            // GetOcx returns the ActiveX object AxHost created; CreateSink uses it through this
            // field.
            this.ocx = this.GetOcx();
        }

        /// <summary>
        /// Where AxHost cannot create the ActiveX control (no COM), the class carrying this CLSID
        /// in the assembly MSDBGrid beside the program is created instead, and the multicaster is
        /// advised on its connection point for the grid's events; the host then has no window of
        /// its own.
        /// </summary>
        protected override void CreateHandle()
        {
            // AxHost creates and activates the control inside base.CreateHandle. Only
            // NotSupportedException is handled, so any other failure still reaches the caller.
            try
            {
                base.CreateHandle();
            }
            catch (NotSupportedException)
            {
                // The null check keeps a later CreateHandle call from creating another object and
                // advising another multicaster.
                if (this.ocx == null)
                {
                    // Reads the GUID back from the Clsid attribute on this class, so the fallback
                    // follows that attribute and not the constructor string.
                    Guid clsid = new Guid(((AxHost.ClsidAttribute)Attribute.GetCustomAttribute(typeof(AxDBGrid), typeof(AxHost.ClsidAttribute))).Value);
                    // Assembly.Load resolves the name MSDBGrid through the normal probing rules,
                    // and the first type whose GUID equals clsid is created with its parameterless
                    // constructor. If no type matches, Array.Find returns null and CreateInstance
                    // throws ArgumentNullException, which propagates out of CreateHandle.
                    this.ocx = Activator.CreateInstance(Array.Find(Assembly.Load("MSDBGrid").GetTypes(), t => t.GUID == clsid));
                    this.eventMulticaster = new AxDBGridEventMulticaster(this);
                    // The event interface's GUID is the IID asked of the object's connection point
                    // container. The cast throws InvalidCastException if the created type does not
                    // implement IConnectionPointContainer.
                    Guid events = typeof(MSDBGrid.DBGridEvents).GUID;
                    IConnectionPoint point;
                    ((IConnectionPointContainer)this.ocx).FindConnectionPoint(ref events, out point);
                    int connection;
                    // Advise registers the multicaster as the sink, so the control's events reach
                    // the RaiseOn methods just as in the normal path.
                    point.Advise(this.eventMulticaster, out connection);
                }
            }
        }

        /// <summary>
        /// Each RaiseOn method copies the event's delegate to a local before the null test. A
        /// handler removed on another thread between the test and the call therefore cannot cause a
        /// null invocation, and with no subscribers nothing happens.
        /// </summary>
        internal void RaiseOnClickEvent(object sender, System.EventArgs e)
        {
            System.EventHandler handler = this.ClickEvent;
            if (handler != null)
            {
                handler(sender, e);
            }
        }

        internal void RaiseOnDblClick(object sender, System.EventArgs e)
        {
            System.EventHandler handler = this.DblClick;
            if (handler != null)
            {
                handler(sender, e);
            }
        }

        /// <summary>
        /// The one event object e is passed unchanged to every subscribed handler, so all of them
        /// see and can change the same instance.
        /// </summary>
        internal void RaiseOnAfterColUpdate(object sender, DBGridEvents_AfterColUpdateEvent e)
        {
            DBGridEvents_AfterColUpdateEventHandler handler = this.AfterColUpdate;
            if (handler != null)
            {
                handler(sender, e);
            }
        }

        internal void RaiseOnAfterDelete(object sender, System.EventArgs e)
        {
            System.EventHandler handler = this.AfterDelete;
            if (handler != null)
            {
                handler(sender, e);
            }
        }

        internal void RaiseOnAfterInsert(object sender, System.EventArgs e)
        {
            System.EventHandler handler = this.AfterInsert;
            if (handler != null)
            {
                handler(sender, e);
            }
        }

        internal void RaiseOnAfterUpdate(object sender, System.EventArgs e)
        {
            System.EventHandler handler = this.AfterUpdate;
            if (handler != null)
            {
                handler(sender, e);
            }
        }

        internal void RaiseOnBeforeColUpdate(object sender, DBGridEvents_BeforeColUpdateEvent e)
        {
            DBGridEvents_BeforeColUpdateEventHandler handler = this.BeforeColUpdate;
            if (handler != null)
            {
                handler(sender, e);
            }
        }

        internal void RaiseOnBeforeDelete(object sender, DBGridEvents_BeforeDeleteEvent e)
        {
            DBGridEvents_BeforeDeleteEventHandler handler = this.BeforeDelete;
            if (handler != null)
            {
                handler(sender, e);
            }
        }

        internal void RaiseOnBeforeInsert(object sender, DBGridEvents_BeforeInsertEvent e)
        {
            DBGridEvents_BeforeInsertEventHandler handler = this.BeforeInsert;
            if (handler != null)
            {
                handler(sender, e);
            }
        }

        internal void RaiseOnBeforeUpdate(object sender, DBGridEvents_BeforeUpdateEvent e)
        {
            DBGridEvents_BeforeUpdateEventHandler handler = this.BeforeUpdate;
            if (handler != null)
            {
                handler(sender, e);
            }
        }

        internal void RaiseOnColResize(object sender, DBGridEvents_ColResizeEvent e)
        {
            DBGridEvents_ColResizeEventHandler handler = this.ColResize;
            if (handler != null)
            {
                handler(sender, e);
            }
        }

        internal void RaiseOnHeadClick(object sender, DBGridEvents_HeadClickEvent e)
        {
            DBGridEvents_HeadClickEventHandler handler = this.HeadClick;
            if (handler != null)
            {
                handler(sender, e);
            }
        }

        internal void RaiseOnRowColChange(object sender, DBGridEvents_RowColChangeEvent e)
        {
            DBGridEvents_RowColChangeEventHandler handler = this.RowColChange;
            if (handler != null)
            {
                handler(sender, e);
            }
        }

        internal void RaiseOnRowResize(object sender, DBGridEvents_RowResizeEvent e)
        {
            DBGridEvents_RowResizeEventHandler handler = this.RowResize;
            if (handler != null)
            {
                handler(sender, e);
            }
        }

        internal void RaiseOnScrollEvent(object sender, DBGridEvents_ScrollEvent e)
        {
            DBGridEvents_ScrollEventHandler handler = this.ScrollEvent;
            if (handler != null)
            {
                handler(sender, e);
            }
        }

        internal void RaiseOnSelChange(object sender, DBGridEvents_SelChangeEvent e)
        {
            DBGridEvents_SelChangeEventHandler handler = this.SelChange;
            if (handler != null)
            {
                handler(sender, e);
            }
        }

        internal void RaiseOnSplitChange(object sender, System.EventArgs e)
        {
            System.EventHandler handler = this.SplitChange;
            if (handler != null)
            {
                handler(sender, e);
            }
        }

        internal void RaiseOnMouseMoveEvent(object sender, DBGridEvents_MouseMoveEvent e)
        {
            DBGridEvents_MouseMoveEventHandler handler = this.MouseMoveEvent;
            if (handler != null)
            {
                handler(sender, e);
            }
        }

        internal void RaiseOnMouseDownEvent(object sender, DBGridEvents_MouseDownEvent e)
        {
            DBGridEvents_MouseDownEventHandler handler = this.MouseDownEvent;
            if (handler != null)
            {
                handler(sender, e);
            }
        }

        internal void RaiseOnMouseUpEvent(object sender, DBGridEvents_MouseUpEvent e)
        {
            DBGridEvents_MouseUpEventHandler handler = this.MouseUpEvent;
            if (handler != null)
            {
                handler(sender, e);
            }
        }

        internal void RaiseOnKeyUpEvent(object sender, DBGridEvents_KeyUpEvent e)
        {
            DBGridEvents_KeyUpEventHandler handler = this.KeyUpEvent;
            if (handler != null)
            {
                handler(sender, e);
            }
        }

        internal void RaiseOnKeyDownEvent(object sender, DBGridEvents_KeyDownEvent e)
        {
            DBGridEvents_KeyDownEventHandler handler = this.KeyDownEvent;
            if (handler != null)
            {
                handler(sender, e);
            }
        }

        internal void RaiseOnKeyPressEvent(object sender, DBGridEvents_KeyPressEvent e)
        {
            DBGridEvents_KeyPressEventHandler handler = this.KeyPressEvent;
            if (handler != null)
            {
                handler(sender, e);
            }
        }

        internal void RaiseOnChange(object sender, System.EventArgs e)
        {
            System.EventHandler handler = this.Change;
            if (handler != null)
            {
                handler(sender, e);
            }
        }

        /// <summary>
        /// Unbound events are forwarded like the rest; any values handlers leave in e stay visible
        /// to code holding the same object after this returns.
        /// </summary>
        internal void RaiseOnUnboundGetRelativeBookmark(object sender, DBGridEvents_UnboundGetRelativeBookmarkEvent e)
        {
            DBGridEvents_UnboundGetRelativeBookmarkEventHandler handler = this.UnboundGetRelativeBookmark;
            if (handler != null)
            {
                handler(sender, e);
            }
        }

        internal void RaiseOnUnboundReadData(object sender, DBGridEvents_UnboundReadDataEvent e)
        {
            DBGridEvents_UnboundReadDataEventHandler handler = this.UnboundReadData;
            if (handler != null)
            {
                handler(sender, e);
            }
        }

        internal void RaiseOnUnboundWriteData(object sender, DBGridEvents_UnboundWriteDataEvent e)
        {
            DBGridEvents_UnboundWriteDataEventHandler handler = this.UnboundWriteData;
            if (handler != null)
            {
                handler(sender, e);
            }
        }

        internal void RaiseOnUnboundAddData(object sender, DBGridEvents_UnboundAddDataEvent e)
        {
            DBGridEvents_UnboundAddDataEventHandler handler = this.UnboundAddData;
            if (handler != null)
            {
                handler(sender, e);
            }
        }

        internal void RaiseOnUnboundDeleteRow(object sender, DBGridEvents_UnboundDeleteRowEvent e)
        {
            DBGridEvents_UnboundDeleteRowEventHandler handler = this.UnboundDeleteRow;
            if (handler != null)
            {
                handler(sender, e);
            }
        }

        /// <summary>
        /// With no subscribers this does nothing, and no exception is raised here for the control's
        /// error.
        /// </summary>
        internal void RaiseOnError(object sender, DBGridEvents_ErrorEvent e)
        {
            DBGridEvents_ErrorEventHandler handler = this.Error;
            if (handler != null)
            {
                handler(sender, e);
            }
        }

        internal void RaiseOnAfterColEdit(object sender, DBGridEvents_AfterColEditEvent e)
        {
            DBGridEvents_AfterColEditEventHandler handler = this.AfterColEdit;
            if (handler != null)
            {
                handler(sender, e);
            }
        }

        internal void RaiseOnBeforeColEdit(object sender, DBGridEvents_BeforeColEditEvent e)
        {
            DBGridEvents_BeforeColEditEventHandler handler = this.BeforeColEdit;
            if (handler != null)
            {
                handler(sender, e);
            }
        }

        internal void RaiseOnColEdit(object sender, DBGridEvents_ColEditEvent e)
        {
            DBGridEvents_ColEditEventHandler handler = this.ColEdit;
            if (handler != null)
            {
                handler(sender, e);
            }
        }

        internal void RaiseOnButtonClick(object sender, DBGridEvents_ButtonClickEvent e)
        {
            DBGridEvents_ButtonClickEventHandler handler = this.ButtonClick;
            if (handler != null)
            {
                handler(sender, e);
            }
        }

        /// <summary>
        /// The name joins the RaiseOn prefix to the event name OnAddNew, which is why On appears
        /// twice.
        /// </summary>
        internal void RaiseOnOnAddNew(object sender, System.EventArgs e)
        {
            System.EventHandler handler = this.OnAddNew;
            if (handler != null)
            {
                handler(sender, e);
            }
        }
    }
}
