using System;
using System.Drawing;
using System.Windows.Forms;
using ConnectionDesign.BoltedConnection;

namespace ConnectionDesign
{
    public partial class Form1 : Form
    {
        /// <summary>
        /// Draws the bolt-position chain above the top flange plate of the cross-section: the plate
        /// edge, the two bolt lines Fe1 in from each plate edge and the other plate edge, labelled
        /// Fe1, Fa1 and Fe1, with the plate width b1 on a second row 45 units higher. The rows sit
        /// 30 units clear of the washer and bolt end drawn by DrawFlangeBolt.
        /// </summary>
        private void DrawFlangeBoltDim(PaintEventArgs e, float Sc, float x1, float y1)
        {
            g = e.Graphics;

            g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias;
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;

            Pen p = new Pen(Color.FromArgb(180, 180, 180), 2);

            float b = (float)SBCIBolted.b * Sc;
            float t1 = (float)SBCIBolted.t1 * Sc;
            float b1 = (float)SBCIBolted.b1 * Sc;

            float Fe1 = (float)SBCIBolted.Fe1 * Sc;
            float Fa1 = (float)SBCIBolted.Fa1 * Sc;

            // Index 3 is the washer height and index 5 the bolt end above it, as DrawFlangeBolt
            // stacks them on the plate.
            float Hs = (float)Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[3] * Sc;
            float Ns = (float)Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[5] * Sc;

            float w = b1 - b;

            // x1 becomes the plate's left edge, (b1 - b)/2 outside the flange when the plate is
            // wider and inside it when narrower.
            x1 = x1 - w * 0.5f;
            y1 = y1 - t1 - Hs - Ns - 30 * Sc;

            //***** ticks *****
            PointF p1 = new PointF(x1, y1 - 5 * Sc);
            PointF p2 = new PointF(x1, y1 + 5 * Sc);
            g.DrawLines(p, new PointF[] { p1, p2 });
            //***** ticks *****
            p1 = new PointF(x1 + Fe1, y1 - 5 * Sc);
            p2 = new PointF(x1 + Fe1, y1 + 5 * Sc);
            g.DrawLines(p, new PointF[] { p1, p2 });
            //***** ticks *****
            // The second bolt line is Fa1 past the first; with Fa1 = b1 - 2*Fe1, as the Fa1 box
            // is filled, it is Fe1 short of the right plate edge.
            p1 = new PointF(x1 + Fe1 + Fa1, y1 - 5 * Sc);
            p2 = new PointF(x1 + Fe1 + Fa1, y1 + 5 * Sc);
            g.DrawLines(p, new PointF[] { p1, p2 });
            //***** ticks *****
            p1 = new PointF(x1 + b1, y1 - 5 * Sc);
            p2 = new PointF(x1 + b1, y1 + 5 * Sc);
            g.DrawLines(p, new PointF[] { p1, p2 });

            p = new Pen(Color.FromArgb(180, 180, 180), 1);
            //horizontal dimensioning line
            p1 = new PointF(x1, y1);
            p2 = new PointF(x1 + b1, y1);
            g.DrawLines(p, new PointF[] { p1, p2 });

            System.Drawing.Font drawFont = new System.Drawing.Font("Arial", 12 * Sc);
            System.Drawing.Brush drawBrush = new SolidBrush(Color.FromArgb(180, 180, 180));

            p1 = new PointF(x1 + Fe1 * 0.5f - 6 * Sc, y1 - 20 * Sc);
            g.DrawString((SBCIBolted.Fe1).ToString(), drawFont, drawBrush, p1);

            p1 = new PointF(x1 + Fe1 + Fa1 * 0.5f - 6 * Sc, y1 - 20 * Sc);
            g.DrawString((SBCIBolted.Fa1).ToString(), drawFont, drawBrush, p1);

            p1 = new PointF(x1 + b1 - Fe1 * 0.5f - 6 * Sc, y1 - 20 * Sc);
            g.DrawString((SBCIBolted.Fe1).ToString(), drawFont, drawBrush, p1);

            //***** plate width *****
            y1 = y1 - 45 * Sc;
            p = new Pen(Color.FromArgb(180, 180, 180), 2);
            p1 = new PointF(x1, y1 - 5 * Sc);
            p2 = new PointF(x1, y1 + 5 * Sc);
            g.DrawLines(p, new PointF[] { p1, p2 });
            p1 = new PointF(x1 + b1, y1 - 5 * Sc);
            p2 = new PointF(x1 + b1, y1 + 5 * Sc);
            g.DrawLines(p, new PointF[] { p1, p2 });

            p = new Pen(Color.FromArgb(180, 180, 180), 1);
            p1 = new PointF(x1, y1);
            p2 = new PointF(x1 + b1, y1);
            g.DrawLines(p, new PointF[] { p1, p2 });

            p1 = new PointF(x1 + b1 * 0.5f - 12 * Sc, y1 - 20 * Sc);
            g.DrawString((SBCIBolted.b1).ToString(), drawFont, drawBrush, p1);
        }

