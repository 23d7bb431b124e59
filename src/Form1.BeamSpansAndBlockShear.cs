/*
 * Draws dimension and diagram graphics for the beam splice screens of the form: web plate bolt
 * dimension chains and beam span bars on a paint event's Graphics, and block shear path figures
 * for the flange plates into a PNG file. Every method reads its sizes from the static SBCIBolted
 * or SBCIWelded values, and bolt sizes from the array Bolt.GetBoltProp returns for a diameter,
 * multiplying each by a scale factor to get pixels. The paint methods store the event's Graphics
 * in the shared field g, and the bitmap method stores its image Graphics in g1, so after a call
 * those fields point at the surface it drew on. Fixed offsets such as 50 * Sc are pixel gaps at
 * scale 1.
 */
using System;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Reflection.Emit;
using System.Windows.Forms;
using ConnectionDesign.BoltedConnection;
using ConnectionDesign.BoltedConnection.BeamToBeam;
using ConnectionDesign.WeldedConnection;
using ETABSv1;
using System.Runtime.CompilerServices;

namespace ConnectionDesign
{
    public partial class Form1 : Form
    {
        // webplate
        private void DrawDimWebPlate(PaintEventArgs e, float Sc, float x1, float y1)
        {
            // Draws two dimension chains for the web bolt grid, offset down and to the right of
            // x1, y1. The horizontal chain marks the bolt columns from We2 and Wa2, for a total of
            // 2 * We2 + (WBoltNx - 1) * Wa2. The vertical chain marks the bolt rows from We1 and
            // Wa1, for a total of 2 * We1 + (WBoltNy - 1) * Wa1.
            g = e.Graphics;
            g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias;
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;

            Pen P1;

            // Ticks use this 2 px grey pen; the long base lines switch to a 1 px pen of the same
            // colour.
            P1 = new Pen(Color.FromArgb(180, 180, 180), 2);

            //Dimension
            float b = (float)SBCIBolted.b * Sc;
            float t = (float)SBCIBolted.t * Sc;
            float h = (float)SBCIBolted.h * Sc;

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

            float d1 = (float)Bolt.GetBoltProp(SBCIBolted.WebBoltDia)[0] * Sc;
            float Ae1 = (float)Bolt.GetBoltProp(SBCIBolted.WebBoltDia)[1] * Sc;
            float We = (float)Bolt.GetBoltProp(SBCIBolted.WebBoltDia)[2] * Sc;
            float Me = (float)Bolt.GetBoltProp(SBCIBolted.WebBoltDia)[3] * Sc;
            float Te = (float)Bolt.GetBoltProp(SBCIBolted.WebBoltDia)[4] * Sc;
            float KL1 = (float)Bolt.GetBoltProp(SBCIBolted.WebBoltDia)[5] * Sc;

            int FBoltN = SBCIBolted.FBoltN;
            int WBoltNx = SBCIBolted.WBoltNx;
            int WBoltNy = SBCIBolted.WBoltNy;

            PointF p1, p2;

            // Font size is multiplied by Sc, so the text scales with the rest of the drawing.
            Font F1 = new System.Drawing.Font("Arial", 13 * Sc);
            System.Drawing.Brush Brus = new SolidBrush(Color.FromArgb(180, 180, 180));

            // Keeps the incoming top so the vertical chain can be placed from the same base after
            // y1 has been moved for the horizontal chain.
            float y = y1;

            //Dimension x, W
            y1 = y1 + t + h  + t + t1 + Me + KL1 + 3 * Sc + 60 * Sc + 70 * Sc;
            // y1 has just moved down by the stacked depths t, h, t, t1, Me and KL1 plus 133 * Sc
            // of fixed gap. x1 moves right by Fe2 + (FBoltN - 1) * Fa2 + Fe2 + 150 * Sc. Example
            // at Sc = 1 with Fe2 = 40, Fa2 = 80 and FBoltN = 4: x1 grows by 40 + 240 + 40 + 150 =
            // 470.
            x1 = x1 + Fe2 + (FBoltN - 1) * Fa2 + Fe2 + 150 * Sc;

            // x
            p1 = new System.Drawing.PointF(x1, y1 - 5 * Sc);
            p2 = new System.Drawing.PointF(x1, y1 + 5 * Sc);
            g.DrawLines(P1, new PointF[] { p1, p2 });

            // Each label is placed 20 * Sc above the line and 6 * Sc left of its segment's
            // midpoint.
            p1 = new System.Drawing.PointF(x1 + 0.5f * We2 - 6 * Sc, y1 - 20 * Sc);
            g.DrawString("we2", F1, Brus, p1);

            // Closing tick at the far edge, 2 * We2 + (WBoltNx - 1) * Wa2 from the start.
            p1 = new System.Drawing.PointF(x1 + We2 + (WBoltNx - 1) * Wa2 + We2, y1 - 5 * Sc);
            p2 = new System.Drawing.PointF(x1 + We2 + (WBoltNx - 1) * Wa2 + We2, y1 + 5 * Sc);
            g.DrawLines(P1, new PointF[] { p1, p2 });

            p1 = new System.Drawing.PointF(x1 + We2 + (WBoltNx - 1) * Wa2 + 0.5f * We2 - 6 * Sc, y1 - 20 * Sc);
            g.DrawString("we2", F1, Brus, p1);

            // Draws one tick per bolt column at We2 + i * Wa2, and a pitch label after every
            // column but the last, so WBoltNx columns get WBoltNx - 1 "wa2" labels. Example:
            // WBoltNx = 3, We2 = 40 and Wa2 = 70 at Sc = 1 give ticks at 0, 40, 110, 180 and 220
            // together with the end ticks. With WBoltNx of 1, a single column tick is drawn and no
            // pitch label.
            for (int i = 0; i <= WBoltNx - 1; i++)
            {
                p1 = new System.Drawing.PointF(x1 + We2 + (i) * Wa2, y1 - 5 * Sc);
                p2 = new System.Drawing.PointF(x1 + We2 + (i) * Wa2, y1 + 5 * Sc);
                g.DrawLines(P1, new PointF[] { p1, p2 });

                if (i != WBoltNx - 1)
                {
                    p1 = new System.Drawing.PointF(x1 + We2 + (i) * Wa2 + 0.5f * Wa2 - 6 * Sc, y1 - 20 * Sc);
                    g.DrawString("wa2", F1, Brus, p1);
                }
            }

            // W
            P1 = new Pen(Color.FromArgb(180, 180, 180), 1);

            // The 1 px base line spans the whole chain, from the first end tick to the last.
            p1 = new System.Drawing.PointF(x1, y1);
            p2 = new System.Drawing.PointF(x1 + We2 + (WBoltNx - 1) * Wa2 + We2, y1);
            g.DrawLines(P1, new PointF[] { p1, p2 });

            // Moves the vertical chain 30 * Sc left of where the horizontal chain starts.
            x1 = x1 - 30 * Sc;

            //Dimension y, L
            y1 = y + t + h  + t + t1 + Me + KL1 + 3 * Sc + 60 * Sc + 100 * Sc;

            //Dimesnion of web plate
            p1 = new System.Drawing.PointF(x1 + We2 +(WBoltNx - 1) * Wa2 + We2 + 60 * Sc, y1);
            // After the 30 * Sc shift, this label lands 30 * Sc past the horizontal chain's far
            // end. Its height is the vertical chain's top, which is 30 * Sc below the horizontal
            // chain because its offset uses 100 * Sc instead of 70 * Sc.
            g.DrawString("ورق جان", F1, Brus, p1);

            // Back to the 2 px pen for the vertical chain's ticks.
            P1 = new Pen(Color.FromArgb(180, 180, 180), 2);

            // Vertical chain ticks are horizontal strokes 10 * Sc wide, centred on x1; their
            // labels go 40 * Sc to the left.
            p1 = new System.Drawing.PointF(x1 - 5 * Sc, y1);
            p2 = new System.Drawing.PointF(x1 + 5 * Sc, y1);
            g.DrawLines(P1, new PointF[] { p1, p2 });

            p1 = new System.Drawing.PointF(x1 - 40 * Sc, y1 + 0.5f * We1 - 6 * Sc);
            g.DrawString("we1", F1, Brus, p1);

            // Closing tick at 2 * We1 + (WBoltNy - 1) * Wa1 below the top, mirroring the
            // horizontal chain.
            p1 = new System.Drawing.PointF(x1 - 5 * Sc, y1 + We1 + (WBoltNy - 1) * Wa1 + We1);
            p2 = new System.Drawing.PointF(x1 + 5 * Sc, y1 + We1 + (WBoltNy - 1) * Wa1 + We1);
            g.DrawLines(P1, new PointF[] { p1, p2 });

            p1 = new System.Drawing.PointF(x1 - 40 * Sc, y1 + We1 + (WBoltNy - 1) * Wa1 + 0.5f * We1 - 6 * Sc);
            g.DrawString("we1", F1, Brus, p1);

            // Draws one tick per bolt row at We1 + i * Wa1, with a "wa1" label between each row
            // and the next; the last row gets no label.
            for (int i = 0; i <= WBoltNy - 1; i++)
            {
                p1 = new System.Drawing.PointF(x1 - 5 * Sc, y1 + We1 + (i) * Wa1);
                p2 = new System.Drawing.PointF(x1 + 5 * Sc, y1 + We1 + (i) * Wa1);
                g.DrawLines(P1, new PointF[] { p1, p2 });

                if (i != WBoltNy - 1)
                {
                    p1 = new System.Drawing.PointF(x1 - 40 * Sc, y1 + We1 + (i) * Wa1 + 0.5f * Wa1 - 6 * Sc);
                    g.DrawString("wa1", F1, Brus, p1);
                }
            }

            // Thin pen for the vertical base line joining the two end ticks.
            P1 = new Pen(Color.FromArgb(180, 180, 180), 1);

            p1 = new System.Drawing.PointF(x1, y1);
            p2 = new System.Drawing.PointF(x1, y1 + We1 + (WBoltNy - 1) * Wa1 + We1);
            g.DrawLines(P1, new PointF[] { p1, p2 });
        }

