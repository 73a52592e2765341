#pragma warning disable 1591

namespace AxMSDBCtls
{
    using System;
    using System.Windows.Forms;
    using System.Runtime.InteropServices;

  /// <summary>
  /// Occurs when the user presses the left mouse button and then releases it while the pointer is on the control.
  /// </summary>
    [ComVisible(true)]
    public delegate void DDBComboEvents_ClickEventHandler(object sender, DDBComboEvents_ClickEvent e);

    /// <summary>
    /// Occurs when the user double-clicks the control.
    /// </summary>
    [ComVisible(true)]
    public delegate void DDBComboEvents_DblClickEventHandler(object sender, DDBComboEvents_DblClickEvent e);

    /// <summary>
    /// Occurs when the user presses a key while the control has focus.
    /// </summary>
    [ComVisible(true)]
    public delegate void DDBComboEvents_KeyDownEventHandler(object sender, DDBComboEvents_KeyDownEvent e);

    /// <summary>
    /// Occurs when the user presses and releases an ANSI key.
    /// </summary>
    [ComVisible(true)]
    public delegate void DDBComboEvents_KeyPressEventHandler(object sender, DDBComboEvents_KeyPressEvent e);

    /// <summary>
    /// Occurs when the user releases a key while the control has focus.
    /// </summary>
    [ComVisible(true)]
    public delegate void DDBComboEvents_KeyUpEventHandler(object sender, DDBComboEvents_KeyUpEvent e);

    /// <summary>
    /// Occurs when the user presses a mouse button.
    /// </summary>
    [ComVisible(true)]
    public delegate void DDBComboEvents_MouseDownEventHandler(object sender, DDBComboEvents_MouseDownEvent e);

    /// <summary>
    /// Occurs when the user moves the mouse.
    /// </summary>
    [ComVisible(true)]
    public delegate void DDBComboEvents_MouseMoveEventHandler(object sender, DDBComboEvents_MouseMoveEvent e);

    /// <summary>
    /// Occurs when the user releases a mouse button.
    /// </summary>
    [ComVisible(true)]
    public delegate void DDBComboEvents_MouseUpEventHandler(object sender, DDBComboEvents_MouseUpEvent e);

    /// <summary>
    /// Occurs when the text in the Text property changes, either programmatically or through user interaction.
    /// </summary>
    [ComVisible(true)]
    public delegate void DDBComboEvents_ChangeEventHandler(object sender, System.EventArgs e);

    /// <summary>
    /// Occurs when an OLE drag/drop operation is initiated either manually or because automatic drag mode is in effect.
    /// </summary>
    [ComVisible(true)]
    public delegate void DDBComboEvents_OLEStartDragEventHandler(object sender, DDBComboEvents_OLEStartDragEvent e);

    /// <summary>
    /// Occurs at the source of an OLE drag/drop operation when the mouse cursor needs to be changed.
    /// </summary>
    [ComVisible(true)]
    public delegate void DDBComboEvents_OLEGiveFeedbackEventHandler(object sender, DDBComboEvents_OLEGiveFeedbackEvent e);

    /// <summary>
    /// Occurs at the source of an OLE drag/drop operation when the drop target requests data that was not provided to the OLEDragDrop event.
    /// </summary>
    [ComVisible(true)]
    public delegate void DDBComboEvents_OLESetDataEventHandler(object sender, DDBComboEvents_OLESetDataEvent e);

    /// <summary>
    /// Occurs at the source of an OLE drag/drop operation when the operation is complete.
    /// </summary>
    [ComVisible(true)]
    public delegate void DDBComboEvents_OLECompleteDragEventHandler(object sender, DDBComboEvents_OLECompleteDragEvent e);

    /// <summary>
    /// Occurs when the mouse is moved over a control during an OLE drag/drop operation.
    /// </summary>
    [ComVisible(true)]
    public delegate void DDBComboEvents_OLEDragOverEventHandler(object sender, DDBComboEvents_OLEDragOverEvent e);

    /// <summary>
    /// Occurs on the drop target after the mouse button is released over the drop target.
    /// </summary>
    [ComVisible(true)]
    public delegate void DDBComboEvents_OLEDragDropEventHandler(object sender, DDBComboEvents_OLEDragDropEvent e);

