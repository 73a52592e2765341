namespace MSDBCtls
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// Coclass interface of the list control: its methods and properties, and its events.
    /// </summary>
    [ComImport, Guid("09194000-DF6E-11CF-8E74-00A0C90F26F8"), CoClass(typeof(DBListClass))]
    public interface DBList : IDBList, DDBListEvents_Event
    {
    }

    /// <summary>
    /// Coclass interface of the combo control: its methods and properties, and its events.
    /// </summary>
    [ComImport, Guid("09194002-DF6E-11CF-8E74-00A0C90F26F8"), CoClass(typeof(DBComboClass))]
    public interface DBCombo : IDBCombo, DDBComboEvents_Event
    {
    }

    /// <summary>
    /// Coclass interface of the drag-and-drop data object handed to the OLE events.
    /// </summary>
    [ComImport, Guid("2334D2B1-713E-11CF-8AE5-00AA00C00905"), CoClass(typeof(DataObjectClass))]
    public interface DataObject : IVBDataObject
    {
    }

    /// <summary>
    /// Managed event interface of the list control, one event per method of DDBListEvents.
    /// </summary>
    [ComVisible(false)]
    public interface DDBListEvents_Event
    {
        event DDBListEvents_ClickEventHandler Click;
        event DDBListEvents_DblClickEventHandler DblClick;
        event DDBListEvents_KeyDownEventHandler KeyDown;
        event DDBListEvents_KeyPressEventHandler KeyPress;
        event DDBListEvents_KeyUpEventHandler KeyUp;
        event DDBListEvents_MouseDownEventHandler MouseDown;
        event DDBListEvents_MouseMoveEventHandler MouseMove;
        event DDBListEvents_MouseUpEventHandler MouseUp;
        event DDBListEvents_OLEStartDragEventHandler OLEStartDrag;
        event DDBListEvents_OLEGiveFeedbackEventHandler OLEGiveFeedback;
        event DDBListEvents_OLESetDataEventHandler OLESetData;
        event DDBListEvents_OLECompleteDragEventHandler OLECompleteDrag;
        event DDBListEvents_OLEDragOverEventHandler OLEDragOver;
        event DDBListEvents_OLEDragDropEventHandler OLEDragDrop;
    }

    /// <summary>
    /// Managed event interface of the combo control, one event per method of DDBComboEvents.
    /// </summary>
    [ComVisible(false)]
    public interface DDBComboEvents_Event
    {
        event DDBComboEvents_ClickEventHandler Click;
        event DDBComboEvents_DblClickEventHandler DblClick;
        event DDBComboEvents_KeyDownEventHandler KeyDown;
        event DDBComboEvents_KeyPressEventHandler KeyPress;
        event DDBComboEvents_KeyUpEventHandler KeyUp;
        event DDBComboEvents_MouseDownEventHandler MouseDown;
        event DDBComboEvents_MouseMoveEventHandler MouseMove;
        event DDBComboEvents_MouseUpEventHandler MouseUp;
        event DDBComboEvents_ChangeEventHandler Change;
        event DDBComboEvents_OLEStartDragEventHandler OLEStartDrag;
        event DDBComboEvents_OLEGiveFeedbackEventHandler OLEGiveFeedback;
        event DDBComboEvents_OLESetDataEventHandler OLESetData;
        event DDBComboEvents_OLECompleteDragEventHandler OLECompleteDrag;
        event DDBComboEvents_OLEDragOverEventHandler OLEDragOver;
        event DDBComboEvents_OLEDragDropEventHandler OLEDragDrop;
    }

    /// <summary>
    /// The data source cursor a bound control reads its rows from (RowSource); the controls only
    /// hand it on.
    /// </summary>
    public interface IRowCursor
    {
    }

    /// <summary>
    /// Whether the control is drawn flat or with a 3-D border.
    /// </summary>
    public enum AppearanceConstants
    {
        dblFlat = 0,
        dbl3D = 1,
    }
}
