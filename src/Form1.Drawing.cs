/*
 * Draws the plan views of a bolted connection's flange and web plates on a Windows Forms paint
 * surface, along with dimension marks for them. Plate sizes come from the shared SBCIBolted object
 * and bolt sizes from Bolt.GetBoltProp. Each method takes the paint args, a scale factor Sc and an
 * origin, multiplies every model length by Sc to get pixels, then shifts the origin by fixed
 * offsets so its drawing lands at its own spot on the canvas. The dimension methods line up with
 * DrawFlangePlate's outlines only because they repeat the same offset arithmetic. Each call first
 * stores e.Graphics in the shared field g and draws through it.
 */
using System;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Linq;
using System.Windows.Forms;
using ConnectionDesign.BoltedConnection.BeamToBeam;
using ConnectionDesign.BoltedConnection;
using ETABSv1;
namespace ConnectionDesign
{
    public partial class Form1 : System.Windows.Forms.Form
    {
        #region Mathode
        /// <summary>
        /// Draws two mirrored horizontal dimension chains, one running left and one running right
        /// of a shifted origin. Each chain has ticks at both plate ends and at every flange bolt.
        /// An overall line above them is labeled with the total width. Tick positions use the
        /// scaled values, while text labels print the unscaled model values.
        /// </summary>
        private void DrawDimFlangeBolt2(System.Windows.Forms.PaintEventArgs e, float Sc, float x1, float y1)
        {
            //*************************************
            //***Initialization of variables*******
            //*************************************
            g = e.Graphics;
            g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias;
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
            // Light gray pen of width 2 draws the short tick marks; it is replaced by a width-1
            // pen for each long dimension line and back again for the next ticks.
            System.Drawing.Pen yellowpen = new System.Drawing.Pen(Color.FromArgb(180, 180, 180), 2);
            //***Geomerty & Properties
            float b = (float)SBCIBolted.b * Sc;
            // Every geometric value is multiplied by Sc so that later arithmetic is in pixels; for
            // example, with Sc = 0.5 a 200-unit width becomes 100 pixels.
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

            // GetBoltProp is called once per property, and each call reads a different slot of the
            // returned array; slots 0 to 5 go to d, Wh, Hh, Hs, Ts and Ns, looked up by the flange
            // bolt diameter.
            float d = (float)Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[0] * Sc;
            float Wh = (float)Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[1] * Sc;
            float Hh = (float)Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[2] * Sc;
            float Hs = (float)Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[3] * Sc;
            float Ts = (float)Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[4] * Sc;
            float Ns = (float)Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[5] * Sc;
            // Bolt counts are plain ints and are not scaled; FBoltN drives the number of columns
            // along the flange plate, WBoltNx and WBoltNy the web hole grid.
            int FBoltN = SBCIBolted.FBoltN;
            int WBoltNx = SBCIBolted.WBoltNx;
            int WBoltNy = SBCIBolted.WBoltNy;
            //***Translation
            x1 = x1 + Math.Max(b1, b) + 60 * Sc + (50 * Sc + Fe2 + (FBoltN - 1) * Fa2 + Fe2) + 5 * Sc;
            // x1 has just moved right past the wider of b and b1, a 60*Sc gap, and 50*Sc plus the
            // plate length L = Fe2 + (FBoltN - 1) * Fa2 + Fe2, then 5*Sc more. y1 now moves up by
            // t1, Hs, Ns and 30*Sc, since GDI+ y grows downward.
            y1 = y1 - t1 - Hs - Ns - 30 * Sc;

            //************************
            //*****DIMENSION**********
            //************************
            System.Drawing.PointF p0, p1, p2, p3, p5, p6, p7, p8, p9;
            // Font size is multiplied by Sc so labels grow and shrink with the drawing.
            System.Drawing.Font Arial = new System.Drawing.Font("Arial", 12 * Sc);
            System.Drawing.Brush DimBrush = new System.Drawing.SolidBrush(Color.FromArgb(180, 180, 180));
            //fa2 top
            float Wlimit, H, W;
            // Left chain: its right end is x1 - 5*Sc, leaving a 10*Sc gap between the two chains
            // around x1. Tick i sits Fe2 + i*Fa2 further left. Every pitch except the one after
            // the last bolt gets an Fa2 label at its midpoint, 20*Sc above the line. For example,
            // FBoltN = 3 gives three bolt ticks and two Fa2 labels, and FBoltN = 1 gives one tick
            // and no label.
            for (int i = 0; i <= FBoltN - 1; i++)
            {
                p8 = new PointF(x1 - 5 * Sc - Fe2 - i * Fa2, y1 - 5 * Sc);
                p9 = new PointF(x1 - 5 * Sc - Fe2 - i * Fa2, y1 + 5 * Sc);
                g.DrawLines(yellowpen, new[] { p8, p9 });
                if (i != FBoltN - 1)
                {
                    p5 = new PointF(x1 - 5 * Sc - Fe2 - i * Fa2 - 0.5f * Fa2, y1 - 20 * Sc);
                    // Prints the raw SBCIBolted value rather than the scaled float, so the text is
                    // in model units.
                    g.DrawString(SBCIBolted.Fa2.ToString(), Arial, DimBrush, p5);
                }
            }
            //Fe2
            p8 = new PointF(x1 - 5 * Sc, y1 - 5 * Sc);
            p9 = new PointF(x1 - 5 * Sc, y1 + 5 * Sc);
            g.DrawLines(yellowpen, new[] { p8, p9 });
            // Tick at the chain's right end, with an Fe2 label centred between it and the first
            // bolt tick.
            p5 = new PointF(x1 - 5 * Sc - 0.5f * Fe2, y1 - 20 * Sc);
            g.DrawString(SBCIBolted.Fe2.ToString(), Arial, DimBrush, p5);

            // Outer left end of the chain, one Fe2 beyond the last bolt; its label is centred in
            // that final edge gap.
            p8 = new PointF(x1 - 5 * Sc - Fe2 - (FBoltN - 1) * Fa2 - Fe2, y1 - 5 * Sc);
            p9 = new PointF(x1 - 5 * Sc - Fe2 - (FBoltN - 1) * Fa2 - Fe2, y1 + 5 * Sc);
            g.DrawLines(yellowpen, new[] { p8, p9 });
            p5 = new PointF(x1 - 5 * Sc - Fe2 - (FBoltN - 1) * Fa2 - 0.5f * Fe2, y1 - 20 * Sc);
            g.DrawString(SBCIBolted.Fe2.ToString(), Arial, DimBrush, p5);

            //line above Fa2
            yellowpen = new Pen(Color.FromArgb(180, 180, 180), 1);
            // Thin dimension line from the chain's right end to its outer left end at y1, passing
            // through the middle of every tick.
            p8 = new PointF(x1 - 5 * Sc, y1);
            p9 = new PointF(x1 - 5 * Sc - Fe2 - (FBoltN - 1) * Fa2 - Fe2, y1);
            g.DrawLines(yellowpen, new[] { p8, p9 });

            //fa2 bot
            yellowpen = new Pen(Color.FromArgb(180, 180, 180), 2);
            // Right chain mirrors the left one about x1: the same offsets with the signs flipped,
            // starting at x1 + 5*Sc.
            for (int i = 0; i <= FBoltN - 1; i++)
            {
                p8 = new PointF(x1 + 5 * Sc + Fe2 + i * Fa2, y1 - 5 * Sc);
                p9 = new PointF(x1 + 5 * Sc + Fe2 + i * Fa2, y1 + 5 * Sc);
                g.DrawLines(yellowpen, new[] { p8, p9 });
                if (i != FBoltN - 1)
                {
                    p5 = new PointF(x1 + 5 * Sc + Fe2 + i * Fa2 + 0.5f * Fa2, y1 - 20 * Sc);
                    g.DrawString(SBCIBolted.Fa2.ToString(), Arial, DimBrush, p5);
                }
            }

            //Fe2
            p8 = new PointF(x1 + 5 * Sc, y1 - 5 * Sc);
            p9 = new PointF(x1 + 5 * Sc, y1 + 5 * Sc);
            g.DrawLines(yellowpen, new[] { p8, p9 });
            p5 = new PointF(x1 + 5 * Sc + 0.5f * Fe2, y1 - 20 * Sc);
            g.DrawString(SBCIBolted.Fe2.ToString(), Arial, DimBrush, p5);

            // Outer right end of the right chain, Fe2 past its last bolt tick.
            p8 = new PointF(x1 + 5 * Sc + Fe2 + (FBoltN - 1) * Fa2 + Fe2, y1 - 5 * Sc);
            p9 = new PointF(x1 + 5 * Sc + Fe2 + (FBoltN - 1) * Fa2 + Fe2, y1 + 5 * Sc);
            g.DrawLines(yellowpen, new[] { p8, p9 });
            p5 = new PointF(x1 + 5 * Sc + Fe2 + (FBoltN - 1) * Fa2 + 0.5f * Fe2, y1 - 20 * Sc);
            g.DrawString(SBCIBolted.Fe2.ToString(), Arial, DimBrush, p5);

            //line above Fa2
            yellowpen = new Pen(Color.FromArgb(180, 180, 180), 1);
            // Thin dimension line across the whole right chain.
            p8 = new PointF(x1 + 5 * Sc, y1);
            p9 = new PointF(x1 + 5 * Sc + Fe2 + (FBoltN - 1) * Fa2 + Fe2, y1);
            g.DrawLines(yellowpen, new[] { p8, p9 });

            //FE Vertical:left side
            yellowpen = new Pen(Color.FromArgb(180, 180, 180), 2);
            // The overall dimension sits 45*Sc higher, with ticks at the outer ends of both
            // chains.
            y1 = y1 - 45 * Sc;
            p8 = new PointF(x1 - 5 * Sc - Fe2 - (FBoltN - 1) * Fa2 - Fe2, y1 - 5 * Sc);
            p9 = new PointF(x1 - 5 * Sc - Fe2 - (FBoltN - 1) * Fa2 - Fe2, y1 + 5 * Sc);
            g.DrawLines(yellowpen, new[] { p8, p9 });
            //FE Vertical:right side
            p8 = new PointF(x1 + 5 * Sc + Fe2 + (FBoltN - 1) * Fa2 + Fe2, y1 - 5 * Sc);
            p9 = new PointF(x1 + 5 * Sc + Fe2 + (FBoltN - 1) * Fa2 + Fe2, y1 + 5 * Sc);
            g.DrawLines(yellowpen, new[] { p8, p9 });
            //line above Fe
            yellowpen = new Pen(Color.FromArgb(180, 180, 180), 1);
            // Overall line spanning from the outer left end to the outer right end.
            p8 = new PointF(x1 - 5 * Sc - Fe2 - (FBoltN - 1) * Fa2 - Fe2, y1);
            p9 = new PointF(x1 + 5 * Sc + Fe2 + (FBoltN - 1) * Fa2 + Fe2, y1);
            g.DrawLines(yellowpen, new[] { p8, p9 });
            //====Dim1
            //2 * (Fe2 + widthbolt*nBolt + Fe2) + gap
            Wlimit = 2 * (Fe2 + (FBoltN - 1) * Fa2 + Fe2) + 10 * Sc;
            p5 = new PointF(x1, y1 - 20 * Sc);
            g.DrawString((Wlimit / Sc).ToString(), Arial, DimBrush, p5);
            //***********************************************************************************************


        }
        /// <summary>
        /// Draws two orange plate outlines, the second 50*Sc below the first. The first is L wide
        /// and Fe1 + Fa1 + Fe1 tall, with two rows of FBoltN holes. The second is L wide and b2
        /// tall, with a single row of holes.
        /// </summary>
        private void DrawFlangePlate(System.Windows.Forms.PaintEventArgs e, float Sc, float x1, float y1)
        {
            //*************************************
            //***Initialization of variables*******
            //*************************************
            g = e.Graphics;
            g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias;
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
            // One orange pen of width 1 draws both outlines and holes.
            System.Drawing.Pen yellowpen = new System.Drawing.Pen(Color.FromArgb(255, 170, 42), 1);
            //***Geomerty & Properties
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

            float d = (float)Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[0] * Sc;
            float Wh = (float)Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[1] * Sc;
            float Hh = (float)Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[2] * Sc;
            float Hs = (float)Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[3] * Sc;
            float Ts = (float)Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[4] * Sc;
            float Ns = (float)Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[5] * Sc;
            int FBoltN = SBCIBolted.FBoltN;
            int WBoltNx = SBCIBolted.WBoltNx;
            int WBoltNy = SBCIBolted.WBoltNy;
            //***Translation
            y1 = y1 + t + h + t + t1 + Hs + Ns + 3 * Sc + 60 * Sc + 100 * Sc;
            //***Fe1 Bot Plate
            System.Drawing.PointF p0 = new System.Drawing.PointF(x1, y1);
            // y1 was moved down by t, h, t, t1, Hs, Ns and 163*Sc; DrawDimFlangePlate rebuilds
            // this same offset for its vertical dimensions. The rectangle p0..p3 is L wide, for
            // example 220 for Fe2 = 40, Fa2 = 70 and FBoltN = 3. DrawLines closes it by repeating
            // p0.
            System.Drawing.PointF p1 = new System.Drawing.PointF(x1 + Fe2 + (FBoltN - 1) * Fa2 + Fe2, y1);
            System.Drawing.PointF p2 = new System.Drawing.PointF(x1 + Fe2 + (FBoltN - 1) * Fa2 + Fe2, y1 + Fe1 + Fa1 + Fe1);
            System.Drawing.PointF p3 = new System.Drawing.PointF(x1, y1 + Fe1 + Fa1 + Fe1);
            g.DrawLines(yellowpen, new[] { p0, p1, p2, p3, p0 });

            //****Fa2 Bot Plate
            for (int i = 0; i <= FBoltN - 1; i++)
            {
                // Each bolt column gets two holes, one Fe1 below the top edge and one Fa1 further
                // down. DrawEllipse takes a bounding box, so the centre minus half the size gives
                // the corner. The size d + 2*Sc makes the hole 2 units wider than d.
                g.DrawEllipse(yellowpen, x1 + Fe2 + i * Fa2 - 0.5f * (d + 2 * Sc), y1 + Fe1 - 0.5f * (d + 2 * Sc), d + 2 * Sc, d + 2 * Sc);
                g.DrawEllipse(yellowpen, x1 + Fe2 + i * Fa2 - 0.5f * (d + 2 * Sc), y1 + Fe1 + Fa1 - 0.5f * (d + 2 * Sc), d + 2 * Sc, d + 2 * Sc);
            }
            //======================================Top plate
            y1 = y1 + Fe1 + Fa1 + Fe1 + 50 * Sc;
            //***Fe2
            System.Drawing.PointF p4 = new System.Drawing.PointF(x1, y1);
            // Second plate: same length L, height b2, starting 50*Sc below the first plate's
            // bottom edge.
            System.Drawing.PointF p5 = new System.Drawing.PointF(x1 + Fe2 + (FBoltN - 1) * Fa2 + Fe2, y1);
            System.Drawing.PointF p6 = new System.Drawing.PointF(x1 + Fe2 + (FBoltN - 1) * Fa2 + Fe2, y1 + b2);
            System.Drawing.PointF p7 = new System.Drawing.PointF(x1, y1 + b2);
            g.DrawLines(yellowpen, new[] { p4, p5, p6, p7, p4 });
            // One row of holes, centred Fe1 - (b1 - b)/2 below the top edge. With Fe1 = 50, b1 =
            // 220 and b = 200 that is 40 units down, the same distance DrawDimFlangePlate labels
            // as Tfe2.
            for (int i = 0; i <= FBoltN - 1; i++)
            {
                g.DrawEllipse(yellowpen, x1 + Fe2 + i * Fa2 - 0.5f * (d + 2 * Sc), y1 + Fe1 - 0.5f * (b1 - b) - 0.5f * (d + 2 * Sc), d + 2 * Sc, d + 2 * Sc);
            }
        }
        /// <summary>
        /// Adds dimension marks to the two plates from DrawFlangePlate, given the same Sc, x1 and
        /// y1. These are a horizontal chain above the first plate, vertical chains to its left, and
        /// vertical chains to the second plate's left. Most labels are fixed symbol names; only the
        /// second plate's hole offset and the remainder below it are printed as numbers.
        /// </summary>
        private void DrawDimFlangePlate(System.Windows.Forms.PaintEventArgs e, float Sc, float x1, float y1)
        {
            //*************************************
            //***Initialization of variables*******
            //*************************************
            g = e.Graphics;
            g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias;
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
            System.Drawing.Pen yellowpen = new System.Drawing.Pen(Color.FromArgb(180, 180, 180), 2);
            //***Geomerty & Properties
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

            float d = (float)Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[0] * Sc;
            float Wh = (float)Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[1] * Sc;
            float Hh = (float)Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[2] * Sc;
            float Hs = (float)Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[3] * Sc;
            float Ts = (float)Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[4] * Sc;
            float Ns = (float)Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[5] * Sc;
            int FBoltN = SBCIBolted.FBoltN;
            int WBoltNx = SBCIBolted.WBoltNx;
            int WBoltNy = SBCIBolted.WBoltNy;
            //***Translation
            float y2 = y1;
            // y2 keeps the caller's y1 so the vertical dimensions can rebuild DrawFlangePlate's
            // offset later. This row uses 70*Sc instead of 100*Sc, placing the horizontal chain
            // 30*Sc above the first plate's top edge.
            y1 = y1 + t + h + t + t1 + Hs + Ns + 3 * Sc + 60 * Sc + 70 * Sc;

            //************************
            //*****DIMENSION**********
            //************************
            System.Drawing.PointF p0, p1, p2, p3, p4, p5, p6, p7, p8, p9;
            // Font is 13*Sc here, against 12*Sc in DrawDimFlangeBolt2.
            System.Drawing.Font Arial = new System.Drawing.Font("Arial", 13 * Sc);
            System.Drawing.Brush DimBrush = new System.Drawing.SolidBrush(Color.FromArgb(180, 180, 180));
            float Wlimit, H, W;

            //Bot Plate Dim
            p0 = new PointF(x1 + Fe2 + (FBoltN - 1) * Fa2 + Fe2 + 20 * Sc, y1 + 30 * Sc);
            // Plate name label placed 20*Sc right of the plate's right end and 30*Sc below the
            // chain.
            g.DrawString("ورق1", Arial, DimBrush, p0);

            //Fe2
            p7 = new PointF(x1, y1 + 5 * Sc);
            // Tick at x1, the plate's left edge. The fe2 label is centred over the first edge gap,
            // then nudged left and up by 6*Sc and 20*Sc.
            p8 = new PointF(x1, y1 - 5 * Sc);
            g.DrawLines(yellowpen, new[] { p7, p8 });
            p5 = new PointF(x1 + 0.5f * Fe2 - 6 * Sc, y1 - 20 * Sc);
            g.DrawString("fe2", Arial, DimBrush, p5);

            // H is the plate length L; this tick marks the right edge, and a second fe2 label
            // covers the last edge gap.
            H = Fe2 + (FBoltN - 1) * Fa2 + Fe2;
            p1 = new PointF(x1 + H, y1 + 5 * Sc);
            p2 = new PointF(x1 + H, y1 - 5 * Sc);
            g.DrawLines(yellowpen, new[] { p1, p2 });

            p5 = new PointF(x1 + Fe2 + (FBoltN - 1) * Fa2 + 0.5f * Fe2 - 6 * Sc, y1 - 20 * Sc);
            g.DrawString("fe2", Arial, DimBrush, p5);

            //Fa2 bot
            for (int i = 0; i <= FBoltN - 1; i++)
            {
                // One tick per bolt column at Fe2 + i*Fa2, matching the hole centres drawn by
                // DrawFlangePlate.
                p7 = new PointF(x1 + Fe2 + i * Fa2, y1 + 5 * Sc);
                p8 = new PointF(x1 + Fe2 + i * Fa2, y1 - 5 * Sc);
                g.DrawLines(yellowpen, new[] { p7, p8 });
            }
            H = (Fe2 + (FBoltN - 1) * Fa2 + Fe2);
            // Only FBoltN - 1 pitch labels, so the loop stops at FBoltN - 2; a single bolt gets
            // none.
            for (int i = 0; i <= FBoltN - 2; i++)
            {
                p9 = new PointF(x1 + Fe2 + i * Fa2 + (0.5f * Fa2) - 6 * Sc, y1 - 20 * Sc);
                g.DrawString("fa2", Arial, DimBrush, p9);
            }

            //Length Line Above Bot Plate
            yellowpen = new Pen(Color.FromArgb(180, 180, 180), 1);
            // Thin line across the full length L at the chain's height.
            p1 = new PointF(x1, y1);
            p2 = new PointF(x1 + H, y1);
            g.DrawLines(yellowpen, new[] { p1, p2 });


            //Fe1, fa2 Dim
            //vertical dim bot
            //reset location
            x1 = x1 - 30 * Sc;
            // The vertical chains sit 30*Sc left of the plate. y1 is rebuilt from y2 using the
            // 100*Sc term, so the ticks land on the first plate's top edge.
            y1 = y2 + t + h + t + t1 + Hs + Ns + 3 * Sc + 60 * Sc + 100 * Sc;
            yellowpen = new Pen(Color.FromArgb(180, 180, 180), 2);

            // Horizontal ticks at the plate's top and bottom edges, which are Fe1 + Fa1 + Fe1
            // apart. fe1 labels sit 30*Sc to the left, centred in each edge gap.
            p7 = new PointF(x1 - 5 * Sc, y1); //Fe1
            p8 = new PointF(x1 + 5 * Sc, y1);
            g.DrawLines(yellowpen, new[] { p7, p8 });
            p5 = new PointF(x1 - 30 * Sc, y1 + 0.5f * Fe1 - 6 * Sc);
            g.DrawString("fe1", Arial, DimBrush, p5);

            p7 = new PointF(x1 - 5 * Sc, y1 + Fe1 + Fa1 + Fe1);
            p8 = new PointF(x1 + 5 * Sc, y1 + Fe1 + Fa1 + Fe1);
            g.DrawLines(yellowpen, new[] { p7, p8 });
            p5 = new PointF(x1 - 30 * Sc, y1 + Fe1 + Fa1 + 0.5f * Fe1 - 6 * Sc);
            g.DrawString("fe1", Arial, DimBrush, p5);

            // Two ticks at the hole rows, Fe1 and Fe1 + Fa1 down; only the first pass labels the
            // fa1 gap between them.
            for (int i = 0; i <= 1; i++)
            {
                p7 = new PointF(x1 - 5 * Sc, y1 + Fe1 + i * Fa1);
                p8 = new PointF(x1 + 5 * Sc, y1 + Fe1 + i * Fa1);
                g.DrawLines(yellowpen, new[] { p7, p8 });
                if (i == 0)
                {
                    p9 = new PointF(x1 - 30 * Sc, y1 + Fe1 + 0.5f * Fa1 - 6 * Sc);
                    g.DrawString("fa1", Arial, DimBrush, p9);
                }

            }
            // Thin vertical line over the plate's whole height.
            yellowpen = new Pen(Color.FromArgb(180, 180, 180), 1);
            p1 = new PointF(x1, y1);
            p2 = new PointF(x1, y1 + Fe1 + Fa1 + Fe1);
            g.DrawLines(yellowpen, new[] { p1, p2 });

            //vertical dim b1
            x1 = x1 - 40 * Sc;
            // A second vertical chain, 40*Sc further left, with ticks at the same top and bottom
            // edges and the b1 label placed half of b1 below the top tick.
            yellowpen = new Pen(Color.FromArgb(180, 180, 180), 2);
            p7 = new PointF(x1 - 5 * Sc, y1);
            p8 = new PointF(x1 + 5 * Sc, y1);
            g.DrawLines(yellowpen, new[] { p7, p8 });

            p5 = new PointF(x1 - 30 * Sc, y1 + 0.5f * b1 - 6 * Sc);
            g.DrawString("b1", Arial, DimBrush, p5);

            p7 = new PointF(x1 - 5 * Sc, y1 + Fe1 + Fa1 + Fe1);
            p8 = new PointF(x1 + 5 * Sc, y1 + Fe1 + Fa1 + Fe1);
            g.DrawLines(yellowpen, new[] { p7, p8 });

            yellowpen = new Pen(Color.FromArgb(180, 180, 180), 1);
            p1 = new PointF(x1, y1);
            p2 = new PointF(x1, y1 + Fe1 + Fa1 + Fe1);
            g.DrawLines(yellowpen, new[] { p1, p2 });

            //***********************************
            //***FLANGE PLANT TOP*****************
            //***********************************
            y1 = y1 + Fe1 + Fa1 + Fe1 + 50 * Sc;
            // y1 moves to the second plate's top edge, using the same 50*Sc gap as
            // DrawFlangePlate, and x1 goes back to 30*Sc left of the plate.
            x1 = x1 + 40 * Sc;
            p4 = new PointF(x1 + Fe2 + (FBoltN - 1) * Fa2 + Fe2 + 50 * Sc, y1);
            // Second plate name label, 50*Sc right of its right end.
            g.DrawString("ورق2", Arial, DimBrush, p4);
            //*******FE2
            float He2, Wb2, Tfe2;
            yellowpen = new Pen(Color.FromArgb(180, 180, 180), 2);
            // Three ticks: the top edge, the bottom edge at b2, and the hole row at Fe1 - (b1 -
            // b)/2.
            p7 = new PointF(x1 + 5 * Sc, y1);
            p8 = new PointF(x1 - 5 * Sc, y1);
            g.DrawLines(yellowpen, new[] { p7, p8 });

            p7 = new PointF(x1 + 5 * Sc, y1 + b2);
            p8 = new PointF(x1 - 5 * Sc, y1 + b2);
            g.DrawLines(yellowpen, new[] { p7, p8 });

            p7 = new PointF(x1 + 5 * Sc, y1 + Fe1 - (b1 - b) * 0.5f);
            p8 = new PointF(x1 - 5 * Sc, y1 + Fe1 - (b1 - b) * 0.5f);
            g.DrawLines(yellowpen, new[] { p7, p8 });

            // Tfe2 is the hole row's distance from the top edge. Both labels divide by Sc to show
            // model units. For example, Fe1 = 50, b1 = 220 and b = 200 give 40, and with b2 = 180
            // the second label reads 140.
            Tfe2 = Fe1 - (b1 - b) * 0.5f;
            p5 = new PointF(x1 - 30 * Sc, y1 + 0.5f * Tfe2 - 6 * Sc);
            g.DrawString((Tfe2 / Sc).ToString(), Arial, DimBrush, p5);

            p5 = new PointF(x1 - 30 * Sc, y1 + 0.5f * Tfe2 + (b2 - Tfe2) - 6 * Sc);
            g.DrawString(((b2 - Tfe2) / Sc).ToString(), Arial, DimBrush, p5);

            yellowpen = new Pen(Color.FromArgb(180, 180, 180), 1);
            p1 = new PointF(x1, y1);
            p2 = new PointF(x1, y1 + b2);
            g.DrawLines(yellowpen, new[] { p1, p2 });

            //*******FA2
            x1 = x1 - 40 * Sc;
            // Overall b2 chain, 40*Sc further left, with ticks at the top and bottom edges and the
            // b2 label at mid-height.
            yellowpen = new Pen(Color.FromArgb(180, 180, 180), 2);
            p7 = new PointF(x1 + 5 * Sc, y1);
            p8 = new PointF(x1 - 5 * Sc, y1);
            g.DrawLines(yellowpen, new[] { p7, p8 });

            p7 = new PointF(x1 + 5 * Sc, y1 + b2);
            p8 = new PointF(x1 - 5 * Sc, y1 + b2);
            g.DrawLines(yellowpen, new[] { p7, p8 });

            yellowpen = new Pen(Color.FromArgb(180, 180, 180), 1);
            p1 = new PointF(x1, y1);
            p2 = new PointF(x1, y1 + b2);
            g.DrawLines(yellowpen, new[] { p1, p2 });

            p5 = new PointF(x1 - 30 * Sc, y1 + 0.5f * b2 - 6 * Sc);
            g.DrawString("b2", Arial, DimBrush, p5);

        }
        /// <summary>
        /// Draws the web plate outline and its WBoltNx by WBoltNy hole grid to the right of the
        /// flange plates. The width is We2 + (WBoltNx - 1) * Wa2 + We2 and the height is We1 +
        /// (WBoltNy - 1) * Wa1 + We1. For example, WBoltNx = 2, We2 = 40 and Wa2 = 70 give a width
        /// of 150.
        /// </summary>
        private void DrawWebPlate(System.Windows.Forms.PaintEventArgs e, float Sc, float x1, float y1)
        {
            //*************************************
            //***Initialization of variables*******
            //*************************************
            g = e.Graphics;
            g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias;
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
            System.Drawing.Pen yellowpen = new System.Drawing.Pen(Color.FromArgb(255, 170, 42), 1);
            //***Geomerty & Properties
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

            // Properties are read by the web bolt diameter here, so the vertical offset below uses
            // the web bolt's Hs and Ns.
            float d = (float)Bolt.GetBoltProp(SBCIBolted.WebBoltDia)[0] * Sc;
            float Wh = (float)Bolt.GetBoltProp(SBCIBolted.WebBoltDia)[1] * Sc;
            float Hh = (float)Bolt.GetBoltProp(SBCIBolted.WebBoltDia)[2] * Sc;
            float Hs = (float)Bolt.GetBoltProp(SBCIBolted.WebBoltDia)[3] * Sc;
            float Ts = (float)Bolt.GetBoltProp(SBCIBolted.WebBoltDia)[4] * Sc;
            float Ns = (float)Bolt.GetBoltProp(SBCIBolted.WebBoltDia)[5] * Sc;
            int FBoltN = SBCIBolted.FBoltN;
            int WBoltNx = SBCIBolted.WBoltNx;
            int WBoltNy = SBCIBolted.WBoltNy;
            //***Translation
            y1 = y1 + t + h + t + t1 + Hs + Ns + 3 * Sc + 60 * Sc + 100 * Sc;
            // The plate starts after the flange plate length L plus a 150*Sc gap; with L = 220
            // that is 370 units right of the passed x1.
            x1 = x1 + Fe2 + (FBoltN - 1) * Fa2 + Fe2 + 150 * Sc;
            System.Drawing.PointF p0 = new System.Drawing.PointF(x1, y1);
            // Closed rectangle p0..p3 sized from the web edge distances and pitches.
            System.Drawing.PointF p1 = new System.Drawing.PointF(x1 + We2 + (WBoltNx - 1) * Wa2 + We2, y1);
            System.Drawing.PointF p2 = new System.Drawing.PointF(x1 + We2 + (WBoltNx - 1) * Wa2 + We2, y1 + We1 + (WBoltNy - 1) * Wa1 + We1);
            System.Drawing.PointF p3 = new System.Drawing.PointF(x1, y1 + We1 + (WBoltNy - 1) * Wa1 + We1);
            g.DrawLines(yellowpen, new[] { p0, p1, p2, p3, p0 });

            // Rows j step down by Wa1 and columns i step right by Wa2. Each hole is a bounding-box
            // ellipse of size d + 2*Sc centred on its bolt position, the same as on the flange
            // plates.
            for (int j = 0; j <= WBoltNy - 1; j++)
            {
                for (int i = 0; i <= WBoltNx - 1; i++)
                {
                    g.DrawEllipse(yellowpen, x1 + We2 + i * Wa2 - 0.5f * (d + 2 * Sc), y1 + We1 + j * Wa1 - 0.5f * (d + 2 * Sc), d + 2 * Sc, d + 2 * Sc);
                }
            }

        }

        #endregion
    }
}