    /// <summary>
    /// Implements the control's COM event interface. For each COM call it builds an EventArgs
    /// object, raises the matching .NET event on the parent, and then copies every writable
    /// argument field back into the ref parameters. That copy-back is how a handler's changes reach
    /// the control.
    /// </summary>
    internal class AxDBComboEventMulticaster : MSDBCtls.DDBComboEvents
    {
        /// <summary>
        /// Never null after construction. Every callback dereferences it without a check.
        /// </summary>
        private AxDBCombo parent;

        public AxDBComboEventMulticaster(AxDBCombo parent) {
            this.parent = parent;
        }

        public void Click(short Area) {
            DDBComboEvents_ClickEvent e = new DDBComboEvents_ClickEvent();
            parent.RaiseOnClickEvent(parent, e);
        }

        public void DblClick(short Area) {
            DDBComboEvents_DblClickEvent e = new DDBComboEvents_DblClickEvent();
            parent.RaiseOnDblClick(parent, e);
        }

        /// <summary>
        /// The copy-back must come after the raise: a handler may replace KeyCode, and assigning it
        /// back to the ref parameter lets the control see the new key. Shift is read-only in the
        /// args, so it is not returned.
        /// </summary>
        public void KeyDown(ref short KeyCode, short Shift) {
            DDBComboEvents_KeyDownEvent e = new DDBComboEvents_KeyDownEvent(KeyCode, Shift);
            parent.RaiseOnKeyDownEvent(parent, e);
            KeyCode = e.KeyCode;
        }

        /// <summary>
        /// Any KeyAscii value a handler sets is written back. This lets handlers change the
        /// character the control receives.
        /// </summary>
        public void KeyPress(ref short KeyAscii) {
            DDBComboEvents_KeyPressEvent e = new DDBComboEvents_KeyPressEvent(KeyAscii);
            parent.RaiseOnKeyPressEvent(parent, e);
            KeyAscii = e.KeyAscii;
        }

        public void KeyUp(ref short KeyCode, short Shift) {
            DDBComboEvents_KeyUpEvent e = new DDBComboEvents_KeyUpEvent(KeyCode, Shift);
            parent.RaiseOnKeyUpEvent(parent, e);
            KeyCode = e.KeyCode;
        }

        /// <summary>
        /// The mouse events pass their parameters by value, so nothing a handler does flows back to
        /// the control.
        /// </summary>
        public void MouseDown(short Button, short Shift, int x, int y) {
            DDBComboEvents_MouseDownEvent e = new DDBComboEvents_MouseDownEvent(Button, Shift, x, y);
            parent.RaiseOnMouseDownEvent(parent, e);
        }

        public void MouseMove(short Button, short Shift, int x, int y) {
            DDBComboEvents_MouseMoveEvent e = new DDBComboEvents_MouseMoveEvent(Button, Shift, x, y);
            parent.RaiseOnMouseMoveEvent(parent, e);
        }

        public void MouseUp(short Button, short Shift, int x, int y) {
            DDBComboEvents_MouseUpEvent e = new DDBComboEvents_MouseUpEvent(Button, Shift, x, y);
            parent.RaiseOnMouseUpEvent(parent, e);
        }

        public void Change() {
            EventArgs e = new EventArgs();
            parent.RaiseOnChange(parent, e);
        }

        /// <summary>
        /// Both ref values flow back, so a handler can supply the drag data and narrow the allowed
        /// effects before the drag starts.
        /// </summary>
        public void OLEStartDrag(ref MSDBCtls.DataObject Data, ref int AllowedEffects) {
            DDBComboEvents_OLEStartDragEvent e = new DDBComboEvents_OLEStartDragEvent(Data, AllowedEffects);
            parent.RaiseOnOLEStartDrag(parent, e);
            Data = (MSDBCtls.DataObject)e.Data;
            AllowedEffects = e.AllowedEffects;
        }

        /// <summary>
        /// Effect and DefaultCursors flow back, so a handler can alter the reported effect and take
        /// over cursor display.
        /// </summary>
        public void OLEGiveFeedback(ref int Effect, ref bool DefaultCursors) {
            DDBComboEvents_OLEGiveFeedbackEvent e = new DDBComboEvents_OLEGiveFeedbackEvent(Effect, DefaultCursors);
            parent.RaiseOnOLEGiveFeedback(parent, e);
            Effect = e.Effect;
            DefaultCursors = e.DefaultCursors;
        }

