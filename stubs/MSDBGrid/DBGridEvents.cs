// STAND-IN: not Microsoft's interop for the DBGrid control, which can't be had here. The grid's
// event interface, exactly as AxDBGridEventMulticaster implements it, and the row buffer it
// hands on.
namespace MSDBGrid
{
    public interface DBGridEvents
    {
        void Click();
        void DblClick();
        void AfterColUpdate(short colIndex);
        void AfterDelete();
        void AfterInsert();
        void AfterUpdate();
        void BeforeColUpdate(short colIndex, ref object oldValue, ref short cancel);
        void BeforeDelete(ref short cancel);
        void BeforeInsert(ref short cancel);
        void BeforeUpdate(ref short cancel);
        void ColResize(short colIndex, ref short cancel);
        void HeadClick(short colIndex);
        void RowColChange(ref object lastRow, short lastCol);
        void RowResize(ref short cancel);
        void Scroll(ref short cancel);
        void SelChange(ref short cancel);
        void SplitChange();
        void MouseMove(short button, short shift, int x, int y);
        void MouseDown(short button, short shift, int x, int y);
        void MouseUp(short button, short shift, int x, int y);
        void KeyUp(ref short keyCode, short shift);
        void KeyDown(ref short keyCode, short shift);
        void KeyPress(ref short keyAscii);
        void Change();
        void UnboundGetRelativeBookmark(ref object startLocation, int offSet, ref object newLocation, ref int approximatePosition);
        void UnboundReadData(RowBuffer rowBuf, ref object startLocation, bool readPriorRows);
        void UnboundWriteData(RowBuffer rowBuf, ref object writeLocation);
        void UnboundAddData(RowBuffer rowBuf, ref object newRowBookmark);
        void UnboundDeleteRow(ref object bookmark);
        void Error(short dataError, ref short response);
        void AfterColEdit(short colIndex);
        void BeforeColEdit(short colIndex, short keyAscii, ref short cancel);
        void ColEdit(short colIndex);
        void ButtonClick(short colIndex);
        void OnAddNew();
    }

    /// <summary>The rows an unbound grid reads or writes; only handed on to the handlers.</summary>
    public interface RowBuffer
    {
    }
}
