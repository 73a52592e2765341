/*
 * Holds the handler delegates and argument classes for the list control's events, plus the sink
 * that turns the control's COM event calls into .NET events. AxDBList creates one
 * AxDBListEventMulticaster in CreateSink or in its CreateHandle fallback. For each call, the
 * multicaster copies the arguments into a new argument object, raises the event through AxDBList's
 * internal Raise methods, and then writes the ref parameters back from that object. That order
 * lets a handler's edits reach the control. Mouse calls have no ref parameters, so edits to their
 * arguments go nowhere.
 */
namespace AxMSDBCtls
{
	/// <summary>
	/// Every delegate here takes a sender and a mutable argument object, and the multicaster always
	/// passes the AxDBList itself as sender.
	/// </summary>
	public delegate void DDBListEvents_KeyDownEventHandler(object sender, DDBListEvents_KeyDownEvent e);
	public delegate void DDBListEvents_KeyPressEventHandler(object sender, DDBListEvents_KeyPressEvent e);
	public delegate void DDBListEvents_KeyUpEventHandler(object sender, DDBListEvents_KeyUpEvent e);
	public delegate void DDBListEvents_MouseDownEventHandler(object sender, DDBListEvents_MouseDownEvent e);
	public delegate void DDBListEvents_MouseMoveEventHandler(object sender, DDBListEvents_MouseMoveEvent e);
	public delegate void DDBListEvents_MouseUpEventHandler(object sender, DDBListEvents_MouseUpEvent e);
	public delegate void DDBListEvents_OLEStartDragEventHandler(object sender, DDBListEvents_OLEStartDragEvent e);
	public delegate void DDBListEvents_OLEGiveFeedbackEventHandler(object sender, DDBListEvents_OLEGiveFeedbackEvent e);
	public delegate void DDBListEvents_OLESetDataEventHandler(object sender, DDBListEvents_OLESetDataEvent e);
	public delegate void DDBListEvents_OLECompleteDragEventHandler(object sender, DDBListEvents_OLECompleteDragEvent e);
	public delegate void DDBListEvents_OLEDragOverEventHandler(object sender, DDBListEvents_OLEDragOverEvent e);
	public delegate void DDBListEvents_OLEDragDropEventHandler(object sender, DDBListEvents_OLEDragDropEvent e);

	/// <summary>
	/// The four fields come in by value from the sink. A handler may change them, but nothing is
	/// copied back to the control.
	/// </summary>
	public class DDBListEvents_MouseDownEvent
	{
		public short button;
		public short shift;
		public int x;
		public int y;

		public DDBListEvents_MouseDownEvent(short button, short shift, int x, int y)
		{
			this.button = button;
			this.shift = shift;
			this.x = x;
			this.y = y;
		}
	}

	/// <summary>
	/// The layout is the same as MouseDown. Mouse moves also have no write-back path.
	/// </summary>
	public class DDBListEvents_MouseMoveEvent
	{
		public short button;
		public short shift;
		public int x;
		public int y;

		public DDBListEvents_MouseMoveEvent(short button, short shift, int x, int y)
		{
			this.button = button;
			this.shift = shift;
			this.x = x;
			this.y = y;
		}
	}

	public class DDBListEvents_MouseUpEvent
	{
		public short button;
		public short shift;
		public int x;
		public int y;

		public DDBListEvents_MouseUpEvent(short button, short shift, int x, int y)
		{
			this.button = button;
			this.shift = shift;
			this.x = x;
			this.y = y;
		}
	}

	/// <summary>
	/// The sink copies both fields back after the handlers return. A handler can swap the data
	/// object or change the allowed effects the control sees.
	/// </summary>
	public class DDBListEvents_OLEStartDragEvent
	{
		public MSDBCtls.DataObject data;
		public int allowedEffects;

		public DDBListEvents_OLEStartDragEvent(MSDBCtls.DataObject data, int allowedEffects)
		{
			this.data = data;
			this.allowedEffects = allowedEffects;
		}
	}