        /// <summary>
        /// Data and DataFormat are returned to the drag source after the handler runs.
        /// </summary>
        public void OLESetData(ref MSDBCtls.DataObject Data, ref short DataFormat) {
            DDBComboEvents_OLESetDataEvent e = new DDBComboEvents_OLESetDataEvent(Data, DataFormat);
            parent.RaiseOnOLESetData(parent, e);
            Data = (MSDBCtls.DataObject)e.Data;
            DataFormat = (short)e.DataFormat;
        }

        public void OLECompleteDrag(ref int Effect) {
            DDBComboEvents_OLECompleteDragEvent e = new DDBComboEvents_OLECompleteDragEvent(Effect);
            parent.RaiseOnOLECompleteDrag(parent, e);
            Effect = e.Effect;
        }

        /// <summary>
        /// Data is read-only in the args and is not copied back. Every other ref value, including
        /// coordinates and State, is returned even if the handler left it unchanged.
        /// </summary>
        public void OLEDragOver(ref MSDBCtls.DataObject Data, ref int Effect, ref short Button, ref short Shift, ref float x, ref float y, ref short State) {
            DDBComboEvents_OLEDragOverEvent e = new DDBComboEvents_OLEDragOverEvent(Data, Effect, Button, Shift, x, y, State);
            parent.RaiseOnOLEDragOver(parent, e);
            Effect = e.Effect;
            Button = (short)e.Button;
            Shift = (short)e.Shift;
            x = e.X;
            y = e.Y;
            State = (short)e.State;
        }

        /// <summary>
        /// Unlike OLEDragOver, Data is writable here and is copied back along with the other
        /// values.
        /// </summary>
        public void OLEDragDrop(ref MSDBCtls.DataObject Data, ref int Effect, ref short Button, ref short Shift, ref float x, ref float y) {
            DDBComboEvents_OLEDragDropEvent e = new DDBComboEvents_OLEDragDropEvent(Data, Effect, Button, Shift, x, y);
            parent.RaiseOnOLEDragDrop(parent, e);
            Data = (MSDBCtls.DataObject)e.Data;
            Effect = e.Effect;
            Button = (short)e.Button;
            Shift = (short)e.Shift;
            x = e.X;
            y = e.Y;
        }
    }

    /// <summary>
    ///Provides data for the ClickEvent event.
    ///</summary>
    public class DDBComboEvents_ClickEvent : EventArgs {

        /// <summary>
        ///Provides data for the ClickEvent event.
        ///</summary>
        public DDBComboEvents_ClickEvent() {
        }
    }

    /// <summary>
    ///Provides data for the DblClick event.
    ///</summary>
    public class DDBComboEvents_DblClickEvent : EventArgs {

        /// <summary>
        ///Provides data for the DblClick event.
        ///</summary>
        public DDBComboEvents_DblClickEvent() {
        }
    }

    /// <summary>
    ///Provides data for the KeyDownEvent event.
    ///</summary>
    public class DDBComboEvents_KeyDownEvent : EventArgs {

        /// <summary>
        /// The fields start from the values the control passed in. Only KeyCode can be changed by a
        /// handler.
        /// </summary>
        private short keyCode;
        private short shift;

        /// <summary>
        ///Provides data for the KeyDown event.
        ///</summary>
        public DDBComboEvents_KeyDownEvent(short keyCode, short shift) {
            this.keyCode = keyCode;
            this.shift = shift;
        }
        /// <summary>
        ///Returns/Sets the key code resulting from the keydown event.
        ///</summary>
        public short KeyCode {
            get {
                return this.keyCode;
            }
            set {
                this.keyCode = value;
            }
        }
        /// <summary>
        ///[Read-Only] Returns the keyboard-buffer value 
        ///   (shift state) for shift + CTRL + ALT keys
        ///</summary>
        public short Shift {
            get {
                return this.shift;
            }
        }
    }

    /// <summary>
    ///Provides data for the KeyPressEvent event.
    ///</summary>
    public class DDBComboEvents_KeyPressEvent : EventArgs {

        /// <summary>
        /// Starts as the character code from the control. The multicaster copies any value a
        /// handler assigns back to the control.
        /// </summary>
        private short keyAscii;

        /// <summary>
        ///Provides data for the KeyPressEvent event.
        ///</summary>
        public DDBComboEvents_KeyPressEvent(short keyAscii) {
            this.keyAscii = keyAscii;
        }
        /// <summary>
        ///Returns/Sets the standard numeric ANSI keycode.
        ///</summary>
        public short KeyAscii {
            get {
                return this.keyAscii;
            }
            set {
                this.keyAscii = value;
            }
        }
    }

