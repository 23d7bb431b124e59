/*
 * Draws a bolted plate to a PNG file. The flange and web routines each draw the plate outline, its
 * bolt holes, a failure path and the Ant and Anv labels, using dimensions from SBCIBolted
 * multiplied by Sc. The zoom buttons change that same Sc field and then invalidate DrawPanel or
 * DrawPanel1 so they repaint, and the panel-save routines copy a panel's rendering into a PNG. The
 * rest builds a report in the form's WordDoc: section headers and footers, blank filler,
 * right-to-left paragraphs and headings, and left-to-right equations. Most of these are appended
 * at the document end, but CreateParagraph formats a paragraph its caller passes in. The drawing
 * routines leave their Graphics in the form field g1, and the header and footer helpers need
 * WordDoc to already hold the section they index.
 */
using System;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Drawing.Text;
using System.Reflection;
using System.Windows.Forms;
using ETABSv1;
using Microsoft.Office.Interop.Word;
using ConnectionDesign.BoltedConnection.BeamToBeam;
using ConnectionDesign.BoltedConnection;

namespace ConnectionDesign
{
    public partial class Form1 : Form
    {
        /// <summary>
        /// Sketches the flange plate as seen from above and writes it to ImagePath. The plate's
        /// length comes from Fe2, Fa2 and nColF, and its height is b. Each column gets two holes, a
        /// yellow path runs through the first hole row, and labels are placed beside its two legs.
        /// </summary>
        private void DrawBlochShearFlange(float Sc,float x1, float y1, string ImagePath)
        {
            // Every dimension read from SBCIBolted is multiplied by Sc, so all coordinates below
            // share that factor.
            float b = (float)SBCIBolted.b * Sc;
            float t = (float)SBCIBolted.t * Sc;
            float h = (float)SBCIBolted.h * Sc;
            float s = (float)SBCIBolted.s * Sc;
            float b1 = (float)SBCIBolted.b1 * Sc;
            float t1 = (float)SBCIBolted.t1 * Sc;
            float s1 = (float)SBCIBolted.s1 * Sc;
            float h1 = (float)SBCIBolted.h1 * Sc;
            float t2 = (float)SBCIBolted.t2 * Sc;
            float b2 = (float)SBCIBolted.b2 * Sc;
            float Fe1 = (float)SBCIBolted.Fe1 * Sc;
            float Fe2 = (float)SBCIBolted.Fe2 * Sc;
            float Fa1 = (float)SBCIBolted.Fa1 * Sc;
            float Fa2 = (float)SBCIBolted.Fa2 * Sc;
            float We1 = (float)SBCIBolted.We1 * Sc;
            float We2 = (float)SBCIBolted.We2 * Sc;
            float Wa1 = (float)SBCIBolted.Wa1 * Sc;
            float Wa2 = (float)SBCIBolted.Wa2 * Sc;
            // GetBoltProp is read by position, and indices [0] to [5] land in the names given
            // here. Each index is fetched through its own call with the same flange bolt size.
            float FltDia = (float)ConnectionDesign.BoltedConnection.Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[0] * Sc;
            float FlangeBoltHoleDia = (float)ConnectionDesign.BoltedConnection.Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[1] * Sc;
            float WashDia = (float)ConnectionDesign.BoltedConnection.Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[2] * Sc;
            float WashThi = (float)ConnectionDesign.BoltedConnection.Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[3] * Sc;
            float NutDia = (float)ConnectionDesign.BoltedConnection.Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[4] * Sc;
            float NutHei = (float)ConnectionDesign.BoltedConnection.Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[5] * Sc;

            // nColF sets both the plate length and the number of hole columns; with nColF = 1 the
            // plate is just 2 * Fe2 long.
            int nColF = SBCIBolted.FBoltN;
            int nColW = SBCIBolted.WBoltNx;
            int nRowW = SBCIBolted.WBoltNy;

            // The bitmap is twice the plate length, Fe2 + (nColF - 1) * Fa2 + Fe2 as drawn, plus a
            // 50 * Sc margin on each side.
            int NewW = 2 * Convert.ToInt32(50 * Sc + Fe2 + (nColF - 1) * Fa2 + Fe2 + 50 * Sc);
            // y1 is used as an equal margin above and below the plate height b; y1 = 60 and b =
            // 200 at Sc = 1 give a 320-pixel-high bitmap.
            int NewH = Convert.ToInt32(y1 + b + y1);
            Bitmap bitmap1 = new Bitmap(NewW, NewH);
            // The Graphics is stored in the form field g1, so it stays reachable after this method
            // returns, and each call to either drawing method replaces it.
            g1 = Graphics.FromImage(bitmap1);
            g1.Clear(Color.White);
            g1.SmoothingMode = SmoothingMode.AntiAlias;
            g1.TextRenderingHint = TextRenderingHint.AntiAlias;

            Pen pn1 = new Pen(Color.FromArgb(42, 85, 255), 1f);
            System.Drawing.Font font1 = new System.Drawing.Font("Arial", 15f * Sc);
            Brush FntBrush1 = new SolidBrush(Color.FromArgb(180, 180, 180));
            Pen pn2 = new Pen(Color.YellowGreen, 1f);
            pn2.DashStyle = DashStyle.Dash;
            // The incoming x1 is overwritten to centre the plate. With Sc = 1, Fe2 = 40, Fa2 = 70
            // and nColF = 3, the plate is 220 long, NewW = 2 * 320 = 640 and x1 = 320 - 110 = 210,
            // leaving 210 pixels on each side.
            x1 = 0.5f * NewW - ((Fe2 + (nColF - 1) * Fa2 + Fe2) * 0.5f);

            // The outline is a closed polyline that starts and ends at the top-left corner.
            PointF P1 = new PointF(x1, y1);
            PointF P2 = new PointF(x1 + Fe2 + (nColF - 1) * Fa2 + Fe2, y1);
            PointF P3 = new PointF(x1 + Fe2 + (nColF - 1) * Fa2 + Fe2, y1 + b);
            PointF P4 = new PointF(x1, y1 + b);
            g1.DrawLines(pn1, new PointF[] { P1, P2, P3, P4, P1 });

            // The two dashed lines sit s apart, centred on the plate's mid-height.
            P1 = new PointF(x1, y1 + 0.5f * b - 0.5f * s);
            P2 = new PointF(x1 + Fe2 + (nColF - 1) * Fa2 + Fe2, y1 + 0.5f * b - 0.5f * s);
            g1.DrawLines(pn2, new PointF[] { P1, P2 });

            P1 = new PointF(x1, y1 + 0.5f * b + 0.5f * s);
            P2 = new PointF(x1 + Fe2 + (nColF - 1) * Fa2 + Fe2, y1 + 0.5f * b + 0.5f * s);
            g1.DrawLines(pn2, new PointF[] { P1, P2 });

            // i runs from 0 to nColF - 1, placing column i at Fe2 + i * Fa2 from the plate's left
            // edge.
            for (int i = 0; i <= nColF - 1; i++)
            {
                // Each hole is drawn 2 * Sc wider than the bolt diameter, centred on its bolt
                // position; the two rows sit Fa1 apart, starting Fe1 - 0.5 * (b1 - b) below the
                // plate's top edge.
                g1.DrawEllipse(pn1, x1 + Fe2 + i * Fa2 - 0.5f * (FltDia + 2f * Sc), y1 + (Fe1 - 0.5f * (b1 - b)) - 0.5f * (FltDia + 2f * Sc), FltDia + 2f * Sc, FltDia + 2f * Sc);
                g1.DrawEllipse(pn1, x1 + Fe2 + i * Fa2 - 0.5f * (FltDia + 2f * Sc), y1 + (Fe1 - 0.5f * (b1 - b)) + Fa1 - 0.5f * (FltDia + 2f * Sc), FltDia + 2f * Sc, FltDia + 2f * Sc);
            }

            // pn2 is replaced by a solid yellow pen with no dash style. The path runs along the
            // first hole row from the left edge to the last column, then straight up to the top
            // edge.
            pn2 = new Pen(Color.Yellow, 1f);
            P1 = new PointF(x1, y1 + Fe1 - 0.5f * (b1 - b));
            P2 = new PointF(x1 + Fe2 + (nColF - 1) * Fa2, y1 + Fe1 - 0.5f * (b1 - b));
            P3 = new PointF(x1 + Fe2 + (nColF - 1) * Fa2, y1);
            g1.DrawLines(pn2, new PointF[] { P1, P2, P3 });

            // Ant is written 20 * Sc above the plate at the last column, beside the vertical leg.
            // Anv sits 25 * Sc below the top edge one pitch further left, so with nColF = 1 it
            // lands Fa2 left of the first column.
            P1 = new PointF(x1 + Fe2 + (nColF - 1) * Fa2, y1 - 20f * Sc);
            g1.DrawString("Ant", font1, FntBrush1, P1);
            P1 = new PointF(x1 + Fe2 + (nColF - 2) * Fa2, y1 + 25f * Sc);
            g1.DrawString("Anv", font1, FntBrush1, P1);

            // The image is written only here, at the end; Save raises an exception if ImagePath
            // cannot be written.
            bitmap1.Save(ImagePath, System.Drawing.Imaging.ImageFormat.Png);
        }