        //beam SBCI Bolted
        private void DrawBeamSBCIBolted(PaintEventArgs e, float Sc, float x1,float y1)
        {
            // Draws the beam as a bar broken at the La points from each end, then two dimension
            // lines: one with ticks at 0, La, L - La and L, and one for the whole length L.
            // Lengths along the beam use the scale field Sc1, while offsets across it use Sc, so
            // horizontal and vertical scaling are set separately. Labels divide by Sc1 again, so
            // the printed numbers equal SBCIBolted.L and La up to float rounding.
            g = e.Graphics;
            g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias;
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;

            Pen P1;

            //Dimension
            P1 = new Pen(Color.FromArgb(180, 180, 180), 4);
            float L = (float)SBCIBolted.L * Sc1;
            float La = (float)SBCIBolted.La * Sc1;

            PointF p1, p2;
            // End posts: 4 px grey vertical strokes, 50 * Sc tall, at both ends of the span.
            p1 = new System.Drawing.PointF(x1, y1);
            p2 = new System.Drawing.PointF(x1, y1 + 50 * Sc);
            g.DrawLines(P1, new PointF[] { p1, p2 });

            p1 = new System.Drawing.PointF(x1 + L, y1);
            p2 = new System.Drawing.PointF(x1 + L, y1 + 50 * Sc);
            g.DrawLines(P1, new PointF[] { p1, p2 });

            // An 8 px orange bar at half post height, broken by a gap from La - 20 * Sc1 to La +
            // 20 * Sc1 and another from L - La - 40 * Sc1 to L - La + 20 * Sc1. Example at Sc1 =
            // 0.1 with L = 6000 and La = 500: L is 600 px, La is 50 px, and the stretches run from
            // 0 to 48, 52 to 546 and 552 to 600 px.
            P1 = new Pen(Color.FromArgb(255, 127, 0), 8);
            p1 = new System.Drawing.PointF(x1, y1 + 25 * Sc);
            p2 = new System.Drawing.PointF(x1 + La - 20 * Sc1, y1 + 25 * Sc);
            g.DrawLines(P1, new PointF[] { p1, p2 });

            p1 = new System.Drawing.PointF(x1 + La + 20 * Sc1, y1 + 25 * Sc);
            p2 = new System.Drawing.PointF(x1 + L - La - 40 * Sc1, y1 + 25 * Sc);
            g.DrawLines(P1, new PointF[] { p1, p2 });

            p1 = new System.Drawing.PointF(x1 + L - La + 20 * Sc1, y1 + 25 * Sc);
            p2 = new System.Drawing.PointF(x1 + L, y1 + 25 * Sc);
            g.DrawLines(P1, new PointF[] { p1, p2 });

            // The segment dimension line sits 100 * Sc below the top of the posts.
            y1 = y1 + 100 * Sc;
            P1 = new Pen(Color.FromArgb(180, 180, 180), 2);
            p1 = new System.Drawing.PointF(x1, y1 - 5 * Sc);
            p2 = new System.Drawing.PointF(x1, y1 + 5 * Sc);
            g.DrawLines(P1, new PointF[] { p1, p2 });

            p1 = new System.Drawing.PointF(x1 + La, y1 - 5 * Sc);
            p2 = new System.Drawing.PointF(x1 + La, y1 + 5 * Sc);
            g.DrawLines(P1, new PointF[] { p1, p2 });

            p1 = new System.Drawing.PointF(x1 + L - La, y1 - 5 * Sc);
            p2 = new System.Drawing.PointF(x1 + L - La, y1 + 5 * Sc);
            g.DrawLines(P1, new PointF[] { p1, p2 });

            p1 = new System.Drawing.PointF(x1 + L, y1 - 5 * Sc);
            p2 = new System.Drawing.PointF(x1 + L, y1 + 5 * Sc);
            g.DrawLines(P1, new PointF[] { p1, p2 });

            P1 = new Pen(Color.FromArgb(180, 180, 180), 1);
            p1 = new System.Drawing.PointF(x1, y1);
            p2 = new System.Drawing.PointF(x1 + L, y1);
            g.DrawLines(P1, new PointF[] { p1, p2 });

            Font F1 = new System.Drawing.Font("Arial", 13 * Sc);
            System.Drawing.Brush Brus = new SolidBrush(Color.FromArgb(180, 180, 180));
            // Three labels: La at the middle of each end segment, and the clear middle length L -
            // 2 * La between them. With L = 6000 and La = 500, the middle label reads 5000. The
            // numbers come from float ToString, so their decimal separator follows the current
            // culture.
            p1 = new System.Drawing.PointF(x1 + 0.5f * La - 6 * Sc1, y1 + 20 * Sc);
            g.DrawString("La=" + (La / Sc1).ToString(), F1, Brus, p1);

            p1 = new System.Drawing.PointF(x1 +La+ 0.5f * (L-2*La) - 6 * Sc1, y1 + 20 * Sc);
            g.DrawString(((L-2*La) / Sc1).ToString(), F1, Brus, p1);

            p1 = new System.Drawing.PointF(x1 + L - 0.5f * La - 6 * Sc1, y1 + 20 * Sc);
            g.DrawString("La=" + (La / Sc1).ToString(), F1, Brus, p1);

            // The overall length line sits a further 50 * Sc down, with ticks only at the two
            // ends.
            y1 = y1 + 50 * Sc;
            P1 = new Pen(Color.FromArgb(180, 180, 180), 2);
            p1 = new System.Drawing.PointF(x1, y1 + 5 * Sc);
            p2 = new System.Drawing.PointF(x1, y1 - 5 * Sc);
            g.DrawLines(P1, new PointF[] { p1, p2 });

            p1 = new System.Drawing.PointF(x1 + L, y1 + 5 * Sc);
            p2 = new System.Drawing.PointF(x1 + L, y1 - 5 * Sc);
            g.DrawLines(P1, new PointF[] { p1, p2 });

            P1 = new Pen(Color.FromArgb(180, 180, 180), 1);
            p1 = new System.Drawing.PointF(x1, y1);
            p2 = new System.Drawing.PointF(x1 + L, y1);
            g.DrawLines(P1, new PointF[] { p1, p2 });

            p1 = new System.Drawing.PointF(x1 + 0.5f * L - 6 * Sc1, y1 + 20 * Sc);
            g.DrawString("L=" + (L / Sc1).ToString(), F1, Brus, p1);
        }

