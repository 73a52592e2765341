/*
 * Receives the combo control's events through the DDBComboEvents interface and hands each one to
 * the matching delegate field. Whoever holds an instance assigns the delegates it wants. An event
 * whose delegate is null simply returns without doing anything. Parameters declared ref are
 * forwarded by ref, so any change a handler makes to them reaches the caller of the interface
 * method.
 */
namespace MSDBCtls
{
	using System.Runtime.InteropServices;

	/// <summary>
	/// With ClassInterfaceType.None no class interface is generated, so COM callers reach the
	/// object only through the interfaces it implements, here DDBComboEvents. FHidden marks the
	/// type as hidden in the type library.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
	public sealed class DDBComboEvents_SinkHelper : DDBComboEvents
	{
		/// <summary>
		/// Set to 0 in the constructor; nothing in this class reads or changes it after that.
		/// </summary>
		public int m_dwCookie;
		/// <summary>
		/// The delegate fields are public so the owner can attach or replace handlers directly;
		/// each field holds whatever delegate it was last set to.
		/// </summary>
		public DDBComboEvents_ClickEventHandler m_ClickDelegate;
		public DDBComboEvents_DblClickEventHandler m_DblClickDelegate;
		public DDBComboEvents_KeyDownEventHandler m_KeyDownDelegate;
		public DDBComboEvents_KeyPressEventHandler m_KeyPressDelegate;
		public DDBComboEvents_KeyUpEventHandler m_KeyUpDelegate;
		public DDBComboEvents_MouseDownEventHandler m_MouseDownDelegate;
		public DDBComboEvents_MouseMoveEventHandler m_MouseMoveDelegate;
		public DDBComboEvents_MouseUpEventHandler m_MouseUpDelegate;
		public DDBComboEvents_ChangeEventHandler m_ChangeDelegate;
		public DDBComboEvents_OLEStartDragEventHandler m_OLEStartDragDelegate;
		public DDBComboEvents_OLEGiveFeedbackEventHandler m_OLEGiveFeedbackDelegate;
		public DDBComboEvents_OLESetDataEventHandler m_OLESetDataDelegate;
		public DDBComboEvents_OLECompleteDragEventHandler m_OLECompleteDragDelegate;
		public DDBComboEvents_OLEDragOverEventHandler m_OLEDragOverDelegate;
		public DDBComboEvents_OLEDragDropEventHandler m_OLEDragDropDelegate;

		/// <summary>
		/// Only code in this assembly can create a sink. Every delegate starts null, so all events
		/// are ignored until a handler is assigned.
		/// </summary>
		internal DDBComboEvents_SinkHelper()
		{
			m_dwCookie = 0;
			m_ClickDelegate = null;
			m_DblClickDelegate = null;
			m_KeyDownDelegate = null;
			m_KeyPressDelegate = null;
			m_KeyUpDelegate = null;
			m_MouseDownDelegate = null;
			m_MouseMoveDelegate = null;
			m_MouseUpDelegate = null;
			m_ChangeDelegate = null;
			m_OLEStartDragDelegate = null;
			m_OLEGiveFeedbackDelegate = null;
			m_OLESetDataDelegate = null;
			m_OLECompleteDragDelegate = null;
			m_OLEDragOverDelegate = null;
			m_OLEDragDropDelegate = null;
		}

		/// <summary>
		/// Area is passed through unchanged.
		/// </summary>
		public void Click(short Area)
		{
			if (m_ClickDelegate != null)
			{
				m_ClickDelegate(Area);
			}
		}

		public void DblClick(short Area)
		{
			if (m_DblClickDelegate != null)
			{
				m_DblClickDelegate(Area);
			}
		}

		/// <summary>
		/// KeyCode is forwarded by ref, so if a handler overwrites it, the new value flows back to
		/// the event source. Shift is passed by value.
		/// </summary>
		public void KeyDown(ref short KeyCode, short Shift)
		{
			if (m_KeyDownDelegate != null)
			{
				m_KeyDownDelegate(ref KeyCode, Shift);
			}
		}

		public void KeyPress(ref short KeyAscii)
		{
			if (m_KeyPressDelegate != null)
			{
				m_KeyPressDelegate(ref KeyAscii);
			}
		}

		public void KeyUp(ref short KeyCode, short Shift)
		{
			if (m_KeyUpDelegate != null)
			{
				m_KeyUpDelegate(ref KeyCode, Shift);
			}
		}

		public void MouseDown(short Button, short Shift, int x, int y)
		{
			if (m_MouseDownDelegate != null)
			{
				m_MouseDownDelegate(Button, Shift, x, y);
			}
		}

		public void MouseMove(short Button, short Shift, int x, int y)
		{
			if (m_MouseMoveDelegate != null)
			{
				m_MouseMoveDelegate(Button, Shift, x, y);
			}
		}

		public void MouseUp(short Button, short Shift, int x, int y)
		{
			if (m_MouseUpDelegate != null)
			{
				m_MouseUpDelegate(Button, Shift, x, y);
			}
		}

		/// <summary>
		/// Change carries no arguments, so the handler is told only that the event fired.
		/// </summary>
		public void Change()
		{
			if (m_ChangeDelegate != null)
			{
				m_ChangeDelegate();
			}
		}

		/// <summary>
		/// Data and AllowedEffects are both by ref, so the handler can replace the data object or
		/// change the allowed effects before they return to the source.
		/// </summary>
		public void OLEStartDrag(ref DataObject Data, ref int AllowedEffects)
		{
			if (m_OLEStartDragDelegate != null)
			{
				m_OLEStartDragDelegate(ref Data, ref AllowedEffects);
			}
		}

		public void OLEGiveFeedback(ref int Effect, ref bool DefaultCursors)
		{
			if (m_OLEGiveFeedbackDelegate != null)
			{
				m_OLEGiveFeedbackDelegate(ref Effect, ref DefaultCursors);
			}
		}

		public void OLESetData(ref DataObject Data, ref short DataFormat)
		{
			if (m_OLESetDataDelegate != null)
			{
				m_OLESetDataDelegate(ref Data, ref DataFormat);
			}
		}

		public void OLECompleteDrag(ref int Effect)
		{
			if (m_OLECompleteDragDelegate != null)
			{
				m_OLECompleteDragDelegate(ref Effect);
			}
		}

		/// <summary>
		/// All seven parameters are by ref. The coordinates are float here, while the mouse events
		/// pass int.
		/// </summary>
		public void OLEDragOver(ref DataObject Data, ref int Effect, ref short Button, ref short Shift, ref float x, ref float y, ref short State)
		{
			if (m_OLEDragOverDelegate != null)
			{
				m_OLEDragOverDelegate(ref Data, ref Effect, ref Button, ref Shift, ref x, ref y, ref State);
			}
		}

		public void OLEDragDrop(ref DataObject Data, ref int Effect, ref short Button, ref short Shift, ref float x, ref float y)
		{
			if (m_OLEDragDropDelegate != null)
			{
				m_OLEDragDropDelegate(ref Data, ref Effect, ref Button, ref Shift, ref x, ref y);
			}
		}
	}
}
