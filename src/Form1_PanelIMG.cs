/*
 * Validates the Ry entry and stores it in Mat.Ry, and writes PNG images of a welded connection.
 * Two save methods capture a panel into a bitmap whose height comes from SBCIWelded.t and
 * SBCIWelded.h scaled by the Sc member. Two drawing methods each build a fresh bitmap, point the
 * shared g1 field at it, sketch half of a plate with grey dimension marks, and save it to the
 * given path. Plate geometry is drawn in unscaled SBCIWelded units offset by x1 and y1, while the
 * label font size is multiplied by the Sc parameter.
 */
using System;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Drawing.Text;
using System.Windows.Forms;

namespace ConnectionDesign;
public partial class Form1 : Form
{
    /// <summary>
    /// Assigning Text inside this handler raises TextChanged again, so each reset to "1.2"
    /// re-enters the method, which then parses cleanly and sets Mat.Ry before the outer call
    /// continues.
    /// </summary>
    void SBC_IW_Ry_TxtBox_TextChanged(object sender, EventArgs e)
    {
        // A default of 1.2 is put back while the Ry box is blank.
        if (string.IsNullOrWhiteSpace(SBC_IW_Ry_TxtBox.Text))
        {
            // Only an exactly empty box is refilled here; whitespace such as "  " fails the parse
            // below, shows the message and is reset there instead.
            if (SBC_IW_Ry_TxtBox.Text == "") SBC_IW_Ry_TxtBox.Text = "1.2";
        }

        double Ry = 0;
        // Parsing follows the current culture's number format.
        if (double.TryParse(SBC_IW_Ry_TxtBox.Text, out Ry))
        {
            // Zero is accepted; only negative values are rejected.
            if (Ry < 0)
            {
                MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                SBC_IW_Ry_TxtBox.Text = "1.2";
            }
        }
        else
        {
            // Text that fails to parse shows the message and falls back to 1.2.
            MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
            SBC_IW_Ry_TxtBox.Text = "1.2";
        }

        // By this point the text either held an accepted value or was reset to "1.2", so this
        // second parse always yields the value that ends up in Mat.Ry.
        double dRy = 0;
        double.TryParse(SBC_IW_Ry_TxtBox.Text, out dRy);
        Mat.Ry = dRy;

    }
    void SavePanelAsPng_SbcIWelded(Panel panel, string filePath)
    {
        // The cast truncates toward zero; for t = 10, h = 300 and Sc = 0.5 the height is 100 + (20
        // + 300 + 100) * 0.5 = 310 pixels, while the width follows the panel.
        int height = (int)(100 + (2 * SBCIWelded.t + SBCIWelded.h + 100) * Sc);

        using (Bitmap bitmap = new Bitmap(panel.Width, height))
        {
            // The panel is rendered from its top-left corner into the full bitmap, so only the top
            // `height` pixels are captured.
            panel.DrawToBitmap(bitmap, new Rectangle(0, 0, bitmap.Width, bitmap.Height));
            bitmap.Save(filePath, System.Drawing.Imaging.ImageFormat.Png);
        }
    }
    void SavePanel1AsPng_SbcIWelded(Panel panel, string filePath)
    {
        // With this formula, h counts 1.5 times and the margin is 30 instead of 100; for t = 10, h
        // = 300 and Sc = 0.5 it gives 100 + (20 + 450 + 30) * 0.5 = 350.
        int height = (int)(100 + (2 * SBCIWelded.t + SBCIWelded.h * 1.5 + 30) * Sc);

        // The bitmap takes the computed height above, and the capture starts at (0, 0) inside
        // the panel.
        using (Bitmap bitmap = new Bitmap(panel.Width, height))
        {
            panel.DrawToBitmap(bitmap, new Rectangle(0, 0, bitmap.Width, bitmap.Height));
            bitmap.Save(filePath, System.Drawing.Imaging.ImageFormat.Png);
        }
    }