    /// <summary>
    ///Provides data for the KeyUp event.
    ///</summary>
    public class DDBComboEvents_KeyUpEvent : EventArgs {

        private short keyCode;
        private short shift;

        /// <summary>
        ///Provides data for the KeyUp event.
        ///</summary>
        public DDBComboEvents_KeyUpEvent(short keyCode, short shift) {
            this.keyCode = keyCode;
            this.shift = shift;
        }
        /// <summary>
        ///Returns/Sets the key code resulting from the keyup event.
        ///</summary>
        public short KeyCode {
            get {
                return this.keyCode;
            }
            set {
                this.keyCode = value;
            }
        }
        /// <summary>
        ///[Read-Only] Returns the keyboard-buffer value 
        ///	(shift state) for shift + CTRL + ALT keys
        ///</summary>
        public short Shift {
            get {
                return this.shift;
            }
        }
    }

    /// <summary>
    ///Provides data for the MouseDownEvent event.
    ///</summary>
    public class DDBComboEvents_MouseDownEvent : EventArgs {

        /// <summary>
        /// These values come from by-value COM parameters. They are read-only because a change
        /// could never reach the control.
        /// </summary>
        private short button;
        private short shift;
        private float x;
        private float y;

        /// <summary>
        ///Provides data for the MouseDown event.
        ///</summary>
        public DDBComboEvents_MouseDownEvent(short button, short shift, float x, float y) {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
        /// <summary>
        ///[Read-Only] Returns the actual button that caused the 
        ///	mousedown event.
        ///</summary>
        public short Button {
            get {
                return this.button;
            }
        }
        /// <summary>
        ///[Read-Only] Returns the keyboard-buffer value state for 
        ///	Shift + CTRL + ALT.
        ///</summary>
        public short Shift {
            get {
                return this.shift;
            }
        }
        /// <summary>
        ///[Read-Only] Returns the X position of the mouse pointer 
        ///	when the mousedown event occurs.
        ///</summary>
        public float X {
            get {
                return this.x;
            }
        }
        /// <summary>
        ///[Read-Only] Returns the Y position of the mouse pointer 
        ///when the mousedown event occurs.
        ///</summary>
        public float Y {
            get {
                return this.y;
            }
        }
    }

    /// <summary>
    ///Provides data for the MouseMoveEvent event.
    ///</summary>
    public class DDBComboEvents_MouseMoveEvent : EventArgs {

        /// <summary>
        /// Button may combine several buttons here, since it describes what is held during a move.
        /// It is an opaque short passed through unchanged.
        /// </summary>
        private short button;
        private short shift;
        private float x;
        private float y;

        /// <summary>
        ///Provides data for the MouseMove event.
        ///</summary>
        public DDBComboEvents_MouseMoveEvent(short button, short shift, float x, float y) {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
        /// <summary>
        ///[Read-Only] Returns the mouse buttons that are pressed 
        ///	while the mouse moves.
        ///</summary>
        public short Button {
            get {
                return this.button;
            }
        }
        /// <summary>
        ///[Read-Only] Returns the keyboard-buffer value state 
        ///for Shift + CTRL + ALT.
        ///</summary>
        public short Shift {
            get {
                return this.shift;
            }
        }
        /// <summary>
        ///[Read-Only] Returns the X position of the mouse pointer 
        ///when the mousemove event occurs.
        ///</summary>
        public float X {
            get {
                return this.x;
            }
        }
        /// <summary>
        ///[Read-Only] Returns the Y position of the mouse pointer 
        ///when the mousemove event occurs.
        ///</summary>
        public float Y {
            get {
                return this.y;
            }
        }
    }

    /// <summary>
    ///Provides data for the MouseUpEvent event.
    ///</summary>
    public class DDBComboEvents_MouseUpEvent : EventArgs {

        private short button;
        private short shift;
        private float x;
        private float y;

        /// <summary>
        ///Provides data for the MouseUp event.
        ///</summary>
        public DDBComboEvents_MouseUpEvent(short button, short shift, float x, float y) {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
        /// <summary>
        ///[Read-Only] Returns the actual button that caused the 
        ///	mouseup event.
        ///</summary>
        public short Button {
            get {
                return this.button;
            }
        }
        /// <summary>
        ///[Read-Only] Returns the keyboard-buffer value state for 
        ///	Shift + CTRL + ALT.
        ///</summary>
        public short Shift {
            get {
                return this.shift;
            }
        }
        /// <summary>
        ///[Read-Only] Returns the X position of the mouse pointer 
        ///	when the mouseup event occurs.
        ///</summary>
        public float X {
            get {
                return this.x;
            }
        }
        /// <summary>
        ///[Read-Only] Returns the Y position of the mouse pointer 
        ///when the mouseup event occurs.
        ///</summary>
        public float Y {
            get {
                return this.y;
            }
        }
    }