        //Beam SBCI welded
        private void DrawBeamSBCIWelded(PaintEventArgs e, float Sc, float x1,float y1)
        {
            // Draws the same span diagram as DrawBeamSBCIBolted, step for step, but takes L and La
            // from SBCIWelded. A layout change to one method has to be copied to the other to keep
            // the two views alike.
            g = e.Graphics;
            g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias;
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;

            Pen P1;

            //Dimension
            P1 = new Pen(Color.FromArgb(180, 180, 180), 4);
            float L = (float)SBCIWelded.L * Sc1;
            float La = (float)SBCIWelded.La * Sc1;

            PointF p1, p2;
            p1 = new System.Drawing.PointF(x1, y1);
            p2 = new System.Drawing.PointF(x1, y1 + 50 * Sc);
            g.DrawLines(P1, new PointF[] { p1, p2 });

            p1 = new System.Drawing.PointF(x1 + L, y1);
            p2 = new System.Drawing.PointF(x1 + L, y1 + 50 * Sc);
            g.DrawLines(P1, new PointF[] { p1, p2 });

            // Same gaps as the bolted view: 40 * Sc1 wide around La, and 60 * Sc1 wide from L - La
            // - 40 * Sc1 to L - La + 20 * Sc1.
            P1 = new Pen(Color.FromArgb(255, 127, 0), 8);
            p1 = new System.Drawing.PointF(x1, y1 + 25 * Sc);
            p2 = new System.Drawing.PointF(x1 + La - 20 * Sc1, y1 + 25 * Sc);
            g.DrawLines(P1, new PointF[] { p1, p2 });

            p1 = new System.Drawing.PointF(x1 + La + 20 * Sc1, y1 + 25 * Sc);
            p2 = new System.Drawing.PointF(x1 + L - La - 40 * Sc1, y1 + 25 * Sc);
            g.DrawLines(P1, new PointF[] { p1, p2 });

            p1 = new System.Drawing.PointF(x1 + L - La + 20 * Sc1, y1 + 25 * Sc);
            p2 = new System.Drawing.PointF(x1 + L, y1 + 25 * Sc);
            g.DrawLines(P1, new PointF[] { p1, p2 });

            y1 = y1 + 100 * Sc;
            P1 = new Pen(Color.FromArgb(180, 180, 180), 2);
            p1 = new System.Drawing.PointF(x1, y1 - 5 * Sc);
            p2 = new System.Drawing.PointF(x1, y1 + 5 * Sc);
            g.DrawLines(P1, new PointF[] { p1, p2 });

            p1 = new System.Drawing.PointF(x1 + La, y1 - 5 * Sc);
            p2 = new System.Drawing.PointF(x1 + La, y1 + 5 * Sc);
            g.DrawLines(P1, new PointF[] { p1, p2 });

            p1 = new System.Drawing.PointF(x1 + L - La, y1 - 5 * Sc);
            p2 = new System.Drawing.PointF(x1 + L - La, y1 + 5 * Sc);
            g.DrawLines(P1, new PointF[] { p1, p2 });

            p1 = new System.Drawing.PointF(x1 + L, y1 - 5 * Sc);
            p2 = new System.Drawing.PointF(x1 + L, y1 + 5 * Sc);
            g.DrawLines(P1, new PointF[] { p1, p2 });

            P1 = new Pen(Color.FromArgb(180, 180, 180), 1);
            p1 = new System.Drawing.PointF(x1, y1);
            p2 = new System.Drawing.PointF(x1 + L, y1);
            g.DrawLines(P1, new PointF[] { p1, p2 });

            Font F1 = new System.Drawing.Font("Arial", 13 * Sc);
            System.Drawing.Brush Brus = new SolidBrush(Color.FromArgb(180, 180, 180));
            p1 = new System.Drawing.PointF(x1 + 0.5f * La - 6 * Sc1, y1 + 20 * Sc);
            g.DrawString("La=" + (La / Sc1).ToString(), F1, Brus, p1);

            p1 = new System.Drawing.PointF(x1 + La + 0.5f * (L - 2 * La) - 6 * Sc1, y1 + 20 * Sc);
            g.DrawString(((L - 2 * La) / Sc1).ToString(), F1, Brus, p1);

            p1 = new System.Drawing.PointF(x1 + L - 0.5f * La - 6 * Sc1, y1 + 20 * Sc);
            g.DrawString("La=" + (La / Sc1).ToString(), F1, Brus, p1);

            y1 = y1 + 50 * Sc;
            P1 = new Pen(Color.FromArgb(180, 180, 180), 2);
            p1 = new System.Drawing.PointF(x1, y1 + 5 * Sc);
            p2 = new System.Drawing.PointF(x1, y1 - 5 * Sc);
            g.DrawLines(P1, new PointF[] { p1, p2 });

            p1 = new System.Drawing.PointF(x1 + L, y1 + 5 * Sc);
            p2 = new System.Drawing.PointF(x1 + L, y1 - 5 * Sc);
            g.DrawLines(P1, new PointF[] { p1, p2 });

            P1 = new Pen(Color.FromArgb(180, 180, 180), 1);
            p1 = new System.Drawing.PointF(x1, y1);
            p2 = new System.Drawing.PointF(x1 + L, y1);
            g.DrawLines(P1, new PointF[] { p1, p2 });

            p1 = new System.Drawing.PointF(x1 + 0.5f * L - 6 * Sc1, y1 + 20 * Sc);
            g.DrawString("L=" + (L / Sc1).ToString(), F1, Brus, p1);
        }

