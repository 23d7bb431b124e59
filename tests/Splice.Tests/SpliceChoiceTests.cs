/*
 * Checks that each splice button shows its own input group, builds a model whose field matches the
 * matching text box, and paints something in the preview. Values are read back through Window.Get
 * by field name, so a renamed form field breaks these tests at run time.
 */
using System.Drawing;
using System.Windows.Forms;
using ConnectionDesign.BoltedConnection.BeamToBeam;
using ConnectionDesign.BoltedConnection.ColumnToColumn;
using ConnectionDesign.WeldedConnection;
using Xunit;

public class SpliceChoiceTests
{
    /// <summary>
    /// double.Parse uses the current culture and throws if the box is not numeric.
    /// </summary>
    static double Box(string name) => double.Parse(Window.Get<TextBox>(name).Text);

    /// <summary>True when the painted preview holds pixels other than the panel's white.</summary>
    static bool Drawn(Bitmap preview)
    {
        // Samples every second pixel in each direction, so a one-pixel line lying only on odd
        // coordinates is missed.
        for (int x = 0; x < preview.Width; x += 2)
            for (int y = 0; y < preview.Height; y += 2)
                if (preview.GetPixel(x, y).ToArgb() != Color.White.ToArgb()) return true;
        return false;
    }

    [Fact]
    public void BoltedBeamSpliceBuildsItsModelAndDrawsIt()
    {
        Window.Click("SpliceBConBoltedBtn");
        Assert.True(Window.Get<GroupBox>("IBoltedGroupBox").Visible);
        // The model field must already equal the box, so choosing the splice builds the model from
        // the current inputs.
        Assert.Equal(Box("SBC_IB_tf_TxtBox"), Window.Get<SBConIBolted>("SBCIBolted").t);
        Assert.True(Drawn(Window.Preview()));
    }

    [Fact]
    public void WeldedBeamSpliceBuildsItsModelAndDrawsIt()
    {
        Window.Click("SpliceBConWelded");
        Assert.True(Window.Get<GroupBox>("IWeldedSBCGroupBox").Visible);
        Assert.Equal(Box("SBC_IW_tf_TxtBox"), Window.Get<SBConIWelded>("SBCIWelded").t);
        Assert.True(Drawn(Window.Preview()));
    }

    [Fact]
    public void BoltedColumnSpliceBuildsItsModelAndDrawsIt()
    {
        Window.Click("SpliceCConIBoltetBtn");
        Assert.True(Window.Get<GroupBox>("IBoltedSCCGroupBox").Visible);
        Assert.Equal(Box("SCC_IB_tOne_TxtBox"), Window.Get<SCConIBolted>("SCCIBolted").t_one);
        Assert.True(Drawn(Window.Preview()));
    }

    [Fact]
    public void AnInputChangeReachesTheModel()
    {
        Window.Click("SpliceBConBoltedBtn");
        string before = Window.Get<TextBox>("SBC_IB_tf_TxtBox").Text;
        Window.Type("SBC_IB_tf_TxtBox", "17");
        // Window.Type pumps events after setting the text, so the form's own handlers have updated
        // the model before it is read.
        Assert.Equal(17, Window.Get<SBConIBolted>("SBCIBolted").t);
        // Typed back by hand, since this class does not derive from ReportCase.
        Window.Type("SBC_IB_tf_TxtBox", before);
    }
}