        /// <summary>
        /// Draws the web bolts through the two web plates of the cross-section, one bolt per row,
        /// WBoltNy rows at pitch Wa1 starting We1 below the top of the web plate, as the column
        /// splice draws its own.
        /// </summary>
        private void DrawWebBolt(PaintEventArgs e, float Sc, float x1, float y1)
        {
            DrawInApp_SCC_IBolted.DrawBoltOnWeb(e.Graphics, Sc, x1, y1, (float)SBCIBolted.b * Sc, (float)SBCIBolted.t * Sc, (float)SBCIBolted.h * Sc, (float)SBCIBolted.s * Sc, (float)SBCIBolted.s1 * Sc, (float)SBCIBolted.h1 * Sc, (float)SBCIBolted.We1 * Sc, (float)SBCIBolted.Wa1 * Sc, SBCIBolted.WBoltNy, SBCIBolted.WebBoltDia);
        }

        /// <summary>
        /// Draws the vertical We1, Wa1, ..., We1 chain 10 units right of the section, from the top
        /// to the bottom of the web plate with one tick per web bolt row. The Wa1 labels are
        /// rounded, since Wa1 is worked out from the plate height and rarely whole.
        /// </summary>
        private void DrawWebBoltDim(PaintEventArgs e, float Sc, float x1, float y1)
        {
            DrawInApp_SCC_IBolted.DrawVerDimOnWebBolt(e.Graphics, Sc, x1, y1, (float)SBCIBolted.b * Sc, (float)SBCIBolted.t * Sc, (float)SBCIBolted.h * Sc, (float)SBCIBolted.h1 * Sc, 10, (float)SBCIBolted.We1 * Sc, (float)SBCIBolted.Wa1 * Sc, SBCIBolted.WBoltNy, SBCIBolted.We1, SBCIBolted.Wa1);
        }

