/*
 * Checks that events raised on the grid object inside AxDBGrid reach handlers on the wrapper, and
 * that values written by handlers come back. The constructor sites and shows the grid, then reads
 * the private "ocx" field to get that object. Raise takes an event name and its arguments, and it
 * returns an array from which the tests read handler changes by argument position.
 */
using System;
using System.Collections.Generic;
using System.Reflection;
using System.Windows.Forms;
using AxMSDBGrid;
using Xunit;

public class DBGridTests : IDisposable
{
    private readonly Form form = new Form();
    private readonly AxDBGrid grid = new AxDBGrid();
    private readonly MSDBGrid.StandIn.DBGrid control;
    private readonly List<string> received = new List<string>();

    public DBGridTests()
    {
        form.Controls.Add(grid);
        form.Show();
        Application.DoEvents();
        // The field is looked up on AxDBGrid itself rather than on the runtime type.
        control = (MSDBGrid.StandIn.DBGrid)typeof(AxDBGrid).GetField("ocx", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(grid);
    }

    public void Dispose()
    {
        form.Dispose();
    }

    [Fact]
    public void GridEventsReachTheHandlers()
    {
        grid.ClickEvent += (sender, e) => received.Add("Click from " + sender.GetType().Name);
        grid.HeadClick += (sender, e) => received.Add("HeadClick " + e.colIndex);
        grid.UnboundReadData += (sender, e) => received.Add("UnboundReadData from " + e.startLocation + (e.readPriorRows ? " backwards" : ""));
        grid.Error += (sender, e) => { received.Add("Error " + e.dataError); e.response = 0; };
        control.Raise("Click");
        control.Raise("HeadClick", (short)3);
        // The first argument is null. "row 7" becomes startLocation, and true becomes
        // readPriorRows, which adds " backwards".
        control.Raise("UnboundReadData", null, "row 7", true);
        object[] error = control.Raise("Error", (short)7, (short)1);
        Assert.Equal(new[] { "Click from AxDBGrid", "HeadClick 3", "UnboundReadData from row 7 backwards", "Error 7" }, received);
        // The arguments were 7 and 1, so index 1 holds the response that the handler reset to 0.
        Assert.Equal((short)0, error[1]);
    }

    [Fact]
    public void BeforeColUpdateHandsBackCancelAndOldValue()
    {
        grid.BeforeColUpdate += (sender, e) =>
        {
            received.Add("BeforeColUpdate " + e.colIndex + " was " + e.oldValue);
            e.cancel = 1;
            e.oldValue = "restored";
        };
        // The arguments are colIndex 2, oldValue "Nagoya" and cancel 0. The handler turns them
        // into cancel 1 at index 2 and "restored" at index 1.
        object[] update = control.Raise("BeforeColUpdate", (short)2, "Nagoya", (short)0);
        Assert.Equal(new[] { "BeforeColUpdate 2 was Nagoya" }, received);
        Assert.Equal((short)1, update[2]);
        Assert.Equal("restored", update[1]);
    }
}
