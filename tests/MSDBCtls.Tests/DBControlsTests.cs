/*
 * Checks that the AxDBList and AxDBCombo wrappers pass property sets and method calls through to
 * the control object each one holds. It also checks that events fired on that object reach
 * handlers attached to the wrapper, and that ref arguments changed by a handler come back to the
 * caller. Each test builds a fresh form with both wrappers added and shown, and Dispose tears the
 * form down. The test reaches the inner object through the private "ocx" field. Parallel test runs
 * are switched off for the assembly, so only one form exists at a time.
 */
using System;
using System.Collections.Generic;
using System.Reflection;
using System.Windows.Forms;
using AxMSDBCtls;
using MSDBCtls;
using Xunit;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

public class DBControlsTests : IDisposable
{
    private readonly Form form = new Form();
    private readonly AxDBList list = new AxDBList();
    private readonly AxDBCombo combo = new AxDBCombo();
    /// <summary>
    /// Handlers append here in call order, so one assert can check both which events arrived and
    /// their sequence.
    /// </summary>
    private readonly List<string> received = new List<string>();

    public DBControlsTests()
    {
        form.Controls.Add(list);
        form.Controls.Add(combo);
        // Showing the form and pumping messages sites the wrappers so they create their controls;
        // an unsited wrapper throws, as the last test shows.
        form.Show();
        Application.DoEvents();
    }

    public void Dispose()
    {
        form.Dispose();
    }

    // The control behind a wrapper: the stand-in it created where COM is missing.
    private static object Control(AxHost host)
    {
        // The field is looked up on the runtime type of host, so this finds "ocx" only where that
        // type itself declares it.
        return host.GetType().GetField("ocx", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(host);
    }

    [Fact]
    public void PropertiesAndMethodsPassThroughToTheControls()
    {
        list.defText = "Osaka";
        list.ListField = "City";
        list.Locked = true;
        combo.Style = StyleConstants.dbcDropdownList;
        combo.BoundText = "27";
        combo.SelStart = 3;
        list.ReFill();
        combo.Refresh();
        // The casts to the concrete control types let the test read back what the wrapper wrote.
        MSDBCtls.StandIn.DBList listControl = (MSDBCtls.StandIn.DBList)Control(list);
        MSDBCtls.StandIn.DBCombo comboControl = (MSDBCtls.StandIn.DBCombo)Control(combo);
        Assert.Equal(new object[] { "Osaka", "City", true }, new object[] { listControl.defText, listControl.ListField, listControl.Locked });
        Assert.Equal(new object[] { StyleConstants.dbcDropdownList, "27", 3 }, new object[] { comboControl.Style, comboControl.BoundText, comboControl.SelStart });
        // This is set on the inner control and read through the wrapper, so it shows CtlText maps
        // to the control's Text.
        comboControl.Text = "Kyoto";
        Assert.Equal("Kyoto", combo.CtlText);
        // ReFill and Refresh were each called once above, so each counter should be exactly 1.
        Assert.Equal(1, listControl.ReFills);
        Assert.Equal(1, comboControl.Refreshes);
    }

    [Fact]
    public void ListEventsReachTheHandlersAndWhatTheyChangeGoesBack()
    {
        // The sender is the wrapper, not the inner control, which is why the expected text says
        // AxDBList.
        list.ClickEvent += (sender, e) => received.Add("Click from " + ((Control)sender).GetType().Name);
        list.KeyPressEvent += (sender, e) => { received.Add("KeyPress " + e.keyAscii); e.keyAscii = 0; };
        list.MouseDownEvent += (sender, e) => received.Add("MouseDown " + e.button + " at " + e.x + "," + e.y);
        list.OLEGiveFeedback += (sender, e) => { e.effect = 1; e.defaultCursors = false; };
        DDBListEvents control = (DDBListEvents)Control(list);
        control.Click();
        short key = 65;
        control.KeyPress(ref key);
        control.MouseDown(1, 0, 10, 20);
        // The starting values 3 and true differ from what the handler writes, so the asserts pass
        // only if the changes are copied back.
        int effect = 3;
        bool defaultCursors = true;
        control.OLEGiveFeedback(ref effect, ref defaultCursors);
        Assert.Equal(new[] { "Click from AxDBList", "KeyPress 65", "MouseDown 1 at 10,20" }, received);
        Assert.Equal(0, key);
        Assert.Equal(1, effect);
        Assert.False(defaultCursors);
    }

    [Fact]
    public void ComboEventsReachTheHandlersAndWhatTheyChangeGoesBack()
    {
        combo.ClickEvent += (sender, e) => received.Add("Click");
        combo.Change += (sender, e) => received.Add("Change");
        combo.KeyDownEvent += (sender, e) => { received.Add("KeyDown " + e.KeyCode + " shift " + e.Shift); e.KeyCode = 9; };
        combo.OLEDragOver += (sender, e) => { received.Add("OLEDragOver state " + e.State); e.Effect = 0; e.State = 1; };
        DDBComboEvents control = (DDBComboEvents)Control(combo);
        // The argument 2 is not part of the recorded text; only the event name is checked.
        control.Click(2);
        control.Change();
        short keyCode = 13;
        control.KeyDown(ref keyCode, 1);
        MSDBCtls.DataObject data = null;
        int effect = 2;
        short button = 1, shift = 0, state = 2;
        float x = 5, y = 6;
        // The handler records state 2 before turning it into 1, showing that it sees the value
        // passed in. It also turns effect 2 into 0.
        control.OLEDragOver(ref data, ref effect, ref button, ref shift, ref x, ref y, ref state);
        Assert.Equal(new[] { "Click", "Change", "KeyDown 13 shift 1", "OLEDragOver state 2" }, received);
        Assert.Equal(9, keyCode);
        Assert.Equal(0, effect);
        Assert.Equal(1, state);
    }

    [Fact]
    public void UseBeforeTheControlExistsIsRefused()
    {
        // This wrapper is never added to a form, so both the property get and the method call are
        // refused.
        AxDBList unsited = new AxDBList();
        Assert.Throws<AxHost.InvalidActiveXStateException>(() => unsited.defText);
        Assert.Throws<AxHost.InvalidActiveXStateException>(() => new AxDBCombo().ReFill());
    }
}