        /// <summary>
        /// Draws the elevation of the two beams beside the cross-section: both flanges of each
        /// beam as leader lines ending 5 units either side of the joint centreline, the beam ends
        /// between the flange and the web plate, and a break line 50 units past each flange plate
        /// end. The centreline is the one DrawFlangeBolt2, DrawWebBolt2 and DrawDimFlangeBolt2
        /// work out, so a change to it must be made in all of them.
        /// </summary>
        private void DrawIsection2(PaintEventArgs e, float Sc, float x1, float y1)
        {
            g = e.Graphics;
            g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias;
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
            Pen p = new Pen(Color.FromArgb(166, 202, 219), 1);

            float b = (float)SBCIBolted.b * Sc;
            float t = (float)SBCIBolted.t * Sc;
            float h = (float)SBCIBolted.h * Sc;

            float b1 = (float)SBCIBolted.b1 * Sc;
            float h1 = (float)SBCIBolted.h1 * Sc;

            float Fe2 = (float)SBCIBolted.Fe2 * Sc;
            float Fa2 = (float)SBCIBolted.Fa2 * Sc;

            int FBoltN = SBCIBolted.FBoltN;

            x1 = x1 + Math.Max(b1, b) + (60f * Sc) + ((50f * Sc) + Fe2 + (FBoltN - 1) * Fa2 + Fe2) + (5f * Sc);
            // Each beam runs 50 units past the end of its half of the flange plate, which is two
            // edge distances Fe2 and FBoltN - 1 pitches long.
            float pom = 50 * Sc + Fe2 + (FBoltN - 1) * Fa2 + Fe2;

            // The left beam, then the right one: the same lines with the sign of the x offset
            // changed.
            for (int k = -1; k <= 1; k += 2)
            {
                //***** top flange *****
                PointF p1 = new PointF(x1 + k * 5 * Sc, y1);
                PointF p2 = new PointF(x1 + k * (5 * Sc + pom), y1);
                g.DrawLines(p, new PointF[] { p1, p2 });

                p1 = new PointF(x1 + k * 5 * Sc, y1 + t);
                p2 = new PointF(x1 + k * (5 * Sc + pom), y1 + t);
                g.DrawLines(p, new PointF[] { p1, p2 });

                //***** bottom flange *****
                p1 = new PointF(x1 + k * 5 * Sc, y1 + t + h);
                p2 = new PointF(x1 + k * (5 * Sc + pom), y1 + t + h);
                g.DrawLines(p, new PointF[] { p1, p2 });

                p1 = new PointF(x1 + k * 5 * Sc, y1 + t + h + t);
                p2 = new PointF(x1 + k * (5 * Sc + pom), y1 + t + h + t);
                g.DrawLines(p, new PointF[] { p1, p2 });

                //***** beam end *****
                // The end line stops at the web plate and resumes below it, so it does not cross
                // the plate outline.
                p1 = new PointF(x1 + k * 5 * Sc, y1);
                p2 = new PointF(x1 + k * 5 * Sc, y1 + t + (h - h1) * 0.5f);
                g.DrawLines(p, new PointF[] { p1, p2 });

                p1 = new PointF(x1 + k * 5 * Sc, y1 + t + (h - h1) * 0.5f + h1);
                p2 = new PointF(x1 + k * 5 * Sc, y1 + t + h + t);
                g.DrawLines(p, new PointF[] { p1, p2 });
            }

            p = new Pen(Color.FromArgb(255, 255, 0), 1);

            for (int k = -1; k <= 1; k += 2)
            {
                //***** break line *****
                // Straight down to 45% of the web, 10 units outward at 50%, back at 55%, and on to
                // 5 units past the bottom flange.
                PointF p1 = new PointF(x1 + k * (5 * Sc + pom), y1 - 5 * Sc);
                PointF p2 = new PointF(x1 + k * (5 * Sc + pom), y1 + t + 0.45f * h);
                PointF p3 = new PointF(x1 + k * (5 * Sc + pom + 10 * Sc), y1 + t + 0.5f * h);
                PointF p4 = new PointF(x1 + k * (5 * Sc + pom), y1 + t + 0.55f * h);
                PointF p5 = new PointF(x1 + k * (5 * Sc + pom), y1 + t + h + t + 5 * Sc);
                g.DrawLines(p, new PointF[] { p1, p2, p3, p4, p5 });
            }
        }

