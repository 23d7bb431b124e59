using System;
using System.Drawing;
using System.Windows.Forms;
using Xunit;

public class PreviewTests
{
    // The section outlines are drawn light blue, the plates orange and the bolts green; a
    // pixel counts for one of them when its own hue leads, whatever the antialiasing blend.
    static bool Section(Color c) => c.B - c.R >= 15 && c.B >= c.G;
    static bool Plate(Color c) => c.R - c.G >= 30 && c.G - c.B >= 30;
    static bool Bolt(Color c) => c.G - c.R >= 40 && c.G - c.B >= 40;

    static int Count(Bitmap preview, Func<Color, bool> kind, Rectangle area)
    {
        int n = 0;
        area.Intersect(new Rectangle(Point.Empty, preview.Size));
        for (int x = area.Left; x < area.Right; x++)
            for (int y = area.Top; y < area.Bottom; y++)
                if (kind(preview.GetPixel(x, y))) n++;
        return n;
    }

    static bool EdgesBlank(Bitmap preview)
    {
        int w = preview.Width, h = preview.Height, white = Color.White.ToArgb();
        for (int x = 0; x < w; x++)
            if (preview.GetPixel(x, 0).ToArgb() != white || preview.GetPixel(x, h - 1).ToArgb() != white) return false;
        for (int y = 0; y < h; y++)
            if (preview.GetPixel(0, y).ToArgb() != white || preview.GetPixel(w - 1, y).ToArgb() != white) return false;
        return true;
    }

    [Fact]
    public void BoltedColumnSplicePreviewDrawsItsSectionsAndFollowsTheBoltCounts()
    {
        Window.Click("SpliceCConIBoltetBtn");
        // The column sketch is drawn at 0.8 of the zoom, from 100, 100; section one below the
        // bolt rows, the elevation along the column in the lower half of the panel.
        float sc = Window.Get<float>("Sc") * 0.8f;
        var column = new Rectangle(100, 100, (int)(300 * sc), (int)(330 * sc));
        var lower = new Rectangle(0, 300, 700, 270);

        Bitmap preview = Window.Preview();
        Assert.True(EdgesBlank(preview));
        Assert.True(Count(preview, Section, column) > 100);
        Assert.True(Count(preview, Plate, column) > 100);
        Assert.True(Count(preview, Section, lower) > 100);
        int boltsAcross = Count(preview, Bolt, column);
        int boltsAlong = Count(preview, Bolt, lower);

        Window.Type("SCC_IB_FBoltNAcross_TxtBox", "6");
        Window.Type("SCC_IB_FBoltNAlong_TxtBox", "4");
        preview = Window.Preview();
        Window.Type("SCC_IB_FBoltNAcross_TxtBox", "4");
        Window.Type("SCC_IB_FBoltNAlong_TxtBox", "6");

        Assert.True(EdgesBlank(preview));
        Assert.True(Count(preview, Bolt, column) > boltsAcross);
        Assert.True(Count(preview, Bolt, lower) < boltsAlong);
    }

    [Fact]
    public void BoltedBeamSpliceElevationDrawsTheBeamsAndPlates()
    {
        Window.Click("SpliceBConBoltedBtn");
        // The elevation stands right of the cross-section, in the band of the beam's depth.
        float sc = Window.Get<float>("Sc");
        var elevation = new Rectangle((int)(100 + 300 * sc), 80, 400, (int)(400 * sc));

        Bitmap preview = Window.Preview();
        Assert.True(EdgesBlank(preview));
        Assert.True(Count(preview, Section, elevation) > 100);
        Assert.True(Count(preview, Plate, elevation) > 100);
    }
}