        /// <summary>
        /// Sketches the web plate in the same way as DrawBlochShearFlange: same margins and
        /// centring, but the plate height is h1 and the holes form an nRowW by nColW grid. Holes
        /// are drawn at the bolt diameter itself, without the extra 2 * Sc, and the sizes come from
        /// WebBoltDia.
        /// </summary>
        private void DrawBlochWebP(float Sc, float x1, float y1, string ImagePath)
        {
            float b = (float)SBCIBolted.b * Sc;
            float t = (float)SBCIBolted.t * Sc;
            float h = (float)SBCIBolted.h * Sc;
            float s = (float)SBCIBolted.s * Sc;
            float b1 = (float)SBCIBolted.b1 * Sc;
            float t1 = (float)SBCIBolted.t1 * Sc;
            float s1 = (float)SBCIBolted.s1 * Sc;
            float h1 = (float)SBCIBolted.h1 * Sc;
            float t2 = (float)SBCIBolted.t2 * Sc;
            float b2 = (float)SBCIBolted.b2 * Sc;
            float Fe1 = (float)SBCIBolted.Fe1 * Sc;
            float Fe2 = (float)SBCIBolted.Fe2 * Sc;
            float Fa1 = (float)SBCIBolted.Fa1 * Sc;
            float Fa2 = (float)SBCIBolted.Fa2 * Sc;
            float We1 = (float)SBCIBolted.We1 * Sc;
            float We2 = (float)SBCIBolted.We2 * Sc;
            float Wa1 = (float)SBCIBolted.Wa1 * Sc;
            float Wa2 = (float)SBCIBolted.Wa2 * Sc;

            float WebDia = (float)ConnectionDesign.BoltedConnection.Bolt.GetBoltProp(SBCIBolted.WebBoltDia)[0] * Sc;
            float WebBoltHoleDia = (float)ConnectionDesign.BoltedConnection.Bolt.GetBoltProp(SBCIBolted.WebBoltDia)[1] * Sc;
            float WashDia = (float)ConnectionDesign.BoltedConnection.Bolt.GetBoltProp(SBCIBolted.WebBoltDia)[2] * Sc;
            float WashThi = (float)ConnectionDesign.BoltedConnection.Bolt.GetBoltProp(SBCIBolted.WebBoltDia)[3] * Sc;
            float NutDia = (float)ConnectionDesign.BoltedConnection.Bolt.GetBoltProp(SBCIBolted.WebBoltDia)[4] * Sc;
            float NutHei = (float)ConnectionDesign.BoltedConnection.Bolt.GetBoltProp(SBCIBolted.WebBoltDia)[5] * Sc;

            int nColF = SBCIBolted.FBoltN;
            int nColW = SBCIBolted.WBoltNx;
            int nRowW = SBCIBolted.WBoltNy;

            // Width is twice the web plate length plus margins; the plate length is We2 + (nColW -
            // 1) * Wa2 + We2 across nColW columns of bolts.
            int NewW = 2 * Convert.ToInt32(50 * Sc + We2 + (nColW - 1) * Wa2 + We2 + 50 * Sc);
            // The plate height h1 sits between equal y1 margins above and below.
            int NewH = Convert.ToInt32(y1 + h1 + y1);
            Bitmap bitmap1 = new Bitmap(NewW, NewH);
            g1 = Graphics.FromImage(bitmap1);
            g1.Clear(Color.White);
            g1.SmoothingMode = SmoothingMode.AntiAlias;
            g1.TextRenderingHint = TextRenderingHint.AntiAlias;

            Pen pn1 = new Pen(Color.FromArgb(255, 170, 42), 1f);
            System.Drawing.Font font1 = new System.Drawing.Font("Arial", 15f * Sc);
            Brush FntBrush1 = new SolidBrush(Color.FromArgb(180, 180, 180));
            Pen pn2 = new Pen(Color.YellowGreen, 1f);
            pn2.DashStyle = DashStyle.Dash;
            // x1 is recomputed just as for the flange. Sc = 1, We2 = 35, Wa2 = 70 and nColW = 2
            // give a 140-long plate, NewW = 2 * 240 = 480 and x1 = 240 - 70 = 170.
            x1 = 0.5f * NewW - ((We2 + (nColW - 1) * Wa2 + We2) * 0.5f);

            PointF P1 = new PointF(x1, y1);
            PointF P2 = new PointF(x1 + We2 + (nColW - 1) * Wa2 + We2, y1);
            PointF P3 = new PointF(x1 + We2 + (nColW - 1) * Wa2 + We2, y1 + h1);
            PointF P4 = new PointF(x1, y1 + h1);
            g1.DrawLines(pn1, new PointF[] { P1, P2, P3, P4, P1 });

            // nRowW counts bolt rows down the plate, spaced Wa1 from an edge distance We1. nColW
            // counts columns across, spaced Wa2 from We2.
            for (int j1 = 1; j1 <= nRowW; j1++)
            {
                for (int i = 1; i <= nColW; i++)
                {
                    // Each circle is centred on its grid point; nRowW = 3 and nColW = 2 draw 6
                    // circles.
                    g1.DrawEllipse(pn1, x1 + We2 + (i - 1) * Wa2 - 0.5f * WebDia, y1 + We1 + (j1 - 1) * Wa1 - 0.5f * WebDia, WebDia, WebDia);
                }
            }

            // pn2 keeps its dashed style here. The path drops from the top edge at the first
            // column to the first row, then runs right to the plate's right edge.
            P1 = new PointF(x1 + We2, y1);
            P2 = new PointF(x1 + We2, y1 + We1);
            P3 = new PointF(x1 + We2 + (nColW - 1) * Wa2 + We2, y1 + We1);
            g1.DrawLines(pn2, new PointF[] { P1, P2, P3 });

            // With nColW = 1 this label sits half a pitch to the left of the first column.
            P1 = new PointF(x1 + We2 + (nColW - 2) * Wa2 + 0.5f * Wa2, y1 + We1 + 7f * Sc);
            g1.DrawString("Anv", font1, FntBrush1, P1);
            // Ant sits 20 * Sc above the top edge at the first column, beside the vertical leg.
            P1 = new PointF(x1 + We2, y1 - 20f * Sc);
            g1.DrawString("Ant", font1, FntBrush1, P1);

            bitmap1.Save(ImagePath, System.Drawing.Imaging.ImageFormat.Png);
        }

