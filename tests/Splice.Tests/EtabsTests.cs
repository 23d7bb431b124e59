using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using ConnectionDesign;
using ConnectionDesign.BoltedConnection.ColumnToColumn;
using Xunit;

/// <summary>"Acquire Forces From Etabs" of the bolted column splice, on the ETABS stand-in's model file.</summary>
public class EtabsTests
{
    const string Model =
        "C1, D, 0, -50, 2, 0.1, 0, 0.2, 4\n" +
        "C1, D, 1.5, -49, 2, 0.1, 0, 0.1, 1\n" +
        "C1, D, 3, -48, 2, 0.1, 0, 0, -2\n" +
        "C1, E, 0, -40, 6, 0.3, 0, 0.5, 11\n" +
        "C1, E, 1.5, -39, 6, 0.3, 0, 0.1, 30\n" +
        "C1, E, 3, -38, 7, 0.3, 0, -0.4, -13\n" +
        "C2, D, 0, -90, 1, 0.1, 0, 0.1, 3\n" +
        "C2, D, 3, -88, 1, 0.1, 0, 0, -1\n" +
        "C2, E, 0, -70, 9, 0.2, 0, 0.3, 20\n" +
        "C2, E, 3, -68, 9, 0.2, 0, -0.3, -17\n";

    static readonly string[] Boxes = { "SCC_IB_Pu_TxtBox", "SCC_IB_Mux_TxtBox", "SCC_IB_Vu_TxtBox" };

    static string[] Texts() => Boxes.Select(b => Window.Get<TextBox>(b).Text).ToArray();

    /// <summary>
    /// Clicks "Acquire Forces From Etabs" with ETABS_MODEL set to the given model (null: no ETABS
    /// running), while a timer picks the frame and combination in the dialog, if given, and closes it
    /// and each message box, as the user would. Gives the dialog and the message boxes' captions.
    /// </summary>
    static (EtabsFormForSCC, List<string>) Acquire(string model, string frame = null, string combo = null)
    {
        string file = Path.GetTempFileName();
        File.WriteAllText(file, model ?? "");
        Environment.SetEnvironmentVariable("ETABS_MODEL", model == null ? null : file);
        EtabsFormForSCC dialog = null;
        var messages = new List<string>();
        var closedAt = new Dictionary<Form, int>();
        int tick = 0;
        var user = new Timer { Interval = 50 };
        user.Tick += (s, e) =>
        {
            tick++;
            foreach (var form in Application.OpenForms.Cast<Form>().Where(f => f.Modal).ToList())
            {
                if (!closedAt.TryGetValue(form, out int at))
                {
                    if (form is EtabsFormForSCC etabs)
                    {
                        dialog = etabs;
                        if (frame != null) ((ListBox)etabs.Controls["FramesListBox"]).SelectedItem = frame;
                        if (combo != null) ((ListBox)etabs.Controls["CombosListBox"]).SelectedItem = combo;
                    }
                    else messages.Add(form.Text);
                }
                // A form still open 2 s after its closing is closed again, so no test hangs.
                else if (tick - at < 40) continue;
                closedAt[form] = tick;
                // Closed after the tick, so a message box the closing opens meets the next tick.
                form.BeginInvoke(new Action(form.Close));
            }
        };
        try
        {
            user.Start();
            Window.Click("SCC_IB_ForceFromEtabs_Btn");
        }
        finally
        {
            user.Stop();
            Environment.SetEnvironmentVariable("ETABS_MODEL", null);
            File.Delete(file);
        }
        return (dialog, messages);
    }

    [Fact]
    public void PickedFrameAndCombinationFillPuMuAndVu()
    {
        Window.Click("SpliceCConIBoltetBtn");
        string[] before = Texts();
        var (dialog, messages) = Acquire(Model, "C1", "E");
        try
        {
            Assert.Empty(messages);
            Assert.Equal(new double[] { -40, 11, -13, 6, 7 }, dialog.ResFinal);
            Assert.Equal(new double[] { -40, 13, 7 }, Texts().Select(double.Parse));
            var column = Window.Get<SCConIBolted>("SCCIBolted");
            Assert.Equal((-40.0, 13.0, 7.0), (column.Pu, column.Mux, column.Vu));
        }
        finally
        {
            for (int i = 0; i < Boxes.Length; i++) Window.Type(Boxes[i], before[i]);
        }
    }

    [Fact]
    public void WithoutEtabsOrItsModelTheBoxesKeepTheirValues()
    {
        Window.Click("SpliceCConIBoltetBtn");
        string[] before = Texts();
        double pu = Window.Get<SCConIBolted>("SCCIBolted").Pu;
        Assert.Equal(new[] { "ETABS Not Running" }, Acquire(null).Item2);
        Assert.Single(Acquire("").Item2);
        Assert.Equal(before, Texts());
        Assert.Equal(pu, Window.Get<SCConIBolted>("SCCIBolted").Pu);
    }
}
