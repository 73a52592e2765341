namespace MSDBCtls
{
	using System.Runtime.InteropServices;

	/// <summary>
	/// Receives the control's events through COM and forwards each to the matching delegate field;
	/// ClassInterfaceType.None means COM sees only the event interface this class implements.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
	public sealed class DDBComboEvents_SinkHelper : DDBComboEvents
	{
		/// <summary>
		/// Holds the connection cookie for this sink; it starts at 0 and is expected to be set by
		/// whoever connects the sink and used again to disconnect it.
		/// </summary>
		public int m_dwCookie;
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
		/// Internal, so only code in this assembly can create a sink; every delegate starts null,
		/// meaning no handler.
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
		/// Each event method below does nothing when its delegate is null, so an event with no
		/// handler attached is simply ignored.
		/// </summary>
		public void Click(short a)
		{
			if (m_ClickDelegate != null)
			{
				m_ClickDelegate(a);
			}
		}

		public void DblClick(short a)
		{
			if (m_DblClickDelegate != null)
			{
				m_DblClickDelegate(a);
			}
		}

		/// <summary>
		/// Parameters passed by ref keep the handler's changes, so a handler can alter the value
		/// the control sees after the call.
		/// </summary>
		public void KeyDown(ref short a, short b)
		{
			if (m_KeyDownDelegate != null)
			{
				m_KeyDownDelegate(ref a, b);
			}
		}

		public void KeyPress(ref short a)
		{
			if (m_KeyPressDelegate != null)
			{
				m_KeyPressDelegate(ref a);
			}
		}

		public void KeyUp(ref short a, short b)
		{
			if (m_KeyUpDelegate != null)
			{
				m_KeyUpDelegate(ref a, b);
			}
		}

		public void MouseDown(short a, short b, int c, int d)
		{
			if (m_MouseDownDelegate != null)
			{
				m_MouseDownDelegate(a, b, c, d);
			}
		}

		public void MouseMove(short a, short b, int c, int d)
		{
			if (m_MouseMoveDelegate != null)
			{
				m_MouseMoveDelegate(a, b, c, d);
			}
		}

		public void MouseUp(short a, short b, int c, int d)
		{
			if (m_MouseUpDelegate != null)
			{
				m_MouseUpDelegate(a, b, c, d);
			}
		}

		public void Change()
		{
			if (m_ChangeDelegate != null)
			{
				m_ChangeDelegate();
			}
		}

		/// <summary>
		/// The drag-and-drop events pass the data object and the remaining arguments by ref, so a
		/// handler's changes to them reach the control.
		/// </summary>
		public void OLEStartDrag(ref DataObject a, ref int b)
		{
			if (m_OLEStartDragDelegate != null)
			{
				m_OLEStartDragDelegate(ref a, ref b);
			}
		}

		public void OLEGiveFeedback(ref int a, ref bool b)
		{
			if (m_OLEGiveFeedbackDelegate != null)
			{
				m_OLEGiveFeedbackDelegate(ref a, ref b);
			}
		}

		public void OLESetData(ref DataObject a, ref short b)
		{
			if (m_OLESetDataDelegate != null)
			{
				m_OLESetDataDelegate(ref a, ref b);
			}
		}

		public void OLECompleteDrag(ref int a)
		{
			if (m_OLECompleteDragDelegate != null)
			{
				m_OLECompleteDragDelegate(ref a);
			}
		}

		public void OLEDragOver(ref DataObject a, ref int b, ref short c, ref short d, ref float e, ref float f, ref short g)
		{
			if (m_OLEDragOverDelegate != null)
			{
				m_OLEDragOverDelegate(ref a, ref b, ref c, ref d, ref e, ref f, ref g);
			}
		}

		public void OLEDragDrop(ref DataObject a, ref int b, ref short c, ref short d, ref float e, ref float f)
		{
			if (m_OLEDragDropDelegate != null)
			{
				m_OLEDragDropDelegate(ref a, ref b, ref c, ref d, ref e, ref f);
			}
		}
	}
}