        /// <summary>
        /// Both panels share Sc. When both are visible, one click adds 0.05 and then 0.01, 0.06 in
        /// all, while Sc1 rises only by 0.01. Invalidate queues a repaint of the panel at the new
        /// value.
        /// </summary>
        private void ScaleUpBtn_Click(object sender, EventArgs e)
        {
            if (DrawPanel.Visible == true)
            {
                Sc += 0.05f;
                DrawPanel.Invalidate();
            }
            if (DrawPanel1.Visible == true)
            {
                Sc += 0.01f;
                Sc1 += 0.01f;
                DrawPanel1.Invalidate();
            }
        }

        /// <summary>
        /// Uses the same steps as ScaleUpBtn_Click in reverse, so an up click followed by a down
        /// click restores Sc and Sc1, up to float rounding.
        /// </summary>
        private void ScaleDownBtn_Click(object sender, EventArgs e)
        {
            if (DrawPanel.Visible == true)
            {
                Sc -= 0.05f;
                DrawPanel.Invalidate();
            }
            if (DrawPanel1.Visible == true)
            {
                Sc -= 0.01f;
                Sc1 -= 0.01f;
                DrawPanel1.Invalidate();
            }
        }

        /// <summary>
        /// Only DrawPanel is saved here, through SavePanelAsPng. Cancelling the dialog writes
        /// nothing, and the message box appears only if Save returns without throwing.
        /// </summary>
        private void createPictureToolStripMenuItem_Click(object sender, EventArgs e)
        {
            SaveFileDialog Savefile = new SaveFileDialog();
            Savefile.Filter = "PNG Image|*.png";
            Savefile.Title = "Save Panel Drawing";
            Savefile.FileName = "panelDrawing.png";
            if (Savefile.ShowDialog() == DialogResult.OK)
            {
                SavePanelAsPng(DrawPanel, Savefile.FileName);
                MessageBox.Show("Saved successfully!","Done",MessageBoxButtons.OK,MessageBoxIcon.Information);
            }
        }