	/// <summary>
	/// Both effect and defaultCursors are written back to the control's ref parameters once the
	/// handlers have run.
	/// </summary>
	public class DDBListEvents_OLEGiveFeedbackEvent
	{
		public int effect;
		public bool defaultCursors;

		public DDBListEvents_OLEGiveFeedbackEvent(int effect, bool defaultCursors)
		{
			this.effect = effect;
			this.defaultCursors = defaultCursors;
		}
	}

	/// <summary>
	/// Both data and dataFormat go back to the control after the handlers run.
	/// </summary>
	public class DDBListEvents_OLESetDataEvent
	{
		public MSDBCtls.DataObject data;
		public short dataFormat;

		public DDBListEvents_OLESetDataEvent(MSDBCtls.DataObject data, short dataFormat)
		{
			this.data = data;
			this.dataFormat = dataFormat;
		}
	}

	/// <summary>
	/// Only effect is carried, and any change to it is returned to the control.
	/// </summary>
	public class DDBListEvents_OLECompleteDragEvent
	{
		public int effect;

		public DDBListEvents_OLECompleteDragEvent(int effect)
		{
			this.effect = effect;
		}
	}

	/// <summary>
	/// Unlike the mouse classes, x and y are floats here. All seven fields, including button, shift
	/// and state, are copied back into the control's ref parameters.
	/// </summary>
	public class DDBListEvents_OLEDragOverEvent
	{
		public MSDBCtls.DataObject data;
		public int effect;
		public short button;
		public short shift;
		public float x;
		public float y;
		public short state;

		public DDBListEvents_OLEDragOverEvent(MSDBCtls.DataObject data, int effect, short button, short shift, float x, float y, short state)
		{
			this.data = data;
			this.effect = effect;
			this.button = button;
			this.shift = shift;
			this.x = x;
			this.y = y;
			this.state = state;
		}
	}

	/// <summary>
	/// This matches the OLEDragOver layout without state, and all six fields are written back.
	/// </summary>
	public class DDBListEvents_OLEDragDropEvent
	{
		public MSDBCtls.DataObject data;
		public int effect;
		public short button;
		public short shift;
		public float x;
		public float y;

		public DDBListEvents_OLEDragDropEvent(MSDBCtls.DataObject data, int effect, short button, short shift, float x, float y)
		{
			this.data = data;
			this.effect = effect;
			this.button = button;
			this.shift = shift;
			this.x = x;
			this.y = y;
		}
	}

	/// <summary>
	/// Implements the list's COM event interface: each call raises the matching event on the
	/// parent and copies what a handler changed back into the ref parameters.
	/// </summary>
	internal class AxDBListEventMulticaster : MSDBCtls.DDBListEvents
	{
		/// <summary>
		/// This is the AxDBList whose Raise methods receive every event. It is also the sender for
		/// each event.
		/// </summary>
		private AxDBList parent;

		public AxDBListEventMulticaster(AxDBList parent)
		{
			this.parent = parent;
		}

		public virtual void Click()
		{
			// Click and DblClick carry no data, so the shared EventArgs.Empty is passed rather
			// than a new object.
			parent.RaiseOnClickEvent(parent, System.EventArgs.Empty);
		}

		public virtual void DblClick()
		{
			parent.RaiseOnDblClick(parent, System.EventArgs.Empty);
		}

		public virtual void KeyDown(ref short KeyCode, short Shift)
		{
			DDBListEvents_KeyDownEvent e = new DDBListEvents_KeyDownEvent(KeyCode, Shift);
			parent.RaiseOnKeyDownEvent(parent, e);
			// Only KeyCode is a ref parameter. If a handler sets keyCode to 0, the control gets 0
			// back, while a changed shift is dropped.
			KeyCode = e.keyCode;
		}

		public virtual void KeyPress(ref short KeyAscii)
		{
			DDBListEvents_KeyPressEvent e = new DDBListEvents_KeyPressEvent(KeyAscii);
			parent.RaiseOnKeyPressEvent(parent, e);
			// The possibly edited character code goes back to the control through the ref
			// parameter.
			KeyAscii = e.keyAscii;
		}