        /// <summary>
        /// Draws the splice plates of the elevation: the outer flange plates (t1) on the outer
        /// flange faces, one plate across the joint; the inner flange plates (t2) on the inner
        /// faces, one piece on each beam; and the web plate across the joint, centred in the web
        /// depth. Their lengths are those of the bolt groups drawn by DrawFlangeBolt2 and
        /// DrawWebBolt2, edge distance to edge distance, measured from the beam ends.
        /// </summary>
        private void DrawPlatesOnISection2(PaintEventArgs e, float Sc, float x1, float y1)
        {
            g = e.Graphics;
            g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias;
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
            Pen p = new Pen(Color.FromArgb(255, 170, 42), 1);

            float b = (float)SBCIBolted.b * Sc;
            float t = (float)SBCIBolted.t * Sc;
            float h = (float)SBCIBolted.h * Sc;

            float b1 = (float)SBCIBolted.b1 * Sc;
            float t1 = (float)SBCIBolted.t1 * Sc;
            float h1 = (float)SBCIBolted.h1 * Sc;
            float t2 = (float)SBCIBolted.t2 * Sc;

            float Fe2 = (float)SBCIBolted.Fe2 * Sc;
            float Fa2 = (float)SBCIBolted.Fa2 * Sc;
            float We2 = (float)SBCIBolted.We2 * Sc;
            float Wa2 = (float)SBCIBolted.Wa2 * Sc;

            int FBoltN = SBCIBolted.FBoltN;
            int WBoltNx = SBCIBolted.WBoltNx;

            x1 = x1 + Math.Max(b1, b) + (60f * Sc) + ((50f * Sc) + Fe2 + (FBoltN - 1) * Fa2 + Fe2) + (5f * Sc);
            float Lf = Fe2 + (FBoltN - 1) * Fa2 + Fe2;
            float Lw = We2 + (WBoltNx - 1) * Wa2 + We2;

            //***** top outer plate *****
            PointF p1 = new PointF(x1 - 5 * Sc - Lf, y1);
            PointF p2 = new PointF(x1 - 5 * Sc - Lf, y1 - t1);
            PointF p3 = new PointF(x1 + 5 * Sc + Lf, y1 - t1);
            PointF p4 = new PointF(x1 + 5 * Sc + Lf, y1);
            g.DrawLines(p, new PointF[] { p1, p2, p3, p4 });

            // The flange faces stop at the beam ends, so this closes the plate across the joint
            // gap.
            p1 = new PointF(x1 - 5 * Sc, y1);
            p2 = new PointF(x1 + 5 * Sc, y1);
            g.DrawLines(p, new PointF[] { p1, p2 });

            //***** bottom outer plate *****
            p1 = new PointF(x1 - 5 * Sc - Lf, y1 + t + h + t);
            p2 = new PointF(x1 - 5 * Sc - Lf, y1 + t + h + t + t1);
            p3 = new PointF(x1 + 5 * Sc + Lf, y1 + t + h + t + t1);
            p4 = new PointF(x1 + 5 * Sc + Lf, y1 + t + h + t);
            g.DrawLines(p, new PointF[] { p1, p2, p3, p4 });

            p1 = new PointF(x1 - 5 * Sc, y1 + t + h + t);
            p2 = new PointF(x1 + 5 * Sc, y1 + t + h + t);
            g.DrawLines(p, new PointF[] { p1, p2 });

            // The inner plates end at the beam ends, so the joint gap stays open between the left
            // and right pieces.
            for (int k = -1; k <= 1; k += 2)
            {
                //***** top inner plate *****
                p1 = new PointF(x1 + k * 5 * Sc, y1 + t);
                p2 = new PointF(x1 + k * 5 * Sc, y1 + t + t2);
                p3 = new PointF(x1 + k * (5 * Sc + Lf), y1 + t + t2);
                p4 = new PointF(x1 + k * (5 * Sc + Lf), y1 + t);
                g.DrawLines(p, new PointF[] { p1, p2, p3, p4 });

                //***** bottom inner plate *****
                p1 = new PointF(x1 + k * 5 * Sc, y1 + t + h);
                p2 = new PointF(x1 + k * 5 * Sc, y1 + t + h - t2);
                p3 = new PointF(x1 + k * (5 * Sc + Lf), y1 + t + h - t2);
                p4 = new PointF(x1 + k * (5 * Sc + Lf), y1 + t + h);
                g.DrawLines(p, new PointF[] { p1, p2, p3, p4 });
            }

            //***** web plate *****
            p1 = new PointF(x1 - 5 * Sc - Lw, y1 + t + (h - h1) * 0.5f);
            p2 = new PointF(x1 - 5 * Sc - Lw, y1 + t + (h - h1) * 0.5f + h1);
            p3 = new PointF(x1 + 5 * Sc + Lw, y1 + t + (h - h1) * 0.5f + h1);
            p4 = new PointF(x1 + 5 * Sc + Lw, y1 + t + (h - h1) * 0.5f);
            g.DrawLines(p, new PointF[] { p1, p2, p3, p4, p1 });
        }
    }
}