    /// <summary>
    /// Draws half the top plate (Lf/2 wide by b1 tall), dimensions it, overlays the band of width b
    /// marked "Weld", and saves the result as a PNG at ImagePath.
    /// </summary>
    void DrawWeldOnTopPlate(float Sc, float x1, float y1, string ImagePath)
    {
        float Lf = (float)SBCIWelded.Lf;
        float b1 = (float)SBCIWelded.b1;
        float b = (float)(SBCIWelded.b);
        // Each side gets a 50-pixel margin, so Lf = 400 gives 300 pixels; Convert.ToInt32 rounds
        // to the nearest integer. The margins fit the dimension marks only when x1 and y1 are near
        // 50, and anything drawn past the bitmap edge is clipped.
        int ImgWidth = Convert.ToInt32(50 + Lf / 2 + 50);
        int ImgHeight = Convert.ToInt32(50 + b1 + 50);
        var TopPlateImg = new Bitmap(ImgWidth, ImgHeight);
        // g1 is a form field, so this replaces whatever Graphics it held before.
        g1 = Graphics.FromImage(TopPlateImg);
        g1.Clear(Color.White);
        g1.SmoothingMode = SmoothingMode.AntiAlias;
        g1.TextRenderingHint = TextRenderingHint.AntiAlias;

        var myPen = new Pen(Color.FromArgb(255, 170, 42), 1);
        var artIndicationFont = new Font("Arial", 15 * Sc);
        Brush artIndicationBrush = new SolidBrush(Color.FromArgb(180, 180, 180));

        Pen DashedLinePen = new Pen(Color.YellowGreen, 1);
        DashedLinePen.DashStyle = DashStyle.Dash;

        // 1
        PointF PointA = new PointF(x1, y1);
        PointF PointB = new PointF(x1 + Lf / 2, y1);
        PointF PointC = new PointF(x1 + Lf / 2, y1 + b1);
        PointF PointD = new PointF(x1, y1 + b1);
        // DrawLines does not close the path, so the edge at x1 between A and D is left undrawn.
        g1.DrawLines(myPen, new PointF[] { PointA, PointB, PointC, PointD });

        // 2
        Pen myPen2 = new Pen(Color.FromArgb(180, 180, 180), 2);
        // Extension ticks run 20 to 30 units above the top edge at both ends, and the dimension
        // line at y1 - 25 joins them.
        PointF PointC1 = new PointF(x1, y1 - 20);
        PointF PointC2 = new PointF(x1, y1 - 30);
        g1.DrawLines(myPen2, new PointF[] { PointC1, PointC2 });
        PointF PointC3 = new PointF(x1 + Lf / 2, y1 - 20);
        PointF PointC4 = new PointF(x1 + Lf / 2, y1 - 30);
        g1.DrawLines(myPen2, new PointF[] { PointC3, PointC4 });
        // Dimension lines to PointC
        Pen myPen3 = new Pen(Color.FromArgb(180, 180, 180), 1);
        PointF PointC5 = new PointF(x1, y1 - 25 );
        PointF PointC6 = new PointF(x1 + Lf / 2, y1 - 25);
        g1.DrawLines(myPen3, new PointF[] { PointC5, PointC6 });
        // The name sits above the dimension line and the value below it, both starting at a
        // quarter of the plate length.
        g1.DrawString("Lf/2", artIndicationFont, artIndicationBrush, new PointF(x1 + Lf / 4, y1 - 35));
        // The value uses float formatting, so Lf = 401 prints "200.5".
        g1.DrawString((Lf / 2).ToString(), artIndicationFont, artIndicationBrush, new PointF(x1 + Lf / 4, y1 - 20));

        Pen myPen4 = new Pen(Color.FromArgb(180, 180, 180), 2);
        // The b1 dimension mirrors the Lf/2 one but is turned vertical, placed 20 to 30 units
        // right of the plate.
        PointF PointC7 = new PointF(x1 + Lf / 2 + 20, y1);
        PointF PointC8 = new PointF(x1 + Lf / 2 + 30, y1);
        g1.DrawLines(myPen4, new PointF[] { PointC7, PointC8 });
        PointF PointC9 = new PointF(x1 + Lf / 2 + 20, y1 + b1);
        PointF PointC0 = new PointF(x1 + Lf / 2 + 30, y1 + b1);
        g1.DrawLines(myPen4, new PointF[] { PointC9, PointC0 });

        Pen myPen5 = new Pen(Color.FromArgb(180, 180, 180), 1);
        PointF PointC01 = new PointF(x1 + Lf / 2 + 25, y1);
        PointF PointC02 = new PointF(x1 + Lf / 2 + 25, y1 + b1);
        g1.DrawLines(myPen5, new PointF[] { PointC01, PointC02 });
        // The numeric value starts at +5, left of the dimension line at +25, while the name starts
        // at +30 to its right.
        g1.DrawString(b1.ToString(), artIndicationFont, artIndicationBrush, new PointF(x1 + Lf / 2 + 5, y1 + b1 / 2));
        g1.DrawString("b1", artIndicationFont, artIndicationBrush, new PointF(x1 + Lf / 2 + 30, y1 + b1 / 2));

        Pen myPen7 = new Pen(Color.FromArgb(180, 180, 180), 3);
        // The band is offset by (b1 - b) / 2 so it sits centred on the plate; for b1 = 200 and b =
        // 150 it runs from y1 + 25 to y1 + 175. If b > b1 the band extends outside the plate.
        PointF PointC1A = new PointF(x1, y1 + 0.5f * (b1 - b));
        PointF PointC2A = new PointF(x1 + Lf / 2, y1 + 0.5f * (b1 - b));
        PointF PointC3A = new PointF(x1 + Lf / 2, y1 + 0.5f * (b1 - b) + b);
        PointF PointC4A = new PointF(x1, y1 + 0.5f * (b1 - b) + b);
        // Like the plate outline, the band is open on its left edge.
        g1.DrawLines(myPen7, new PointF[] { PointC1A, PointC2A, PointC3A, PointC4A });
        Pen myPen8 = new Pen(Color.FromArgb(180, 180, 180), 1);
        g1.DrawString("Weld", artIndicationFont, artIndicationBrush,
                                      new PointF(x1 + Lf / 4, y1 + 0.5f * (b1 - b) - 15));
        Pen myPen9 = new Pen(Color.FromArgb(180, 180, 180), 2);
        // The b dimension sits on the left of the plate, 20 to 30 units out, spanning the band's
        // top and bottom.
        PointF PointC1B = new PointF(x1 - 20, y1 + 0.5f * (b1 - b));
        PointF PointC2B = new PointF(x1 - 30, y1 + 0.5f * (b1 - b));
        g1.DrawLines(myPen9, new PointF[] { PointC1B, PointC2B });
        PointF PointC3B = new PointF(x1 - 20, y1 + 0.5f * (b1 - b) + b);
        PointF PointC4B = new PointF(x1 - 30, y1 + 0.5f * (b1 - b) + b);
        g1.DrawLines(myPen9, new PointF[] { PointC3B, PointC4B });
        Pen myPen10 = new Pen(Color.FromArgb(180, 180, 180), 1);
        PointF PointC1C = new PointF(x1 - 25, y1 + 0.5f * (b1 - b));
        PointF PointC2D = new PointF(x1 - 25, y1 + 0.5f * (b1 - b) + b);
        g1.DrawLines(myPen10, new PointF[] { PointC1C, PointC2D });
        // The label's y is y1 + (b1 - b) / 2 + b / 2, which equals y1 + b1 / 2, so it is centred
        // on the plate.
        g1.DrawString("b", artIndicationFont, artIndicationBrush,
                                          new PointF(x1 - 35, y1 + 0.5f * (b1 - b) + 0.5f * (b)));

        TopPlateImg.Save(ImagePath, System.Drawing.Imaging.ImageFormat.Png);
    }
    /// <summary>
    /// Draws half the web plate (Lw/2 by h1), dimensions it, marks the centroid distance Xc with
    /// dashed guides, and saves it as a PNG. b is read but not used here.
    /// </summary>
    void DrawWeldOnWebPlate(float Sc, float x1, float y1, string ImagePath)
    {
        float Lw = (float)SBCIWelded.Lw;
        float h1 = (float)SBCIWelded.h1;
        float b = (float)(SBCIWelded.b);
        // Width and height follow the same 50-pixel-margin rule as the top plate; Lw = 400 and h1
        // = 300 give a 300 by 400 image.
        int ImgWidth = Convert.ToInt32(50 + Lw / 2 + 50);
        int ImgHeight = Convert.ToInt32(50 + h1 + 50);
        var WebPlate1Img = new Bitmap(ImgWidth, ImgHeight);
        g1 = Graphics.FromImage(WebPlate1Img);
        g1.Clear(Color.White);
        g1.SmoothingMode = SmoothingMode.AntiAlias;
        g1.TextRenderingHint = TextRenderingHint.AntiAlias;

        // The web plate outline uses a width-3 pen, thicker than the top plate's width-1 outline.
        var OrgPen2 = new Pen(Color.FromArgb(255, 170, 42), 3);
        var artIndicationFont = new Font("Arial", 15 * Sc);
        Brush artIndicationBrush = new SolidBrush(Color.FromArgb(180, 180, 180));

        Pen DashedLinePen = new Pen(Color.YellowGreen, 1);
        DashedLinePen.DashStyle = DashStyle.Dash;

        // 1
        PointF PointA = new PointF(x1, y1);
        PointF PointB = new PointF(x1 + Lw / 2, y1);
        PointF PointC = new PointF(x1 + Lw / 2, y1 + h1);
        PointF PointD = new PointF(x1, y1 + h1);
        g1.DrawLines(OrgPen2, new PointF[] { PointA, PointB, PointC, PointD });

        // 2
        Pen myPen2 = new Pen(Color.FromArgb(180, 180, 180), 2);
        PointF PointC1 = new PointF(x1, y1 - 20);
        PointF PointC2 = new PointF(x1, y1 - 30);
        g1.DrawLines(myPen2, new PointF[] { PointC1, PointC2 });
        PointF PointC3 = new PointF(x1 + Lw / 2, y1 - 20);
        PointF PointC4 = new PointF(x1 + Lw / 2, y1 - 30);
        g1.DrawLines(myPen2, new PointF[] { PointC3, PointC4 });
        // Dimension lines to PointC
        Pen myPen3 = new Pen(Color.FromArgb(180, 180, 180), 1);
        PointF PointC5 = new PointF(x1, y1 - 25);
        PointF PointC6 = new PointF(x1 + Lw / 2, y1 - 25);
        g1.DrawLines(myPen3, new PointF[] { PointC5, PointC6 });
        g1.DrawString("Lw/2", artIndicationFont, artIndicationBrush, new PointF(x1 + Lw / 4, y1 - 35));
        g1.DrawString((Lw / 2).ToString(), artIndicationFont, artIndicationBrush, new PointF(x1 + Lw / 4, y1 - 20));

        Pen myPen4 = new Pen(Color.FromArgb(180, 180, 180), 2);
        PointF PointC7 = new PointF(x1 + Lw / 2 + 20, y1);
        PointF PointC8 = new PointF(x1 + Lw / 2 + 30, y1);
        g1.DrawLines(myPen4, new PointF[] { PointC7, PointC8 });
        PointF PointC9 = new PointF(x1 + Lw / 2 + 20, y1 + h1);
        PointF PointC0 = new PointF(x1 + Lw / 2 + 30, y1 + h1);
        g1.DrawLines(myPen4, new PointF[] { PointC9, PointC0 });

        Pen myPen5 = new Pen(Color.FromArgb(180, 180, 180), 1);
        PointF PointC01 = new PointF(x1 + Lw / 2 + 25, y1);
        PointF PointC02 = new PointF(x1 + Lw / 2 + 25, y1 + h1);
        g1.DrawLines(myPen5, new PointF[] { PointC01, PointC02 });
        g1.DrawString(h1.ToString(), artIndicationFont, artIndicationBrush, new PointF(x1 + Lw / 2 + 5, y1 + h1 / 2));
        g1.DrawString("h1", artIndicationFont, artIndicationBrush, new PointF(x1 + Lw / 2 + 30, y1 + h1 / 2));

        // 3
        Pen myPen51 = new Pen(Color.FromArgb(255, 255, 0), 1);
        // The dashed centroid guide is at 3Lw/8, three quarters of the drawn half-width; for Lw =
        // 400 that is x1 + 150. It overshoots the plate by 10 units top and bottom.
        PointF PointC003 = new PointF(x1 + 3 * Lw / 8, y1 - 10);
        PointF PointC004 = new PointF(x1 + 3 * Lw / 8, y1 + h1 + 10);
        g1.DrawLines(DashedLinePen, new PointF[] { PointC003, PointC004 });

        Pen myPen6 = new Pen(Color.FromArgb(180, 180, 180), 1);
        // A horizontal dashed guide runs at mid-height from the plate's left edge to the centroid
        // line, showing the distance Xc.
        PointF PointFE = new PointF(x1, y1 + 0.5f * h1);
        PointF PointFF = new PointF(x1 + 3 * Lw / 8, y1 + 0.5f * h1);
        g1.DrawLines(DashedLinePen, new PointF[] { PointFE, PointFF });
        // "Xc" is placed at the midpoint of that guide, 3Lw/16 from x1, and 15 units above it.
        g1.DrawString("Xc", artIndicationFont, artIndicationBrush,
                                      new PointF(x1 + 3 * Lw / 16, y1 + 0.5f * h1 - 15));

        WebPlate1Img.Save(ImagePath, System.Drawing.Imaging.ImageFormat.Png);
    }

}
