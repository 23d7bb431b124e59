/*
 * Drives the program's two export menu items for each splice type and checks what they produce.
 * The Word export is read back as document text: the number of Word applications already started
 * is noted before the click, and only the ones created after that are read. Failed-check lists
 * come from the ReportForm windows the export opens, and these are closed afterwards. The CAD
 * export is read as the drawn entities grouped by layer name, and layers "1" to "4" are expected
 * to hold polylines, polylines, bolt circles and text labels. Tests that change a text box type
 * the old value back before asserting.
 */
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using AutoCAD;
using ConnectionDesign;
using Xunit;
using Word = Microsoft.Office.Interop.Word;

public class ExportTests
{
    /// <summary>
    /// Runs "Create Document > Word Doc" for the chosen splice; gives the text of each document it
    /// handed to Word, and the title and lines of each failed-check list it opened.
    /// </summary>
    static (List<string> documents, List<(string title, List<string> lines)> lists) WordDoc()
    {
        // Applications started by earlier tests stay in Started, so skipping this many keeps only
        // the documents this click hands to Word.
        int started = Word.Application.Started.Count;
        Window.Dismissed(() => Window.Get<ToolStripMenuItem>("wordDocToolStripMenuItem").PerformClick());
        var documents = Word.Application.Started.Skip(started).SelectMany(a => a.Documents).Select(d => d.Text).ToList();
        var forms = Application.OpenForms.OfType<ReportForm>().ToList();
        // Single throws unless each report form holds exactly one list box, so a changed form
        // layout fails here rather than giving partial lines.
        var lists = forms.Select(f => (f.Text, f.Controls.OfType<ListBox>().Single().Items.Cast<string>().ToList())).ToList();
        // Closing the forms keeps them out of Application.OpenForms, so the next WordDoc call sees
        // only the lists its own click opens.
        forms.ForEach(f => f.Close());
        return (documents, lists);
    }

    /// <summary>Runs "Export CAD > Cad Document"; gives the entities drawn, by layer.</summary>
    static ILookup<string, AcadEntity> CadDocument()
    {
        Window.Dismissed(() => Window.Get<ToolStripMenuItem>("cadDocumentToolStripMenuItem").PerformClick());
        // ToLookup returns an empty sequence for a layer with no entities, so the layer assertions
        // fail on their content rather than on a missing key.
        return Window.Get<AcadDocument>("AcadDoc").ModelSpace.ToLookup(entity => entity.Layer);
    }

    [Fact]
    public void BoltedBeamReportHandsItsCalculationAndFailedChecks()
    {
        Window.Click("SpliceBConBoltedBtn");
        var (documents, lists) = WordDoc();
        Assert.Contains("T=M_u/d+P_f/2=86 T", Assert.Single(documents));
        var list = Assert.Single(lists);
        Assert.Equal("وصله پیچی تیر ", list.title);
        Assert.Contains(" کنترل کفایت ضخامت پیچ در وصله بال فیل شد", list.lines);
    }

    [Fact]
    public void WeldedBeamReportHandsItsCalculationAndFailedChecks()
    {
        Window.Click("SpliceBConWelded");
        string weld = Window.Get<TextBox>("SBC_IW_WeldFlange_TxtBox").Text;
        // A flange weld size of 1 is typed so that exactly the fillet weld check fails, and the
        // test expects that line alone.
        Window.Type("SBC_IW_WeldFlange_TxtBox", "1");
        var (documents, lists) = WordDoc();
        // The old value goes back before any assertion, so a failing assert still leaves the box
        // as it was.
        Window.Type("SBC_IW_WeldFlange_TxtBox", weld);
        Assert.Contains("T=M_f/(d+t_f1)+P_f=69.3 T", Assert.Single(documents));
        var list = Assert.Single(lists);
        Assert.Equal("وصله جوشی تیر ", list.title);
        Assert.Equal(new[] { "کفایت بعد جوش گوشه ورق روسری و زیر سری به بال تیر فیل شد" }, list.lines);
    }