		public virtual void KeyUp(ref short KeyCode, short Shift)
		{
			DDBListEvents_KeyUpEvent e = new DDBListEvents_KeyUpEvent(KeyCode, Shift);
			parent.RaiseOnKeyUpEvent(parent, e);
			// As in KeyDown, only the key code returns, and shift changes are lost.
			KeyCode = e.keyCode;
		}

		public virtual void MouseDown(short Button, short Shift, int x, int y)
		{
			// A new argument object is built for each call and then discarded after the handlers
			// run.
			parent.RaiseOnMouseDownEvent(parent, new DDBListEvents_MouseDownEvent(Button, Shift, x, y));
		}

		public virtual void MouseMove(short Button, short Shift, int x, int y)
		{
			parent.RaiseOnMouseMoveEvent(parent, new DDBListEvents_MouseMoveEvent(Button, Shift, x, y));
		}

		public virtual void MouseUp(short Button, short Shift, int x, int y)
		{
			parent.RaiseOnMouseUpEvent(parent, new DDBListEvents_MouseUpEvent(Button, Shift, x, y));
		}

		public virtual void OLEStartDrag(ref MSDBCtls.DataObject Data, ref int AllowedEffects)
		{
			DDBListEvents_OLEStartDragEvent e = new DDBListEvents_OLEStartDragEvent(Data, AllowedEffects);
			parent.RaiseOnOLEStartDrag(parent, e);
			// The write-back happens even when no handler is attached, and it then returns the
			// values unchanged.
			Data = e.data;
			AllowedEffects = e.allowedEffects;
		}

		public virtual void OLEGiveFeedback(ref int Effect, ref bool DefaultCursors)
		{
			DDBListEvents_OLEGiveFeedbackEvent e = new DDBListEvents_OLEGiveFeedbackEvent(Effect, DefaultCursors);
			parent.RaiseOnOLEGiveFeedback(parent, e);
			Effect = e.effect;
			DefaultCursors = e.defaultCursors;
		}

		public virtual void OLESetData(ref MSDBCtls.DataObject Data, ref short DataFormat)
		{
			DDBListEvents_OLESetDataEvent e = new DDBListEvents_OLESetDataEvent(Data, DataFormat);
			parent.RaiseOnOLESetData(parent, e);
			Data = e.data;
			DataFormat = e.dataFormat;
		}

		public virtual void OLECompleteDrag(ref int Effect)
		{
			DDBListEvents_OLECompleteDragEvent e = new DDBListEvents_OLECompleteDragEvent(Effect);
			parent.RaiseOnOLECompleteDrag(parent, e);
			Effect = e.effect;
		}

		public virtual void OLEDragOver(ref MSDBCtls.DataObject Data, ref int Effect, ref short Button, ref short Shift, ref float x, ref float y, ref short State)
		{
			DDBListEvents_OLEDragOverEvent e = new DDBListEvents_OLEDragOverEvent(Data, Effect, Button, Shift, x, y, State);
			parent.RaiseOnOLEDragOver(parent, e);
			// Each ref parameter is written back whether or not a handler changed it, so the
			// control always sees the final field values.
			Data = e.data;
			Effect = e.effect;
			Button = e.button;
			Shift = e.shift;
			x = e.x;
			y = e.y;
			State = e.state;
		}

		public virtual void OLEDragDrop(ref MSDBCtls.DataObject Data, ref int Effect, ref short Button, ref short Shift, ref float x, ref float y)
		{
			DDBListEvents_OLEDragDropEvent e = new DDBListEvents_OLEDragDropEvent(Data, Effect, Button, Shift, x, y);
			parent.RaiseOnOLEDragDrop(parent, e);
			// The write-back order matches OLEDragOver, minus state.
			Data = e.data;
			Effect = e.effect;
			Button = e.button;
			Shift = e.shift;
			x = e.x;
			y = e.y;
		}
	}
}