        /// <summary>
        /// Draws two block shear figures for the flange plates into a new bitmap and saves it as a
        /// PNG at ImagePath; nothing is drawn on screen. Each figure shows plate 1, with two bolt
        /// rows Fe1 from its edges and Fa1 apart, above plate 2, of width b2 with one bolt row. A
        /// dashed path marks the net tension area Ant and net shear area Anv of one failure case.
        /// Figure 1 draws case 1 on plate 1 plus a path on plate 2; figure 2, to its right, draws
        /// case 2 on plate 1 only.
        /// </summary>
        private void DrawBlochShearP1P2(float Sc, float x1, float y1, string ImagePath)
        {
            //Dimension
            float b = (float)SBCIBolted.b * Sc;
            float t = (float)SBCIBolted.t * Sc;
            float h = (float)SBCIBolted.h * Sc;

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

            // Bolt values here come from the flange bolt diameter. Each hole is drawn as a circle
            // of diameter d1 + 2 * Sc, centred on the bolt position.
            float d1 = (float)Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[0] * Sc;
            float Ae1 = (float)Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[1] * Sc;
            float We = (float)Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[2] * Sc;
            float Me = (float)Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[3] * Sc;
            float Te = (float)Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[4] * Sc;
            float KL1 = (float)Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[5] * Sc;

            int FBoltN = SBCIBolted.FBoltN;
            int WBoltNx = SBCIBolted.WBoltNx;
            int WBoltNy = SBCIBolted.WBoltNy;

            // Bitmap width holds two plate figures side by side after x1, each one flange plate
            // of Fe2 + (FBoltN - 1) * Fa2 + Fe2, as drawn along x, followed by the 0.5 * Fe2 +
            // 150 * Sc that the second figure is moved by, which also leaves room for its label.
            int x = System.Convert.ToInt32(x1 + (Fe2 + (FBoltN - 1) * Fa2 + Fe2 + 0.5f * Fe2 + 150 * Sc) * 2);
            // Height stacks a top margin, plate 1 as drawn (Fe1 + Fa1 + Fe1), a gap, plate width
            // b2 and a bottom margin, each margin 50 * Sc. Example: Sc = 1, Fe1 = 45, Fa1 = 110,
            // b2 = 150 gives 50 + 200 + 50 + 150 + 50 = 500 px.
            int y = System.Convert.ToInt32(50 * Sc + Fe1 + Fa1 + Fe1 + 50 * Sc + b2 + 50 * Sc);

            // Bitmap throws if the computed width or height is not positive.
            Bitmap bmp = new Bitmap(x, y);
            // g1 is the shared field and keeps pointing at this bitmap's Graphics after the method
            // returns.
            g1 = Graphics.FromImage(bmp);

            // A new Bitmap starts fully transparent, so clearing to white gives the saved PNG an
            // opaque background.
            g1.Clear(Color.White);
            g1.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias;
            g1.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;

            Pen P1 = new Pen(Color.FromArgb(255, 170, 42), 1);
            Font F1 = new System.Drawing.Font("Arial", 15 * Sc);
            System.Drawing.Brush Brus = new SolidBrush(Color.FromArgb(180, 180, 180));
            // The dashed yellow-green pen marks the failure paths; the orange pen draws plate
            // outlines and holes.
            Pen P2 = new Pen(Color.YellowGreen, 1);
            P2.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash;
            PointF p1, p2, p3, p4;

            //Figure 1
            float y22 = y1;
            // y22 keeps the figure's top, so each path and figure 2 can restart from it after y1
            // has moved down to plate 2.
            p1 = new System.Drawing.PointF(x1, y1);
            p2 = new System.Drawing.PointF(x1 + Fe2 + (FBoltN - 1) * Fa2 + Fe2, y1);
            p3 = new System.Drawing.PointF(x1 + Fe2 + (FBoltN - 1) * Fa2 + Fe2, y1 + Fe1 + Fa1 + Fe1);
            p4 = new System.Drawing.PointF(x1, y1 + Fe1 + Fa1 + Fe1);
            g1.DrawLines(P1, new PointF[] { p1, p2, p3, p4, p1 });

            // Each bolt column i, at Fe2 + i * Fa2, gets a hole in both rows, at Fe1 and at Fe1 +
            // Fa1 below the top edge.
            for (int i = 0; i <= FBoltN - 1; i++)
            {
                g1.DrawEllipse(P1, x1 + Fe2 + i * Fa2 - (0.5f * (d1 + 2 * Sc)), y1 + Fe1 - 0.5f * (d1 + 2 * Sc), d1 + 2 * Sc, d1 + 2 * Sc);
                g1.DrawEllipse(P1, x1 + Fe2 + i * Fa2 - (0.5f * (d1 + 2 * Sc)), y1 + Fe1 + Fa1 - 0.5f * (d1 + 2 * Sc), d1 + 2 * Sc, d1 + 2 * Sc);
            }

            // Plate 2 starts 50 * Sc below plate 1, the same gap counted in the bitmap height.
            y1 = y1 + Fe1 + Fa1 + Fe1 + 50 * Sc;

            p1 = new System.Drawing.PointF(x1, y1);
            p2 = new System.Drawing.PointF(x1 + Fe2 + (FBoltN - 1) * Fa2 + Fe2, y1);
            p3 = new System.Drawing.PointF(x1 + Fe2 + (FBoltN - 1) * Fa2 + Fe2, y1 + b2);
            p4 = new System.Drawing.PointF(x1, y1 + b2);
            g1.DrawLines(P1, new PointF[] { p1, p2, p3, p4, p1 });

            for (int i = 0; i <= FBoltN - 1; i++)
            {
                // Plate 2 holes sit Fe1 - 0.5 * (b1 - b) below its top edge. Example: Fe1 = 45, b1
                // = 200 and b = 150 give 45 - 25 = 20.
                g1.DrawEllipse(P1, x1 + Fe2 + i * Fa2 - (0.5f * (d1 + 2 * Sc)), y1 + Fe1 - 0.5f * (b1 - b) - 0.5f * (d1 + 2 * Sc), d1 + 2 * Sc, d1 + 2 * Sc);
            }

            y1 = y22;
            // Case 1 path on plate 1 is a U. It runs from the right edge along the top bolt row to
            // the first column, down across Fa1 to the second row, and back to the right edge. The
            // shear legs lie along both rows and the tension leg between them.
            p1 = new System.Drawing.PointF(x1 + Fe2 + (FBoltN - 1) * Fa2 + Fe2, y1 + Fe1);
            p2 = new System.Drawing.PointF(x1 + Fe2, y1 + Fe1);
            p3 = new System.Drawing.PointF(x1 + Fe2, y1 + Fe1 + Fa1);
            p4 = new System.Drawing.PointF(x1 + Fe2 + (FBoltN - 1) * Fa2 + Fe2, y1 + Fe1 + Fa1);
            g1.DrawLines(P2, new PointF[] { p1, p2, p3, p4 });

            // The Anv label is placed at column FBoltN - 2, one pitch before the last bolt; with
            // FBoltN = 1 it falls one pitch left of the only column. Ant goes 7 * Sc right of the
            // first column, beside the tension leg.
            p1 = new System.Drawing.PointF(x1 + Fe2 + (FBoltN - 2) * Fa2, y1 + Fe1 + 0.5f * Fa2);
            g1.DrawString("Anv", F1, Brus, p1);
            p1 = new System.Drawing.PointF(x1 + Fe2 + 7 * Sc, y1 + Fe1 + 0.5f * Fa2);
            g1.DrawString("Ant", F1, Brus, p1);
            // The plate title goes 0.5 * Fe2 past the plate's right edge, level with its top.
            p1 = new System.Drawing.PointF(x1 + Fe2 + (FBoltN - 1) * Fa2 + 1.5f * Fe2, y1);
            g1.DrawString("ورق 1 حالت 1", F1, Brus, p1);

            // Moves down to the second plate figure, by the same offset as its outline above, so
            // the path overlays that plate.
            y1 = y1 + Fe1 + Fa1 + Fe1 + 50 * Sc;

            p1 = new System.Drawing.PointF(x1 + Fe2, y1);
            // Tension leg starts at the plate edge and ends at the bolt line, shifted by 0.5 * (b1
            // - b) to match the holes drawn above.
            p2 = new System.Drawing.PointF(x1 + Fe2, y1 + Fe1 - 0.5f * (b1 - b));
            p3 = new System.Drawing.PointF(x1 + Fe2 + (FBoltN - 1) * Fa2 + Fe2, y1 + Fe1 - 0.5f * (b1 - b));
            g1.DrawLines(P2, new PointF[] { p1, p2, p3 });

            // On plate 2, Anv is written below the bottom edge, and Ant 20 * Sc above the top
            // edge, left of the tension leg.
            p1 = new System.Drawing.PointF(x1 + Fe2 + (FBoltN - 2) * Fa2 + 0.5f * Fa2, y1 + b2);
            g1.DrawString("Anv", F1, Brus, p1);
            p1 = new System.Drawing.PointF(x1 + 0.5f * Fe2, y1 - 20 * Sc);
            g1.DrawString("Ant", F1, Brus, p1);
            p1 = new System.Drawing.PointF(x1 + Fe2 + (FBoltN - 1) * Fa2 + 1.5f * Fe2, y1);
            g1.DrawString("ورق 2", F1, Brus, p1);

            //Figure 2
            y1 = y22;
            // Moves right by the per-figure width used for the bitmap size. Figure 2 then ends 0.5
            // * Fe2 + 150 * Sc before the bitmap's right edge, which leaves room for its title.
            x1 = x1 + Fe2 + (FBoltN - 1) * Fa2 + Fe2 + 0.5f * Fe2 + 150 * Sc;

            P1 = new Pen(Color.FromArgb(255, 170, 42), 1);
            p1 = new System.Drawing.PointF(x1, y1);
            p2 = new System.Drawing.PointF(x1 + Fe2 + (FBoltN - 1) * Fa2 + Fe2, y1);
            p3 = new System.Drawing.PointF(x1 + Fe2 + (FBoltN - 1) * Fa2 + Fe2, y1 + Fe1 + Fa1 + Fe1);
            p4 = new System.Drawing.PointF(x1, y1 + Fe1 + Fa1 + Fe1);
            g1.DrawLines(P1, new PointF[] { p1, p2, p3, p4, p1 });

            // Holes are placed exactly as in figure 1, now measured from the shifted x1.
            for (int i = 0; i <= FBoltN - 1; i++)
            {
                g1.DrawEllipse(P1, x1 + Fe2 + i * Fa2 - (0.5f * (d1 + 2 * Sc)), y1 + Fe1 - 0.5f * (d1 + 2 * Sc), d1 + 2 * Sc, d1 + 2 * Sc);
                g1.DrawEllipse(P1, x1 + Fe2 + i * Fa2 - (0.5f * (d1 + 2 * Sc)), y1 + Fe1 + Fa1 - 0.5f * (d1 + 2 * Sc), d1 + 2 * Sc, d1 + 2 * Sc);
            }

            y1 = y1 + Fe1 + Fa1 + Fe1 + 50 * Sc;
            p1 = new System.Drawing.PointF(x1, y1);
            p2 = new System.Drawing.PointF(x1 + Fe2 + (FBoltN - 1) * Fa2 + Fe2, y1);
            p3 = new System.Drawing.PointF(x1 + Fe2 + (FBoltN - 1) * Fa2 + Fe2, y1 + b2);
            p4 = new System.Drawing.PointF(x1, y1 + b2);
            g1.DrawLines(P1, new PointF[] { p1, p2, p3, p4, p1 });

            for (int i = 0; i <= FBoltN - 1; i++)
            {
                g1.DrawEllipse(P1, x1 + Fe2 + i * Fa2 - (0.5f * (d1 + 2 * Sc)), y1 + Fe1 - 0.5f * (b1 - b) - 0.5f * (d1 + 2 * Sc), d1 + 2 * Sc, d1 + 2 * Sc);
            }

            y1 = y22;
            // Case 2 path on plate 1 runs from the top edge down Fe1 at the first column, then
            // along the top bolt row to the right edge. Tension crosses the edge distance and
            // shear follows one row; plate 2 gets no path in this figure.
            p1 = new System.Drawing.PointF(x1 + Fe2, y1);
            p2 = new System.Drawing.PointF(x1 + Fe2, y1 + Fe1);
            p3 = new System.Drawing.PointF(x1 + Fe2 + (FBoltN - 1) * Fa2 + Fe2, y1 + Fe1);
            g1.DrawLines(P2, new PointF[] { p1, p2, p3 });

            p1 = new System.Drawing.PointF(x1 + Fe2 + (FBoltN - 2) * Fa2, y1 + Fe1 + 0.5f * Fa2);
            g1.DrawString("Anv", F1, Brus, p1);
            // Ant is written 20 * Sc above the plate's top edge, over the tension leg.
            p1 = new System.Drawing.PointF(x1 + Fe2, y1 - 20 * Sc);
            g1.DrawString("Ant", F1, Brus, p1);
            p1 = new System.Drawing.PointF(x1 + Fe2 + (FBoltN - 1) * Fa2 + 1.5f * Fe2, y1);
            g1.DrawString("ورق 1 حالت 2", F1, Brus, p1);

            // Saving happens only after both figures are drawn. The image is written in PNG format
            // whatever extension ImagePath has.
            bmp.Save(ImagePath, System.Drawing.Imaging.ImageFormat.Png);
        }
    }
}
