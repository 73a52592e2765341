namespace AxMSDBGrid {
    using MSDBGrid;
    
    
    #region event arg classes

    /// <summary>
    ///Provides data for the AfterColUpdate event of the AxDBGrid.
    /// </summary>
    public class DBGridEvents_AfterColUpdateEvent 
    {
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public short colIndex;
        
        /// <summary>
        ///Initializes a new instance of the <see cref='DBGridEvents_AfterColUpdateEvent'/> class.
        /// </summary>
        public DBGridEvents_AfterColUpdateEvent(
                    short colIndex)  {
            this.colIndex = colIndex;
        }
    }
    
    /// <summary>
    ///Provides data for the BeforeColUpdate event of the AxDBGrid.
    /// </summary>
    public class DBGridEvents_BeforeColUpdateEvent 
    {
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public short colIndex;
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public object oldValue;
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public short cancel;

        /// <summary>
        ///Initializes a new instance of the <see cref='DBGridEvents_BeforeColUpdateEvent'/> class.
        /// </summary>
        public DBGridEvents_BeforeColUpdateEvent(
                    short colIndex, 
                    object oldValue, 
                    short cancel)  {
            // oldValue holds the reference the control passed. It is copied back by
            // BeforeColUpdate in the multicaster, so a handler may replace it.
            this.colIndex = colIndex;
            this.oldValue = oldValue;
            // A nonzero-versus-zero meaning is not set here. The value is stored as given and
            // returned as the handler leaves it.
            this.cancel = cancel;
        }
    }
    
    /// <summary>
    ///Provides data for the BeforeDelete event of the AxDBGrid.
    /// </summary>
    public class DBGridEvents_BeforeDeleteEvent 
    {
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public short cancel;
        
        /// <summary>
        ///Initializes a new instance of the <see cref='DBGridEvents_BeforeDeleteEvent'/> class.
        /// </summary>
        public DBGridEvents_BeforeDeleteEvent(
                    short cancel)  {
            this.cancel = cancel;
        }
    }
    
    /// <summary>
    ///Provides data for the BeforeInsert event of the AxDBGrid.
    /// </summary>
    public class DBGridEvents_BeforeInsertEvent 
    {
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public short cancel;
        
        /// <summary>
        ///Initializes a new instance of the <see cref='DBGridEvents_BeforeInsertEvent'/> class.
        /// </summary>
        public DBGridEvents_BeforeInsertEvent(
                    short cancel)  {
            this.cancel = cancel;
        }
    }
    
    /// <summary>
    ///Provides data for the BeforeUpdate event of the AxDBGrid.
    /// </summary>
    public class DBGridEvents_BeforeUpdateEvent 
    {
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public short cancel;
        
        /// <summary>
        ///Initializes a new instance of the <see cref='DBGridEvents_BeforeUpdateEvent'/> class.
        /// </summary>
        public DBGridEvents_BeforeUpdateEvent(
                    short cancel)  {
            this.cancel = cancel;
        }
    }
    
    /// <summary>
    ///Provides data for the ColResize event of the AxDBGrid.
    /// </summary>
    public class DBGridEvents_ColResizeEvent 
    {
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public short colIndex;
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public short cancel;

        /// <summary>
        ///Initializes a new instance of the <see cref='DBGridEvents_ColResizeEvent'/> class.
        /// </summary>
        public DBGridEvents_ColResizeEvent(
                    short colIndex, 
                    short cancel)  {
            this.colIndex = colIndex;
            this.cancel = cancel;
        }
    }
    
    /// <summary>
    ///Provides data for the HeadClick event of the AxDBGrid.
    /// </summary>
    public class DBGridEvents_HeadClickEvent 
    {
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public short colIndex;
        
        /// <summary>
        ///Initializes a new instance of the <see cref='DBGridEvents_HeadClickEvent'/> class.
        /// </summary>
        public DBGridEvents_HeadClickEvent(
                    short colIndex)  {
            this.colIndex = colIndex;
        }
    }
    
    /// <summary>
    ///Provides data for the RowColChange event of the AxDBGrid.
    /// </summary>
    public class DBGridEvents_RowColChangeEvent 
    {
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public object lastRow;
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public short lastCol;

        /// <summary>
        ///Initializes a new instance of the <see cref='DBGridEvents_RowColChangeEvent'/> class.
        /// </summary>
        public DBGridEvents_RowColChangeEvent(
                    object lastRow, 
                    short lastCol)  {
            // lastRow is an object because the control passes it as a variant. It is the only
            // field of this class that is returned to the control.
            this.lastRow = lastRow;
            this.lastCol = lastCol;
        }
    }
    
    /// <summary>
    ///Provides data for the RowResize event of the AxDBGrid.
    /// </summary>
    public class DBGridEvents_RowResizeEvent 
    {
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public short cancel;
        
        /// <summary>
        ///Initializes a new instance of the <see cref='DBGridEvents_RowResizeEvent'/> class.
        /// </summary>
        public DBGridEvents_RowResizeEvent(
                    short cancel)  {
            this.cancel = cancel;
        }
    }
    
    /// <summary>
    ///Provides data for the Scroll event of the AxDBGrid.
    /// </summary>
    public class DBGridEvents_ScrollEvent 
    {
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public short cancel;
        
        /// <summary>
        ///Initializes a new instance of the <see cref='DBGridEvents_ScrollEvent'/> class.
        /// </summary>
        public DBGridEvents_ScrollEvent(
                    short cancel)  {
            this.cancel = cancel;
        }
    }
    
    /// <summary>
    ///Provides data for the SelChange event of the AxDBGrid.
    /// </summary>
    public class DBGridEvents_SelChangeEvent 
    {
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public short cancel;
        
        /// <summary>
        ///Initializes a new instance of the <see cref='DBGridEvents_SelChangeEvent'/> class.
        /// </summary>
        public DBGridEvents_SelChangeEvent(
                    short cancel)  {
            this.cancel = cancel;
        }
    }
    
    /// <summary>
    ///Provides data for the MouseMove event of the AxDBGrid.
    /// </summary>
    public class DBGridEvents_MouseMoveEvent 
    {
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public short button;
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public short shift;
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public int x;
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public int y;

        /// <summary>
        ///Initializes a new instance of the <see cref='DBGridEvents_MouseMoveEvent'/> class.
        /// </summary>
        public DBGridEvents_MouseMoveEvent(
                    short button, 
                    short shift, 
                    int x, 
                    int y)  {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }
    
    /// <summary>
    ///Provides data for the MouseDown event of the AxDBGrid.
    /// </summary>
    public class DBGridEvents_MouseDownEvent 
    {
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public short button;
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public short shift;
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public int x;
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public int y;

        /// <summary>
        ///Initializes a new instance of the <see cref='DBGridEvents_MouseDownEvent'/> class.
        /// </summary>
        public DBGridEvents_MouseDownEvent(
                    short button, 
                    short shift, 
                    int x, 
                    int y)  {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }
    
    /// <summary>
    ///Provides data for the MouseUp event of the AxDBGrid.
    /// </summary>
    public class DBGridEvents_MouseUpEvent 
    {
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public short button;
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public short shift;
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public int x;
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public int y;

        /// <summary>
        ///Initializes a new instance of the <see cref='DBGridEvents_MouseUpEvent'/> class.
        /// </summary>
        public DBGridEvents_MouseUpEvent(
                    short button, 
                    short shift, 
                    int x, 
                    int y)  {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }
    
    /// <summary>
    ///Provides data for the KeyUp event of the AxDBGrid.
    /// </summary>
    public class DBGridEvents_KeyUpEvent 
    {
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public short keyCode;
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public short shift;

        /// <summary>
        ///Initializes a new instance of the <see cref='DBGridEvents_KeyUpEvent'/> class.
        /// </summary>
        public DBGridEvents_KeyUpEvent(
                    short keyCode, 
                    short shift)  {
            // Only keyCode is returned to the control. shift is input only.
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }
    
    /// <summary>
    ///Provides data for the KeyDown event of the AxDBGrid.
    /// </summary>
    public class DBGridEvents_KeyDownEvent 
    {
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public short keyCode;
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public short shift;

        /// <summary>
        ///Initializes a new instance of the <see cref='DBGridEvents_KeyDownEvent'/> class.
        /// </summary>
        public DBGridEvents_KeyDownEvent(
                    short keyCode, 
                    short shift)  {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }
    
    /// <summary>
    ///Provides data for the KeyPress event of the AxDBGrid.
    /// </summary>
    public class DBGridEvents_KeyPressEvent 
    {
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public short keyAscii;
        
        /// <summary>
        ///Initializes a new instance of the <see cref='DBGridEvents_KeyPressEvent'/> class.
        /// </summary>
        public DBGridEvents_KeyPressEvent(
                    short keyAscii)  {
            // Whatever keyAscii holds when the handlers finish is passed back to the control.
            this.keyAscii = keyAscii;
        }
    }
    
    /// <summary>
    ///Provides data for the UnboundGetRelativeBookmark event of the AxDBGrid.
    /// </summary>
    public class DBGridEvents_UnboundGetRelativeBookmarkEvent 
    {
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public object startLocation;
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public int offSet;
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public object newLocation;
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public int approximatePosition;

        /// <summary>
        ///Initializes a new instance of the <see cref='DBGridEvents_UnboundGetRelativeBookmarkEvent'/> class.
        /// </summary>
        public DBGridEvents_UnboundGetRelativeBookmarkEvent(
                    object startLocation, 
                    int offSet, 
                    object newLocation, 
                    int approximatePosition)  {
            // startLocation, newLocation and approximatePosition are written back to the control
            // after the event. offSet is not written back.
            this.startLocation = startLocation;
            this.offSet = offSet;
            this.newLocation = newLocation;
            this.approximatePosition = approximatePosition;
        }
    }
    
    /// <summary>
    ///Provides data for the UnboundReadData event of the AxDBGrid.
    /// </summary>
    public class DBGridEvents_UnboundReadDataEvent 
    {
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public RowBuffer rowBuf;
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public object startLocation;
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public bool readPriorRows;

        /// <summary>
        ///Initializes a new instance of the <see cref='DBGridEvents_UnboundReadDataEvent'/> class.
        /// </summary>
        public DBGridEvents_UnboundReadDataEvent(
                    RowBuffer rowBuf, 
                    object startLocation, 
                    bool readPriorRows)  {
            // rowBuf is stored by reference, so reads and writes through it act on the control's
            // own buffer.
            this.rowBuf = rowBuf;
            this.startLocation = startLocation;
            this.readPriorRows = readPriorRows;
        }
    }
    
    /// <summary>
    ///Provides data for the UnboundWriteData event of the AxDBGrid.
    /// </summary>
    public class DBGridEvents_UnboundWriteDataEvent 
    {
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public RowBuffer rowBuf;
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public object writeLocation;

        /// <summary>
        ///Initializes a new instance of the <see cref='DBGridEvents_UnboundWriteDataEvent'/> class.
        /// </summary>
        public DBGridEvents_UnboundWriteDataEvent(
                    RowBuffer rowBuf, 
                    object writeLocation)  {
            this.rowBuf = rowBuf;
            // writeLocation is the only field returned to the control.
            this.writeLocation = writeLocation;
        }
    }
    
    /// <summary>
    ///Provides data for the UnboundAddData event of the AxDBGrid.
    /// </summary>
    public class DBGridEvents_UnboundAddDataEvent 
    {
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public RowBuffer rowBuf;
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public object newRowBookmark;

        /// <summary>
        ///Initializes a new instance of the <see cref='DBGridEvents_UnboundAddDataEvent'/> class.
        /// </summary>
        public DBGridEvents_UnboundAddDataEvent(
                    RowBuffer rowBuf, 
                    object newRowBookmark)  {
            this.rowBuf = rowBuf;
            // newRowBookmark is the only field returned to the control.
            this.newRowBookmark = newRowBookmark;
        }
    }
    
    /// <summary>
    ///Provides data for the UnboundDeleteRow event of the AxDBGrid.
    /// </summary>
    public class DBGridEvents_UnboundDeleteRowEvent 
    {
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public object bookmark;
        
        /// <summary>
        ///Initializes a new instance of the <see cref='DBGridEvents_UnboundDeleteRowEvent'/> class.
        /// </summary>
        public DBGridEvents_UnboundDeleteRowEvent(
                    object bookmark)  {
            // bookmark is copied back to the control after the event runs.
            this.bookmark = bookmark;
        }
    }
    
    /// <summary>
    ///Provides data for the Error event of the AxDBGrid.
    /// </summary>
    public class DBGridEvents_ErrorEvent 
    {
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public short dataError;
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public short response;

        /// <summary>
        ///Initializes a new instance of the <see cref='DBGridEvents_ErrorEvent'/> class.
        /// </summary>
        public DBGridEvents_ErrorEvent(
                    short dataError, 
                    short response)  {
            // dataError is informational only. response is the field the multicaster copies back.
            this.dataError = dataError;
            this.response = response;
        }
    }
    
    /// <summary>
    ///Provides data for the AfterColEdit event of the AxDBGrid.
    /// </summary>
    public class DBGridEvents_AfterColEditEvent 
    {
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public short colIndex;
        
        /// <summary>
        ///Initializes a new instance of the <see cref='DBGridEvents_AfterColEditEvent'/> class.
        /// </summary>
        public DBGridEvents_AfterColEditEvent(
                    short colIndex)  {
            this.colIndex = colIndex;
        }
    }
    
    /// <summary>
    ///Provides data for the BeforeColEdit event of the AxDBGrid.
    /// </summary>
    public class DBGridEvents_BeforeColEditEvent 
    {
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public short colIndex;
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public short keyAscii;
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public short cancel;

        /// <summary>
        ///Initializes a new instance of the <see cref='DBGridEvents_BeforeColEditEvent'/> class.
        /// </summary>
        public DBGridEvents_BeforeColEditEvent(
                    short colIndex, 
                    short keyAscii, 
                    short cancel)  {
            // Of these three fields, only cancel is returned to the control.
            this.colIndex = colIndex;
            this.keyAscii = keyAscii;
            this.cancel = cancel;
        }
    }
    
    /// <summary>
    ///Provides data for the ColEdit event of the AxDBGrid.
    /// </summary>
    public class DBGridEvents_ColEditEvent 
    {
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public short colIndex;
        
        /// <summary>
        ///Initializes a new instance of the <see cref='DBGridEvents_ColEditEvent'/> class.
        /// </summary>
        public DBGridEvents_ColEditEvent(
                    short colIndex)  {
            this.colIndex = colIndex;
        }
    }
    
    /// <summary>
    ///Provides data for the ButtonClick event of the AxDBGrid.
    /// </summary>
    public class DBGridEvents_ButtonClickEvent 
    {
        
        /// <summary>
        ///Wraps the parameters passed in the original event.
        /// </summary>
        public short colIndex;
        
        /// <summary>
        ///Initializes a new instance of the <see cref='DBGridEvents_ButtonClickEvent'/> class.
        /// </summary>
        public DBGridEvents_ButtonClickEvent(
                    short colIndex)  {
            this.colIndex = colIndex;
        }
    }
    #endregion

    #region event multicaster class

    /// <summary>
    ///Handles events from the control and raises events on the managed control.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class AxDBGridEventMulticaster : MSDBGrid.DBGridEvents 
    {
        
        /// <summary>
        /// Set once in the constructor and never reassigned. Every callback dereferences it, so it
        /// must be the grid that owns this sink. It is also passed as the sender of every raised
        /// event.
        /// </summary>
        private AxDBGrid parent;
        
        /// <summary>
        /// parent is not checked for null. A null parent would surface as a NullReferenceException
        /// on the first callback, not here.
        /// </summary>
        public AxDBGridEventMulticaster(
                    AxDBGrid parent)  {
            this.parent = parent;
        }
        
        /// <summary>
        /// Callbacks with no parameters raise a fresh EventArgs, since there is nothing to hand
        /// back to the control.
        /// </summary>
        public virtual void Click() {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnClickEvent(parent, e);
        }
        
        public virtual void DblClick() {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnDblClick(parent, e);
        }
        
        public virtual void AfterColUpdate(short colIndex) {
            DBGridEvents_AfterColUpdateEvent e = new DBGridEvents_AfterColUpdateEvent(colIndex);
            parent.RaiseOnAfterColUpdate(parent, e);
        }
        
        public virtual void AfterDelete() {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnAfterDelete(parent, e);
        }
        
        public virtual void AfterInsert() {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnAfterInsert(parent, e);
        }
        
        public virtual void AfterUpdate() {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnAfterUpdate(parent, e);
        }
        
        /// <summary>
        /// The control passes oldValue and cancel by reference, so the handler's choices must be
        /// copied back into them after the event is raised. The event object is built from the
        /// incoming values, handlers edit its public fields, and the assignments that follow carry
        /// those edits back to the control. Changing colIndex in a handler has no effect, because
        /// colIndex is never copied back.
        /// </summary>
        public virtual void BeforeColUpdate(short colIndex, ref object oldValue, ref short cancel) {
            DBGridEvents_BeforeColUpdateEvent e = new DBGridEvents_BeforeColUpdateEvent(colIndex, oldValue, cancel);
            parent.RaiseOnBeforeColUpdate(parent, e);
            // These copies must come after RaiseOnBeforeColUpdate. Done before it, they would send
            // back the values the control passed in and drop whatever the handlers set.
            oldValue = e.oldValue;
            cancel = e.cancel;
        }
        
        /// <summary>
        /// cancel starts as the control's value and is copied back unchanged unless a handler sets
        /// e.cancel. The same pattern holds for every single-cancel callback below.
        /// </summary>
        public virtual void BeforeDelete(ref short cancel) {
            DBGridEvents_BeforeDeleteEvent e = new DBGridEvents_BeforeDeleteEvent(cancel);
            parent.RaiseOnBeforeDelete(parent, e);
            cancel = e.cancel;
        }
        
        public virtual void BeforeInsert(ref short cancel) {
            DBGridEvents_BeforeInsertEvent e = new DBGridEvents_BeforeInsertEvent(cancel);
            parent.RaiseOnBeforeInsert(parent, e);
            cancel = e.cancel;
        }
        
        public virtual void BeforeUpdate(ref short cancel) {
            DBGridEvents_BeforeUpdateEvent e = new DBGridEvents_BeforeUpdateEvent(cancel);
            parent.RaiseOnBeforeUpdate(parent, e);
            cancel = e.cancel;
        }
        
        /// <summary>
        /// colIndex is input only. Only cancel is returned to the control.
        /// </summary>
        public virtual void ColResize(short colIndex, ref short cancel) {
            DBGridEvents_ColResizeEvent e = new DBGridEvents_ColResizeEvent(colIndex, cancel);
            parent.RaiseOnColResize(parent, e);
            cancel = e.cancel;
        }
        
        public virtual void HeadClick(short colIndex) {
            DBGridEvents_HeadClickEvent e = new DBGridEvents_HeadClickEvent(colIndex);
            parent.RaiseOnHeadClick(parent, e);
        }
        
        /// <summary>
        /// Only lastRow is passed by reference here, so only lastRow is copied back. A handler that
        /// changes e.lastCol changes nothing outside the event object.
        /// </summary>
        public virtual void RowColChange(ref object lastRow, short lastCol) {
            DBGridEvents_RowColChangeEvent e = new DBGridEvents_RowColChangeEvent(lastRow, lastCol);
            parent.RaiseOnRowColChange(parent, e);
            lastRow = e.lastRow;
        }
        
        public virtual void RowResize(ref short cancel) {
            DBGridEvents_RowResizeEvent e = new DBGridEvents_RowResizeEvent(cancel);
            parent.RaiseOnRowResize(parent, e);
            cancel = e.cancel;
        }
        
        public virtual void Scroll(ref short cancel) {
            DBGridEvents_ScrollEvent e = new DBGridEvents_ScrollEvent(cancel);
            parent.RaiseOnScrollEvent(parent, e);
            cancel = e.cancel;
        }
        
        public virtual void SelChange(ref short cancel) {
            DBGridEvents_SelChangeEvent e = new DBGridEvents_SelChangeEvent(cancel);
            parent.RaiseOnSelChange(parent, e);
            cancel = e.cancel;
        }
        
        public virtual void SplitChange() {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnSplitChange(parent, e);
        }
        
        /// <summary>
        /// The mouse callbacks have only by-value parameters. The event object is purely
        /// informational, and nothing a handler changes is returned.
        /// </summary>
        public virtual void MouseMove(short button, short shift, int x, int y) {
            DBGridEvents_MouseMoveEvent e = new DBGridEvents_MouseMoveEvent(button, shift, x, y);
            parent.RaiseOnMouseMoveEvent(parent, e);
        }
        
        public virtual void MouseDown(short button, short shift, int x, int y) {
            DBGridEvents_MouseDownEvent e = new DBGridEvents_MouseDownEvent(button, shift, x, y);
            parent.RaiseOnMouseDownEvent(parent, e);
        }
        
        public virtual void MouseUp(short button, short shift, int x, int y) {
            DBGridEvents_MouseUpEvent e = new DBGridEvents_MouseUpEvent(button, shift, x, y);
            parent.RaiseOnMouseUpEvent(parent, e);
        }
        
        /// <summary>
        /// keyCode is by reference and is copied back after the event, so a handler can replace the
        /// key code seen by the control. shift is by value, so changes to e.shift are not returned.
        /// </summary>
        public virtual void KeyUp(ref short keyCode, short shift) {
            DBGridEvents_KeyUpEvent e = new DBGridEvents_KeyUpEvent(keyCode, shift);
            parent.RaiseOnKeyUpEvent(parent, e);
            keyCode = e.keyCode;
        }
        
        /// <summary>
        /// As with KeyUp, only keyCode flows back to the control. shift is input only.
        /// </summary>
        public virtual void KeyDown(ref short keyCode, short shift) {
            DBGridEvents_KeyDownEvent e = new DBGridEvents_KeyDownEvent(keyCode, shift);
            parent.RaiseOnKeyDownEvent(parent, e);
            keyCode = e.keyCode;
        }
        
        /// <summary>
        /// keyAscii is copied back after the handlers run, so the value left in e.keyAscii replaces
        /// the one the control passed in.
        /// </summary>
        public virtual void KeyPress(ref short keyAscii) {
            DBGridEvents_KeyPressEvent e = new DBGridEvents_KeyPressEvent(keyAscii);
            parent.RaiseOnKeyPressEvent(parent, e);
            keyAscii = e.keyAscii;
        }
        
        public virtual void Change() {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnChange(parent, e);
        }
        
        /// <summary>
        /// Three of the four parameters are by reference. offSet is by value, so a handler's change
        /// to e.offSet is never returned. startLocation, newLocation and approximatePosition are
        /// copied back in that order after the event has run.
        /// </summary>
        public virtual void UnboundGetRelativeBookmark(ref object startLocation, int offSet, ref object newLocation, ref int approximatePosition) {
            DBGridEvents_UnboundGetRelativeBookmarkEvent e = new DBGridEvents_UnboundGetRelativeBookmarkEvent(startLocation, offSet, newLocation, approximatePosition);
            parent.RaiseOnUnboundGetRelativeBookmark(parent, e);
            // If no handler is attached, or a handler leaves these fields alone, the control gets
            // back exactly the values it passed in.
            startLocation = e.startLocation;
            newLocation = e.newLocation;
            approximatePosition = e.approximatePosition;
        }
        
        /// <summary>
        /// rowBuf is handed to handlers as the same object the control passed in, not a copy.
        /// Handlers fill it through its own members, so no copy-back is needed for it. Only
        /// startLocation is by reference and is reassigned afterwards. readPriorRows is by value,
        /// so changes to it are ignored.
        /// </summary>
        public virtual void UnboundReadData(RowBuffer rowBuf, ref object startLocation, bool readPriorRows) {
            DBGridEvents_UnboundReadDataEvent e = new DBGridEvents_UnboundReadDataEvent(rowBuf, startLocation, readPriorRows);
            parent.RaiseOnUnboundReadData(parent, e);
            startLocation = e.startLocation;
        }
        
        /// <summary>
        /// writeLocation is the only value returned. The RowBuffer goes out as the object the
        /// control supplied, and what a handler does to it is seen through that same reference.
        /// </summary>
        public virtual void UnboundWriteData(RowBuffer rowBuf, ref object writeLocation) {
            DBGridEvents_UnboundWriteDataEvent e = new DBGridEvents_UnboundWriteDataEvent(rowBuf, writeLocation);
            parent.RaiseOnUnboundWriteData(parent, e);
            writeLocation = e.writeLocation;
        }
        
        /// <summary>
        /// newRowBookmark is copied back after the event, so a handler that sets e.newRowBookmark
        /// passes that value to the control. The RowBuffer is shared by reference, as in the read
        /// and write cases.
        /// </summary>
        public virtual void UnboundAddData(RowBuffer rowBuf, ref object newRowBookmark) {
            DBGridEvents_UnboundAddDataEvent e = new DBGridEvents_UnboundAddDataEvent(rowBuf, newRowBookmark);
            parent.RaiseOnUnboundAddData(parent, e);
            newRowBookmark = e.newRowBookmark;
        }
        
        /// <summary>
        /// bookmark is by reference and is copied back, so a handler's replacement value reaches
        /// the control.
        /// </summary>
        public virtual void UnboundDeleteRow(ref object bookmark) {
            DBGridEvents_UnboundDeleteRowEvent e = new DBGridEvents_UnboundDeleteRowEvent(bookmark);
            parent.RaiseOnUnboundDeleteRow(parent, e);
            bookmark = e.bookmark;
        }
        
        /// <summary>
        /// dataError is by value and is only reported to handlers. response is by reference, so
        /// whatever a handler leaves in e.response is what the control receives.
        /// </summary>
        public virtual void Error(short dataError, ref short response) {
            DBGridEvents_ErrorEvent e = new DBGridEvents_ErrorEvent(dataError, response);
            parent.RaiseOnError(parent, e);
            response = e.response;
        }
        
        public virtual void AfterColEdit(short colIndex) {
            DBGridEvents_AfterColEditEvent e = new DBGridEvents_AfterColEditEvent(colIndex);
            parent.RaiseOnAfterColEdit(parent, e);
        }
        
        /// <summary>
        /// keyAscii is by value in this callback, unlike KeyPress, so editing e.keyAscii here has
        /// no effect. Only cancel is copied back.
        /// </summary>
        public virtual void BeforeColEdit(short colIndex, short keyAscii, ref short cancel) {
            DBGridEvents_BeforeColEditEvent e = new DBGridEvents_BeforeColEditEvent(colIndex, keyAscii, cancel);
            parent.RaiseOnBeforeColEdit(parent, e);
            cancel = e.cancel;
        }
        
        public virtual void ColEdit(short colIndex) {
            DBGridEvents_ColEditEvent e = new DBGridEvents_ColEditEvent(colIndex);
            parent.RaiseOnColEdit(parent, e);
        }
        
        public virtual void ButtonClick(short colIndex) {
            DBGridEvents_ButtonClickEvent e = new DBGridEvents_ButtonClickEvent(colIndex);
            parent.RaiseOnButtonClick(parent, e);
        }
        
        /// <summary>
        /// Raised through RaiseOnOnAddNew, whose doubled prefix matches the callback name OnAddNew.
        /// </summary>
        public virtual void OnAddNew() {
            System.EventArgs e = new System.EventArgs();
            parent.RaiseOnOnAddNew(parent, e);
        }
    }
    #endregion

    #region event delegate declarations


    /// <summary>
    ///Represents the method that will handle the AfterColUpdate event.
    /// </summary>
    public delegate void DBGridEvents_AfterColUpdateEventHandler(object sender, DBGridEvents_AfterColUpdateEvent e);
    
    /// <summary>
    ///Represents the method that will handle the BeforeColUpdate event.
    /// </summary>
    public delegate void DBGridEvents_BeforeColUpdateEventHandler(object sender, DBGridEvents_BeforeColUpdateEvent e);
    
    /// <summary>
    ///Represents the method that will handle the BeforeDelete event.
    /// </summary>
    public delegate void DBGridEvents_BeforeDeleteEventHandler(object sender, DBGridEvents_BeforeDeleteEvent e);
    
    /// <summary>
    ///Represents the method that will handle the BeforeInsert event.
    /// </summary>
    public delegate void DBGridEvents_BeforeInsertEventHandler(object sender, DBGridEvents_BeforeInsertEvent e);
    
    /// <summary>
    ///Represents the method that will handle the BeforeUpdate event.
    /// </summary>
    public delegate void DBGridEvents_BeforeUpdateEventHandler(object sender, DBGridEvents_BeforeUpdateEvent e);
    
    /// <summary>
    ///Represents the method that will handle the ColResize event.
    /// </summary>
    public delegate void DBGridEvents_ColResizeEventHandler(object sender, DBGridEvents_ColResizeEvent e);
    
    /// <summary>
    ///Represents the method that will handle the HeadClick event.
    /// </summary>
    public delegate void DBGridEvents_HeadClickEventHandler(object sender, DBGridEvents_HeadClickEvent e);
    
    /// <summary>
    ///Represents the method that will handle the RowColChange event.
    /// </summary>
    public delegate void DBGridEvents_RowColChangeEventHandler(object sender, DBGridEvents_RowColChangeEvent e);
    
    /// <summary>
    ///Represents the method that will handle the RowResize event.
    /// </summary>
    public delegate void DBGridEvents_RowResizeEventHandler(object sender, DBGridEvents_RowResizeEvent e);
    
    /// <summary>
    ///Represents the method that will handle the Scroll event.
    /// </summary>
    public delegate void DBGridEvents_ScrollEventHandler(object sender, DBGridEvents_ScrollEvent e);
    
    /// <summary>
    ///Represents the method that will handle the SelChange event.
    /// </summary>
    public delegate void DBGridEvents_SelChangeEventHandler(object sender, DBGridEvents_SelChangeEvent e);
    
    /// <summary>
    ///Represents the method that will handle the MouseMove event.
    /// </summary>
    public delegate void DBGridEvents_MouseMoveEventHandler(object sender, DBGridEvents_MouseMoveEvent e);
    
    /// <summary>
    ///Represents the method that will handle the MouseDown event.
    /// </summary>
    public delegate void DBGridEvents_MouseDownEventHandler(object sender, DBGridEvents_MouseDownEvent e);
    
    /// <summary>
    ///Represents the method that will handle the MouseUp event.
    /// </summary>
    public delegate void DBGridEvents_MouseUpEventHandler(object sender, DBGridEvents_MouseUpEvent e);
    
    /// <summary>
    ///Represents the method that will handle the KeyUp event.
    /// </summary>
    public delegate void DBGridEvents_KeyUpEventHandler(object sender, DBGridEvents_KeyUpEvent e);
    
    /// <summary>
    ///Represents the method that will handle the KeyDown event.
    /// </summary>
    public delegate void DBGridEvents_KeyDownEventHandler(object sender, DBGridEvents_KeyDownEvent e);
    
    /// <summary>
    ///Represents the method that will handle the KeyPress event.
    /// </summary>
    public delegate void DBGridEvents_KeyPressEventHandler(object sender, DBGridEvents_KeyPressEvent e);
    
    /// <summary>
    ///Represents the method that will handle the UnboundGetRelativeBookmark event.
    /// </summary>
    public delegate void DBGridEvents_UnboundGetRelativeBookmarkEventHandler(object sender, DBGridEvents_UnboundGetRelativeBookmarkEvent e);
    
    /// <summary>
    ///Represents the method that will handle the UnboundReadData event.
    /// </summary>
    public delegate void DBGridEvents_UnboundReadDataEventHandler(object sender, DBGridEvents_UnboundReadDataEvent e);
    
    /// <summary>
    ///Represents the method that will handle the UnboundWriteData event.
    /// </summary>
    public delegate void DBGridEvents_UnboundWriteDataEventHandler(object sender, DBGridEvents_UnboundWriteDataEvent e);
    
    /// <summary>
    ///Represents the method that will handle the UnboundAddData event.
    /// </summary>
    public delegate void DBGridEvents_UnboundAddDataEventHandler(object sender, DBGridEvents_UnboundAddDataEvent e);
    
    /// <summary>
    ///Represents the method that will handle the UnboundDeleteRow event.
    /// </summary>
    public delegate void DBGridEvents_UnboundDeleteRowEventHandler(object sender, DBGridEvents_UnboundDeleteRowEvent e);
    
    /// <summary>
    ///Represents the method that will handle the AfterColEdit event.
    /// </summary>
    public delegate void DBGridEvents_AfterColEditEventHandler(object sender, DBGridEvents_AfterColEditEvent e);
    
    /// <summary>
    ///Represents the method that will handle the BeforeColEdit event.
    /// </summary>
    public delegate void DBGridEvents_BeforeColEditEventHandler(object sender, DBGridEvents_BeforeColEditEvent e);
    
    /// <summary>
    ///Represents the method that will handle the ColEdit event.
    /// </summary>
    public delegate void DBGridEvents_ColEditEventHandler(object sender, DBGridEvents_ColEditEvent e);
    
    /// <summary>
    ///Represents the method that will handle the ButtonClick event.
    /// </summary>
    public delegate void DBGridEvents_ButtonClickEventHandler(object sender, DBGridEvents_ButtonClickEvent e);
    
    /// <summary>
    ///Represents the method that will handle the Error event.
    /// </summary>
    public delegate void DBGridEvents_ErrorEventHandler(object sender, DBGridEvents_ErrorEvent e);
    #endregion
}