        private void SavePanelAsPng(Panel panel, string filePath)
        {
            int NewH = (int)(100 + (2 * SBCIBolted.t + SBCIBolted.h * 1.5 + 30) * Sc);
            // The bitmap matches the panel's size, but DrawToBitmap renders into a rectangle
            // offset by (10, 10). The image is therefore shifted 10 pixels right and down, its
            // last 10 columns and rows fall outside, and the top and left strips keep the bitmap's
            // initial transparent pixels.
            using (System.Drawing.Bitmap bitmap = new System.Drawing.Bitmap(panel.Width, panel.Height))
            {
                // Copy the panel content into the bitmap
                panel.DrawToBitmap(bitmap, new System.Drawing.Rectangle(10, 10, bitmap.Width, bitmap.Height));

                // Save the bitmap as PNG
                bitmap.Save(filePath, System.Drawing.Imaging.ImageFormat.Png);
            }
        }
        private void SavePanel1AsPng(Panel panel, string filePath)
        {
            // Unlike SavePanelAsPng, the height comes from section dimensions rather than the
            // panel: t = 10, h = 300 and Sc = 1 give 100 + (20 + 450 + 30) = 600. The cast
            // truncates, and a zero or negative result makes the Bitmap constructor throw
            // ArgumentException.
            int NewH = (int)(100 + (2 * SBCIBolted.t + SBCIBolted.h * 1.5 + 30) * Sc);
            using (System.Drawing.Bitmap bitmap = new System.Drawing.Bitmap(panel.Width, NewH))
            {
                // Copy the panel content into the bitmap
                panel.DrawToBitmap(bitmap, new System.Drawing.Rectangle(0, 0, bitmap.Width, bitmap.Height));

                // Save the bitmap as PNG
                bitmap.Save(filePath, System.Drawing.Imaging.ImageFormat.Png);
            }
        }