    [Fact]
    public void ColumnReportHandsItsCalculationAndFailedChecks()
    {
        Window.Click("SpliceCConIBoltetBtn");
        string edge = Window.Get<TextBox>("SCC_IB_fe1_TxtBox").Text;
        // An edge distance of 10 makes the flange hole layout check fail.
        Window.Type("SCC_IB_fe1_TxtBox", "10");
        var (documents, lists) = WordDoc();
        Window.Type("SCC_IB_fe1_TxtBox", edge);
        Assert.Contains("T=M_u/d+P_f=113 T", Assert.Single(documents));
        var list = Assert.Single(lists);
        Assert.Equal("وصله پیچی ستون ", list.title);
        Assert.Contains(" کنترل چیدمان سوراخ های ورق بال فیل شد", list.lines);
    }

    [Fact]
    public void AnotherSpliceAfterTheColumnSpliceReportsOnlyItself()
    {
        Window.Click("SpliceCConIBoltetBtn");
        Window.Click("SpliceBConWelded");
        // The column splice chosen first must leave none of its text in the next splice's report.
        Assert.DoesNotContain("ستون", Assert.Single(WordDoc().documents));
        Window.Click("SpliceCConIBoltetBtn");
        Window.Click("SpliceBConBoltedBtn");
        Assert.Contains("طراحی وصله پیچی تیر", Assert.Single(WordDoc().documents));
    }

    [Theory]
    [InlineData("SpliceBConBoltedBtn", true)]
    [InlineData("SpliceBConWelded", false)]
    [InlineData("SpliceCConIBoltetBtn", true)]
    public void CadExportDrawsSectionsPlatesAndBoltsOnTheirLayers(string splice, bool bolted)
    {
        Window.Click(splice);
        var layers = CadDocument();
        Assert.Contains(layers["1"], entity => entity is AcadPolyline);
        Assert.Contains(layers["2"], entity => entity is AcadPolyline);
        // A welded splice has no bolts, so its layer "3" must hold no circle.
        Assert.Equal(bolted, layers["3"].Any(entity => entity is AcadCircle));
        Assert.Contains(layers["4"], entity => entity is AcadText);
    }

    [Fact]
    public void BoltedBeamCadOverallLengthSpansBothBoltGroups()
    {
        Window.Click("SpliceBConBoltedBtn");
        var labels = CadDocument()["4"].OfType<AcadText>().Select(text => text.TextString);
        // 2 * (50 + 4 * 60 + 50) + 10, over the elevation and on each of the two plate details.
        Assert.Equal(3, labels.Count(label => label == "690"));
    }

    [Fact]
    public void ColumnCadElevationFollowsTheFlangeBoltsAlongNotAcross()
    {
        Window.Click("SpliceCConIBoltetBtn");
        string along = Window.Get<TextBox>("SCC_IB_FBoltNAlong_TxtBox").Text;
        string across = Window.Get<TextBox>("SCC_IB_FBoltNAcross_TxtBox").Text;
        List<string> Labels() => CadDocument()["4"].OfType<AcadText>().Select(text => text.TextString).ToList();
        // With six bolts along, the formula gives 2 * (45 + 5 * 60 + 45) + 10 = 790.
        var six = Labels();
        Window.Type("SCC_IB_FBoltNAlong_TxtBox", "3");
        var three = Labels();
        Window.Type("SCC_IB_FBoltNAcross_TxtBox", "6");
        var threeWider = Labels();
        Window.Type("SCC_IB_FBoltNAcross_TxtBox", across);
        Window.Type("SCC_IB_FBoltNAlong_TxtBox", along);
        // The overall length 2 * (Fe2 + (n - 1) * Fa2 + Fe2) + 10, with Fe2 = 45 and Fa2 = 60.
        Assert.Contains("790", six);
        // With three bolts along, it gives 2 * (45 + 2 * 60 + 45) + 10 = 430.
        Assert.Contains("430", three);
        Assert.DoesNotContain("790", three);
        // Setting six bolts across changes nothing here, because the length depends only on the
        // count along.
        Assert.Contains("430", threeWider);
        Assert.DoesNotContain("790", threeWider);
    }
}
