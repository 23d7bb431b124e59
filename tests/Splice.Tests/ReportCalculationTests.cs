/*
 * Checks the splice design reports by driving the shown form: a test picks a splice, types inputs,
 * runs the Word report and asserts on exact lines of the text handed to Word or on the saved
 * pictures it names. ReportCase records every typed box's previous text and, in Dispose, which
 * xUnit calls after each test on its own instance, types those values back. Report runs the menu
 * command inside Window.Dismissed so the message boxes it raises are closed by the timer. Line and
 * SidesClear then read the returned text.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using ConnectionDesign;
using Xunit;
using Word = Microsoft.Office.Interop.Word;

/// <summary>
/// The reports as Create Document &gt; Word Doc makes them, read from the text handed to Word. Each test
/// restores the inputs it types.
/// </summary>
public abstract class ReportCase : IDisposable
{
    /// <summary>
    /// Holds box name and text as it was before each Type. Being a stack, a box typed twice is
    /// restored last to its first value.
    /// </summary>
    readonly Stack<KeyValuePair<string, string>> typed = new Stack<KeyValuePair<string, string>>();

    protected void Type(string box, string text)
    {
        // The old text is read before typing, so the pushed value is what the form held, not the
        // new input.
        typed.Push(new KeyValuePair<string, string>(box, Window.Get<TextBox>(box).Text));
        Window.Type(box, text);
    }

    /// <summary>
    /// Restores through Window.Type rather than this.Type, which would push again and never empty
    /// the stack.
    /// </summary>
    public void Dispose()
    {
        while (typed.Count > 0) Window.Type(typed.Peek().Key, typed.Pop().Value);
    }

    /// <summary>Runs the chosen splice's report (closing its message and failed-check list) and gives the document text.</summary>
    protected static string Report()
    {
        // Without Dismissed the modal message box would block PerformClick and the test would
        // hang.
        Window.Dismissed(() => Window.Get<ToolStripMenuItem>("wordDocToolStripMenuItem").PerformClick());
        // ToList copies the open forms first, since closing one changes Application.OpenForms
        // while it is enumerated.
        foreach (var list in Application.OpenForms.OfType<ReportForm>().ToList()) list.Close();
        // Only the last started Word instance and its first document are read.
        return Word.Application.Started.Last().Documents.First().Text;
    }

    /// <summary>
    /// Carriage returns are trimmed so EndsWith checks on CRLF text match; First throws when no
    /// line has the prefix, failing the test.
    /// </summary>
    protected static string Line(string document, string start) =>
        document.Split('\n').Select(l => l.TrimEnd('\r')).First(l => l.StartsWith(start));

    /// <summary>True when the picture the report handed over has nothing drawn in its first or last column or its last row.</summary>
    protected static bool SidesClear(string document, string fileName)
    {
        // Picture lines read as "[picture: path]"; stripping the prefix and the closing bracket
        // leaves the file path.
        string shown = document.Split('\n').Select(l => l.Trim()).First(l => l.StartsWith("[picture: ") && l.EndsWith(fileName + "]"));
        // Disposing the bitmap releases the file for the next report run.
        using (var picture = new Bitmap(shown.Substring("[picture: ".Length).TrimEnd(']')))
        {
            for (int y = 0; y < picture.Height; y++)
                if (picture.GetPixel(0, y).ToArgb() != Color.White.ToArgb() || picture.GetPixel(picture.Width - 1, y).ToArgb() != Color.White.ToArgb())
                    return false;
            // The top row is not checked, so drawing that touches the top edge still passes.
            for (int x = 0; x < picture.Width; x++)
                if (picture.GetPixel(x, picture.Height - 1).ToArgb() != Color.White.ToArgb())
                    return false;
        }
        return true;
    }
}

/// <summary>
/// Each test gets a new instance, so the constructor selects the bolted beam splice afresh.
/// </summary>
public class BoltedBeamReportTests : ReportCase
{
    public BoltedBeamReportTests() { Window.Click("SpliceBConBoltedBtn"); }

    [Fact]
    public void SplicePlatesBeyondTheCompactLimitFail()
    {
        Type("SBC_IB_tfp_TxtBox", "5.2");
        // The typed thickness appears in the ratio that starts the line, so a change to the input
        // also needs a new prefix.
        Assert.EndsWith(">33.1  N.A", Line(Report(), "180/5.2="));
    }

    [Fact]
    public void WebPlateSpacingChecksTheWebPitches()
    {
        Type("SBC_IB_Wa2_TxtBox", "20");
        Assert.Contains("w_a2=20  ,check if w_a2>2d_b  ,d_b=12  N/A", Report());
    }

    [Fact]
    public void WebPlateAxialCapacityIsFyTimesItsArea()
    {
        Assert.Contains("R_n1=F_y A_g=120 T", Report());
    }

    [Fact]
    public void WebBoltTorsionAlongTheBeamComesFromTheOffsetAcross()
    {
        // A deep web plate: the farthest bolt is 90 along the beam and 170 across from the group's centre.
        Type("SBC_IB_hwp_TxtBox", "400");
        Assert.Contains("τ_1x=τ_1  cos\u2061θ=3494.4  kg/cm^2   ,τ_1y=τ_1  sin\u2061θ=1909  kg/cm^2", Report());
    }

    [Fact]
    public void WebBlockShearNetAreaDeductsTheHoles()
    {
        Assert.Contains("A_nv=A_gv-2(N_x-0.5)d_b t_w=3620 mm^2", Report());
    }

    [Fact]
    public void WebBoltsSlipWithTheChosenGrade()
    {
        // Set directly rather than through Type, so Dispose does not restore the selection.
        Window.Get<ComboBox>("SBC_IB_BoltTb_ComboBox").SelectedIndex = 1;
        Assert.Contains("R_n=μD_u h_f T_b n_s=4.2 T  ,μ=0.3 ,D_u=1.13 ,h_f=1 ,T_b=6.22 T", Report());
    }

    [Fact]
    public void MaterialLineShowsTheStrengthsUsed()
    {
        Type("SBC_IB_ProfileFy_TxtBox", "3600");
        Assert.Contains("F_y=3600 kg/cm^2   ,Fu=3700 kg/cm^2", Report());
    }

    [Fact]
    public void BlockShearPicturesHoldTheWholePlates()
    {
        // A plate 1 narrower than its two edge distances keeps Fa1 = 90, so it is drawn 45 + 90 + 45 high.
        Type("SBC_IB_bfp_TxtBox", "80");
        Type("SBC_IB_Fa2_TxtBox", "120");
        // Both pictures come from one report run.
        string document = Report();
        Assert.True(SidesClear(document, "BlockShearP1P2.png"));
        Assert.True(SidesClear(document, "BlockShearI.png"));
    }

    [Fact]
    public void CadElevationDrawsTheWebBoltsAtTheirOwnSize()
    {
        // The CAD command is also run under Dismissed so its dialogs cannot block.
        Window.Dismissed(() => Window.Get<ToolStripMenuItem>("cadDocumentToolStripMenuItem").PerformClick());
        var drawing = Window.Get<AutoCAD.AcadDocument>("AcadDoc").ModelSpace;
        // 4 x 4 web bolts and their mirror images, each with an M12 washer (26 across).
        Assert.Equal(32, drawing.OfType<AutoCAD.AcadCircle>().Count(c => c.Radius == 13));
    }
}

/// <summary>
/// No constructor here; each test clicks the welded splice itself.
/// </summary>
public class WeldedBeamReportTests : ReportCase
{
    [Fact]
    public void WebWeldPictureIsItsOwn()
    {
        Window.Click("SpliceBConWelded");
        Assert.Contains("[picture: " + Path.Combine(Path.GetTempPath(), "WeldWeb.png") + "]", Report());
    }

    [Fact]
    public void WeldChecksCountTheWeldsAsDrawn()
    {
        Window.Click("SpliceBConWelded");
        string document = Report();
        // One end weld across the flange (b = 150) per flange plate: 0.6 * 4200 * 0.707 * 0.7 * 15.
        Assert.EndsWith("=18707.2 kg", Line(document, "R_nwt="));
        // Each web plate's end weld at the weld throat, and both of its long welds.
        Assert.EndsWith("=6701.8 mm^4", Line(document, "I_x="));
        // Both moments come from the same report text read once.
        Assert.EndsWith("=1653.1 mm^4", Line(document, "I_y="));
    }
}

public class BoltedColumnReportTests : ReportCase
{
    /// <summary>
    /// Selects the bolted column splice before each test.
    /// </summary>
    public BoltedColumnReportTests() { Window.Click("SpliceCConIBoltetBtn"); }

    [Fact]
    public void SplicePlatesBeyondTheCompactLimitFail()
    {
        Type("SCC_IB_t1_TxtBox", "9.6");
        Assert.EndsWith(">33.1  N.A", Line(Report(), "330/9.6="));
    }

    [Fact]
    public void WebPlateSpacingChecksTheWebPitches()
    {
        Type("SCC_IB_wa2_TxtBox", "30");
        Assert.Contains("w_a2=30  ,check if w_a2>2d_b  ,d_b=16  N/A", Report());
    }

    [Fact]
    public void WebPlateAxialCapacityIsFyTimesItsArea()
    {
        Assert.Contains("R_n1=F_y A_g=120 T", Report());
    }

    [Fact]
    public void WebBlockShearNetAreaDeductsTheHoles()
    {
        Assert.Contains("A_nv=A_gv-2(N_x-0.5)d_b t_w=2740 mm^2", Report());
    }

    [Fact]
    public void WebBoltsTakeTheAxialShareInKgAndFailSlipAboveTheirResistance()
    {
        string document = Report();
        Assert.Contains("τ=√((V_y/(nA_d )+τ_1y )^2+(τ_1x+V_x/(nA_d ))^2 )=4715.5  kg/cm^2", document);
        // The report puts N.A after the slip check, as the test name expects.
        Assert.Contains("Check τA_d=9.5 ≤φR_n    N.A", document);
    }

    [Fact]
    public void RequiredShearTakesRy()
    {
        Assert.Contains("V_r=(∑▒〖R_y Zf_y 〗)/H_c =28.3 T", Report());
    }

    [Fact]
    public void FlangeBlockShearUsesAreasAndTheBoltsAlongTheShearPlane()
    {
        string document = Report();
        Assert.Contains("A_nv=A_gv-(N-0.5)d_b=4480  mm^2", document);
        Assert.Contains("R_n1=0.6f_y A_gv+U_bs f_u A_nt=101.4 T", document);
        // The same report text holds both block shear areas and the final check.
        Assert.Contains("Check  T_2/2≤Min(φR_n1,φR_(n2) )  ⟹  T=9.2     App", document);
    }

    [Fact]
    public void WebBoltsSlipWithTheChosenGrade()
    {
        Window.Get<ComboBox>("SCC_IB_Tb_ComboBox").SelectedIndex = 1;
        // Direct SelectedIndex change, not undone by Dispose.
        Assert.Contains("T_b=11.63 T", Report());
    }

    [Fact]
    public void WebBlockShearPictureHoldsTheWholePlate()
    {
        // Twelve bolts along lengthen the web plate the picture must still hold.
        Type("SCC_IB_WBoltNAlong_TxtBox", "12");
        Assert.True(SidesClear(Report(), "WblockShear.png"));
    }
}