        /// <summary>
        /// Fills the primary header of section number section, which is 1-based. It adds a one-row,
        /// two-cell table with a fixed caption in the first cell and Title in the second, in
        /// Calibri and centred.
        /// </summary>
        private void CreateHeader(int section, string Title)
        {
            Microsoft.Office.Interop.Word.Section wordSection = WordDoc.Sections[section];
            Microsoft.Office.Interop.Word.HeaderFooter header = wordSection.Headers[Microsoft.Office.Interop.Word.WdHeaderFooterIndex.wdHeaderFooterPrimary];
            // Create a table in the header and add text to cells
            wordSection.Headers[Microsoft.Office.Interop.Word.WdHeaderFooterIndex.wdHeaderFooterPrimary].LinkToPrevious = false;
            // The table is added only after LinkToPrevious is cleared, so it goes into this
            // section's own header and leaves the previous section's header unchanged.
            Microsoft.Office.Interop.Word.Table table = header.Range.Tables.Add(header.Range, 1, 2, System.Type.Missing, System.Type.Missing);

            table.Range.Font.Name = "Calibri";
            table.Cell(1, 1).Range.Text = "طراحی اتصالات";
            table.Cell(1, 2).Range.Text = Title;

            // Format the header table
            table.Range.ParagraphFormat.Alignment = Microsoft.Office.Interop.Word.WdParagraphAlignment.wdAlignParagraphCenter;
        }

