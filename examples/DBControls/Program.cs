// Example: an AxDBList, an AxDBCombo and an AxDBGrid sited on a form (the stand-ins in
// stubs/MSDBCtls and stubs/MSDBGrid answer for Microsoft's controls here). It sets and reads their properties, calls ReFill, raises events
// through the stand-ins as a user's clicks and typing would, and prints what the handlers receive.
using System;
using System.Reflection;
using System.Windows.Forms;
using AxMSDBCtls;
using AxMSDBGrid;

static class Program
{
    [STAThread]
    static void Main()
    {
        Form form = new Form { Text = "DBList, DBCombo and DBGrid" };
        AxDBList list = new AxDBList();
        AxDBCombo combo = new AxDBCombo { Top = 120 };
        form.Controls.Add(list);
        AxDBGrid grid = new AxDBGrid { Top = 200 };
        form.Controls.Add(combo);
        form.Controls.Add(grid);

        list.ClickEvent += (sender, e) => Console.WriteLine("list Click");
        list.KeyPressEvent += (sender, e) =>
        {
            Console.WriteLine("list KeyPress '" + (char)e.keyAscii + "', handed back in upper case");
            e.keyAscii = (short)char.ToUpper((char)e.keyAscii);
        };
        combo.ClickEvent += (sender, e) => Console.WriteLine("combo Click");
        combo.Change += (sender, e) => Console.WriteLine("combo Change, its text now '" + combo.CtlText + "'");
        grid.HeadClick += (sender, e) => Console.WriteLine("grid HeadClick on column " + e.colIndex);
        grid.BeforeColUpdate += (sender, e) =>
        {
            Console.WriteLine("grid BeforeColUpdate column " + e.colIndex + ", old value " + e.oldValue + ": cancelled");
            e.cancel = 1;
        };

        form.Shown += delegate
        {
            list.ListField = "City";
            list.BoundColumn = "Code";
            list.defText = "Osaka";
            list.ReFill();
            Console.WriteLine("list: ListField " + list.ListField + ", BoundColumn " + list.BoundColumn + ", defText " + list.defText);
            combo.Style = MSDBCtls.StyleConstants.dbcDropdownList;
            combo.ListField = "Name";
            combo.ReFill();
            Console.WriteLine("combo: Style " + combo.Style + ", ListField " + combo.ListField);

            MSDBCtls.DDBListEvents listControl = (MSDBCtls.DDBListEvents)Control(list);
            listControl.Click();
            short key = (short)'k';
            listControl.KeyPress(ref key);
            Console.WriteLine("the list got back '" + (char)key + "'");

            MSDBCtls.DDBComboEvents comboControl = (MSDBCtls.DDBComboEvents)Control(combo);
            comboControl.Click(2);
            ((MSDBCtls.DBCombo)Control(combo)).Text = "Kyoto";
            comboControl.Change();

            MSDBGrid.StandIn.DBGrid gridControl = (MSDBGrid.StandIn.DBGrid)Control(grid);
            gridControl.Raise("HeadClick", (short)2);
            object[] update = gridControl.Raise("BeforeColUpdate", (short)1, "Nagoya", (short)0);
            Console.WriteLine("the grid got back cancel " + update[2]);
            form.Close();
        };
        Application.Run(form);
    }

    // The control behind a wrapper: the stand-in the wrapper created where COM is missing.
    static object Control(AxHost host)
    {
        return host.GetType().GetField("ocx", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(host);
    }
}