    /// <summary>
    ///Provides data for the OLEStartDrag event.
    ///</summary>
    public class DDBComboEvents_OLEStartDragEvent : EventArgs {

        /// <summary>
        /// Both fields are writable and are read back by the multicaster after the handlers run.
        /// Data may be null when the control passes none.
        /// </summary>
        private object data;
        private int allowedEffects;

        /// <summary>
        ///Provides data for the OLEStartDrag event.
        ///</summary>
        public DDBComboEvents_OLEStartDragEvent(object data, int allowedEffects) {
            this.data = data;
            this.allowedEffects = allowedEffects;
        }
        /// <summary>
        ///Returns/sets the object containing the data to be dragged.
        ///</summary>
        public object Data {
            get {
                return this.data;
            }
            set {
                this.data = value;
            }
        }
        /// <summary>
        ///Returns/sets the values indicating the allowed effects 
        ///(copy, move, and so on) of the drag operation.
        ///</summary>
        public int AllowedEffects {
            get {
                return this.allowedEffects;
            }
            set {
                this.allowedEffects = value;
            }
        }
    }

    /// <summary>
    ///Provides data for the OLEGiveFeedback event.
    ///</summary>
    public class DDBComboEvents_OLEGiveFeedbackEvent : EventArgs {

        /// <summary>
        /// The state a handler leaves behind is what the multicaster returns to the control as the
        /// final effect and cursor choice.
        /// </summary>
        private int effect;
        private bool defaultCursors;

        /// <summary>
        ///Provides data for the OLEGiveFeedback event.
        ///</summary>
        public DDBComboEvents_OLEGiveFeedbackEvent(int effect, bool defaultCursors) {
            this.effect = effect;
            this.defaultCursors = defaultCursors;
        }
        /// <summary>
        ///Returns/sets a value indicating the type of drop action 
        ///that must occur in an OLE drag/drop operation.
        ///</summary>
        public int Effect {
            get {
                return this.effect;
            }
            set {
                this.effect = value;
            }
        }
        /// <summary>
        ///Returns/sets a value that determines whether default mouse 
        ///cursors are used for OLE drag/drop operations.
        ///</summary>
        public bool DefaultCursors {
            get {
                return this.defaultCursors;
            }
            set {
                this.defaultCursors = value;
            }
        }
    }

    /// <summary>
    ///Provides data for the OLESetData event.
    ///</summary>
    public class DDBComboEvents_OLESetDataEvent : EventArgs {

        /// <summary>
        /// The drag source fills Data in the requested DataFormat. The multicaster then returns
        /// both fields to the control.
        /// </summary>
        private object data;
        private int dataFormat;

        /// <summary>
        ///Provides data for the OLESetData event.
        ///</summary>
        public DDBComboEvents_OLESetDataEvent(object data, int dataFormat) {
            this.data = data;
            this.dataFormat = dataFormat;
        }
        /// <summary>
        ///Returns/sets the object that receives the requested data.
        ///</summary>
        public object Data {
            get {
                return this.data;
            }
            set {
                this.data = value;
            }
        }
        /// <summary>
        ///Returns/sets the format of the data that is requested.
        ///</summary>
        public int DataFormat {
            get {
                return this.dataFormat;
            }
            set {
                this.dataFormat = value;
            }
        }
    }

    /// <summary>
    ///Provides data for the OLECompleteDrag event.
    ///</summary>
    public class DDBComboEvents_OLECompleteDragEvent : EventArgs {

        /// <summary>
        /// Writable, but this is reported when the drag has already ended. The multicaster still
        /// copies it back.
        /// </summary>
        private int effect;

        /// <summary>
        ///Provides data for the OLECompleteDrag event.
        ///</summary>
        public DDBComboEvents_OLECompleteDragEvent(int effect) {
            this.effect = effect;
        }
        /// <summary>
        ///Returns/sets a value indicating the type of drop action 
        ///that occurred in an OLE drag/drop operation.
        ///</summary>
        public int Effect {
            get {
                return this.effect;
            }
            set {
                this.effect = value;
            }
        }
    }