        /// <summary>
        /// Follows the CreateHeader pattern, but with a single cell holding a page-number field and
        /// a grey dash-dot line above the footer.
        /// </summary>
        private void CreateFooter(int section)
        {
            Microsoft.Office.Interop.Word.Section wordSection = WordDoc.Sections[section];
            Microsoft.Office.Interop.Word.HeaderFooter footer = wordSection.Footers[Microsoft.Office.Interop.Word.WdHeaderFooterIndex.wdHeaderFooterPrimary];
            // Create a table in the footer and add the page number
            wordSection.Footers[Microsoft.Office.Interop.Word.WdHeaderFooterIndex.wdHeaderFooterPrimary].LinkToPrevious = false;
            Microsoft.Office.Interop.Word.Table table = footer.Range.Tables.Add(footer.Range, 1, 1, System.Type.Missing, System.Type.Missing);
            table.Range.Font.Name = "Calibri";

            Microsoft.Office.Interop.Word.Range cell_range = table.Cell(1, 1).Range;
            // End is pulled back by one so the range excludes the end-of-cell marker. The PAGE
            // field then goes inside the cell and shows the number of each page the footer prints
            // on.
            cell_range.End = cell_range.End - 1;
            cell_range.Fields.Add(cell_range, WdFieldType.wdFieldPage);

            // Format the footer table
            table.Range.ParagraphFormat.Alignment = Microsoft.Office.Interop.Word.WdParagraphAlignment.wdAlignParagraphCenter;

            // The border is set on the whole footer range, not just the table.
            footer.Range.Borders[Microsoft.Office.Interop.Word.WdBorderType.wdBorderTop].LineStyle
    = Microsoft.Office.Interop.Word.WdLineStyle.wdLineStyleDashDotStroked;

            footer.Range.Borders[Microsoft.Office.Interop.Word.WdBorderType.wdBorderTop].Color
                = Microsoft.Office.Interop.Word.WdColor.wdColorGray20;
        }