    /// <summary>
    ///Provides data for the OLEDragOver event.
    ///</summary>
    public class DDBComboEvents_OLEDragOverEvent : EventArgs {

        /// <summary>
        /// All fields except data can be changed by a handler and are returned to the control. Data
        /// has no setter, so the multicaster never returns it.
        /// </summary>
        private object data;
        private int effect;
        private int button;
        private int shift;
        private float x;
        private float y;
        private int state;

        /// <summary>
        ///Provides data for the OLEDragOver event.
        ///</summary>
        public DDBComboEvents_OLEDragOverEvent(object data, int effect, int button, int shift, float x, float y, int state) {
            this.data = data;
            this.effect = effect;
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
            this.state = state;
        }
        /// <summary>
        ///[Read-Only] Contains the data being 
        ///dragged.
        ///</summary>
        public object Data {
            get {
                return this.data;
            }
        }
        /// <summary>
        ///Returns/sets a value indicating the type of drop 
        ///action that must occur in an OLE drag/drop operation.
        ///</summary>
        public int Effect {
            get {
                return this.effect;
            }
            set {
                this.effect = value;
            }
        }
        /// <summary>
        ///Returns/sets a value indicating which mouse buttons 
        ///are pressed during the drag.
        ///</summary>
        public int Button {
            get {
                return this.button;
            }
            set {
                this.button = value;
            }
        }
        /// <summary>
        ///Returns/sets a value indicating the state of the shift, ctrl, and 
        ///	alt keys when the drag event occurred.
        ///</summary>
        public int Shift {
            get {
                return this.shift;
            }
            set {
                this.shift = value;
            }
        }
        /// <summary>
        ///Returns/sets the horizontal(x) position of the mouse.
        ///</summary>
        public float X {
            get {
                return this.x;
            }
            set {
                this.x = value;
            }
        }
        /// <summary>
        ///Returns/sets the vertical(y) position of the mouse.
        ///</summary>
        public float Y {
            get {
                return this.y;
            }
            set {
                this.y = value;
            }
        }
        /// <summary>
        ///Returns/sets a value indicating the transition state 
        ///	of the drag/drop operation.
        ///</summary>
        public int State {
            get {
                return this.state;
            }
            set {
                this.state = value;
            }
        }
    }

    /// <summary>
    ///Provides data for the OLEDragDrop event.
    ///</summary>
    public class DDBComboEvents_OLEDragDropEvent : EventArgs {

        /// <summary>
        /// Every field is writable, and all six are copied back to the control after the handlers
        /// run.
        /// </summary>
        private object data;
        private int effect;
        private int button;
        private int shift;
        private float x;
        private float y;

        /// <summary>
        ///Provides data for the OLEDragDrop event.
        ///</summary>
        public DDBComboEvents_OLEDragDropEvent(object data, int effect, int button, int shift, float x, float y) {
            this.data = data;
            this.effect = effect;
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
        /// <summary>
        ///Returns/sets the data being dragged.
        ///</summary>
        public object Data {
            get {
                return this.data;
            }
            set {
                this.data = value;
            }
        }
        /// <summary>
        ///Returns/Sets a value indicating the type of drop action that 
        ///	must occur in an OLE drag/drop operation.
        ///</summary>
        public int Effect {
            get {
                return this.effect;
            }
            set {
                this.effect = value;
            }
        }
        /// <summary>
        ///Returns/sets a value indicating which mouse buttons 
        ///are pressed when the data is dropped.
        ///</summary>
        public int Button {
            get {
                return this.button;
            }
            set {
                this.button = value;
            }
        }
        /// <summary>
        ///Returns/sets a value indicating whether the Shift, CTRL, or
        ///		ALT keys are pressed when an OLE drag-and-drop
        ///		event occurs.
        ///</summary>
        public int Shift {
            get {
                return this.shift;
            }
            set {
                this.shift = value;
            }
        }
        /// <summary>
        ///Returns/sets the horizontal-x position of the 
        ///		mouse pointer when the data is dropped.
        ///</summary>
        public float X {
            get {
                return this.x;
            }
            set {
                this.x = value;
            }
        }
        /// <summary>
        ///Returns/sets the vertical-y position of the 
        ///		mouse pointer when the data is dropped.
        ///</summary>
        public float Y {
            get {
                return this.y;
            }
            set {
                this.y = value;
            }
        }
    }
}

#pragma warning restore 1591