        /// <summary>
        /// Appends one paragraph, then loops j - 1 times, writing a space in 10-point type and
        /// inserting a paragraph after it. For j = 3 the body runs twice; for j of 1 or less it
        /// never runs, and only the added paragraph remains.
        /// </summary>
        private void CreateEmptyParagraph(int j)
        {
            Microsoft.Office.Interop.Word.Paragraphs paragraphs = WordDoc.Content.Paragraphs;
            Microsoft.Office.Interop.Word.Paragraph paragraph = paragraphs.Add();
            for (int i = 1; i < j; i++)
            {
                paragraph.Range.Text = " ";
                paragraph.Range.Font.Size = 10;
                paragraph.Range.InsertParagraphAfter();
            }
        }

        /// <summary>
        /// Formats a paragraph the caller supplies and returns that same object. NameBi and SizeBi
        /// set the font for right-to-left script, matching the right-to-left reading order set
        /// below. InsertParagraphAfter leaves a fresh paragraph mark so the next write does not
        /// land in this paragraph.
        /// </summary>
        private Paragraph CreateParagraph(string font, float FontSize, Paragraph Para, string text)
        {
            Para.Range.Font.NameBi = font;
            Para.Range.Font.SizeBi = FontSize;
            Para.Range.Text = text;
            Para.ReadingOrder = Microsoft.Office.Interop.Word.WdReadingOrder.wdReadingOrderRtl;
            Para.Range.ParagraphFormat.Alignment = Microsoft.Office.Interop.Word.WdParagraphAlignment.wdAlignParagraphJustify;
            Para.Range.InsertParagraphAfter();
            return Para;
        }

        /// <summary>
        /// Appends a paragraph, applies a built-in Word style, then overrides its right-to-left
        /// font, size and colour on top of that style. set_Style takes the style as a ref object,
        /// so the enum value is boxed into headingStyle first.
        /// </summary>
        private void CreateHeading(Color color, WdBuiltinStyle style, string font, int size, string text)
        {
            Paragraph Para = WordDoc.Paragraphs.Add();
            object headingStyle = style;
            Para.Range.set_Style(ref headingStyle);
            Para.Range.Font.NameBi = font;
            Para.Range.Font.SizeBi = size;
            // WdColor packs colours as R + 256*G + 65536*B.
            Para.Range.Font.Color = (WdColor)(color.R + 0x100 * color.G + 0x10000 * color.B);
            Para.Range.Text = text;
            Para.ReadingOrder = Microsoft.Office.Interop.Word.WdReadingOrder.wdReadingOrderRtl;
            Para.Range.InsertParagraphAfter();
        }

        /// <summary>
        /// Appends an equation paragraph. MathText goes in as plain linear text, OMaths.Add turns
        /// that range into a math zone, and BuildUp converts it to Word's built-up layout. Unlike
        /// the text paragraphs, this one is left-to-right and left-aligned.
        /// </summary>
        private void CreateMath(string MathText)
        {
            Microsoft.Office.Interop.Word.Paragraphs paras = WordDoc.Content.Paragraphs;
            Microsoft.Office.Interop.Word.Paragraph para = paras.Add();
            Microsoft.Office.Interop.Word.Range rng = null;
            rng = para.Range;
            // Underline is cleared before the text is written, so the equation is not written with
            // underline formatting.
            rng.Font.Underline = Microsoft.Office.Interop.Word.WdUnderline.wdUnderlineNone;
            rng.Text = MathText;

            rng.OMaths.Add(rng);
            // OMaths is 1-based, and the new paragraph's range holds only the zone just added, so
            // index 1 is that zone.
            var MyOMath = rng.OMaths[1];

            MyOMath.Type = Microsoft.Office.Interop.Word.WdOMathType.wdOMathInline;

            MyOMath.Range.Font.Name = "Calibri";
            MyOMath.Range.Font.Size = 11;
            MyOMath.BuildUp();
            para.ReadingOrder = Microsoft.Office.Interop.Word.WdReadingOrder.wdReadingOrderLtr;
            para.Range.ParagraphFormat.Alignment = Microsoft.Office.Interop.Word.WdParagraphAlignment.wdAlignParagraphLeft;
            para.Range.InsertParagraphAfter();
        }
    }
}
