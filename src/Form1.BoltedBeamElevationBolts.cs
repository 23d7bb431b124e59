/*
 * Draws the bolts of a bolted beam-to-beam connection onto an elevation view during a WinForms
 * paint event, as methods of the partial Form1. Both methods read dimensions and bolt counts from
 * the form's SBCIBolted object, multiply each length by the scale Sc to get pixels, and look up
 * bolt sizes through Bolt.GetBoltProp using the stored diameter string. Each shifts the passed x1
 * by the same formula to a vertical centerline and draws mirrored left and right bolt groups 5·Sc
 * either side of it. When both get the same x1, y1 and Sc, the flange and web bolts share that
 * centerline. The flange method draws shank, nut and washer outlines at two flange levels; the web
 * method draws a grid of octagons with circles.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using ConnectionDesign.BoltedConnection;

namespace ConnectionDesign
{
    public partial class Form1 : Form
    {
        /// <summary>
        /// Draws the flange bolts in side view as four groups: left and right of the centerline, at
        /// the bottom-flange level near y1 and at the top-flange level t + h lower. x1 and y1 are
        /// the drawing origin in pixels and Sc is the pixel-per-unit scale; both coordinates are
        /// changed locally before use.
        /// </summary>
        private void DrawFlangeBolt2(PaintEventArgs e, float Sc, float x1, float y1)
        {
            // g is a form-level field, so it is reassigned on each call to point at this paint
            // event's Graphics before any drawing.
            g = e.Graphics;
            g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias;
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
            // One thin pen is used for every outline drawn by this method.
            Pen Pen = new Pen(Color.FromArgb(76, 203, 76), 1f);

            // Every stored dimension is an int in model units; multiplying by Sc turns it into
            // pixels, so all later offsets can be added directly to x1 and y1.
            float b = Convert.ToSingle(SBCIBolted.b) * Sc;          // Secondary Beam flange width - interface flange (Bottom Beam flange)
            float t = Convert.ToSingle(SBCIBolted.t) * Sc;          // Secondary Beam flange thickness - interface flange (Bottom Beam flange)
            float h = Convert.ToSingle(SBCIBolted.h) * Sc;          // Secondary/Interface Beam Depth

            float b1 = Convert.ToSingle(SBCIBolted.b1) * Sc;        // Interface Beam flange width - Interface  flange (Top Beam flange)
            float t1 = Convert.ToSingle(SBCIBolted.t1) * Sc;        // Interface Beam flange thickness - Interface flange (Top Beam flange)
            float s1 = Convert.ToSingle(SBCIBolted.s1) * Sc;        // Interface Beam flange clear height
            float h1 = Convert.ToSingle(SBCIBolted.h1) * Sc;        // Interface Beam flange overall height

            float t2 = Convert.ToSingle(SBCIBolted.t2) * Sc;        // Primary Beam Protruded thickness
            float b2 = Convert.ToSingle(SBCIBolted.b2) * Sc;        // Primary Beam Protruded height

            float Fe1 = Convert.ToSingle(SBCIBolted.Fe1) * Sc;      // End distance of Bolts in flange from the edge of Interface Beam flange
            float Fe2 = Convert.ToSingle(SBCIBolted.Fe2) * Sc;      // End distance of Bolts in flange from the edge of Secondary Beam flange
            float Fa1 = Convert.ToSingle(SBCIBolted.Fa1) * Sc;      // Vertical spacing between the Bolts in top and bottom flange
            float Fa2 = Convert.ToSingle(SBCIBolted.Fa2) * Sc;      // Horizontal spacing between the Bolts in flange
            float We1 = Convert.ToSingle(SBCIBolted.We1) * Sc;      // Vertical end distance of Bolts in web
            float We2 = Convert.ToSingle(SBCIBolted.We2) * Sc;      // Horizontal end distance of Bolts in web
            float Wa1 = Convert.ToSingle(SBCIBolted.Wa1) * Sc;      // Vertical spacing between the Bolts in web
            float Wa2 = Convert.ToSingle(SBCIBolted.Wa2) * Sc;      // Horizontal spacing between the Bolts in web

            // GetBoltProp is looked up by the flange bolt diameter string and indexed 0 to 5, so
            // the lookup must return at least six values for that key; each is converted to float
            // and scaled like the beam dimensions.
            float FBDia = Convert.ToSingle(Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[0]) * Sc;         // Diameter
            float FBHt = Convert.ToSingle(Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[1]) * Sc;          // Height
            float FBNutW = Convert.ToSingle(Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[2]) * Sc;        // Nut Width
            float FBNutT = Convert.ToSingle(Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[3]) * Sc;        // Nut Thickness
            float FBWshrW = Convert.ToSingle(Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[4]) * Sc;       // Washer Width
            float FBWshrT = Convert.ToSingle(Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[5]) * Sc;        // Washer Thickness

            // The bolt count is used unscaled; it sets how many bolts each of the four loops
            // draws.
            int FBoltN = SBCIBolted.FBoltN;           // Number of Bolts in the Bottom flange

            // Moves x1 from the left origin to the centerline between the left and right bolt
            // groups. Example with Sc = 1, max(b1, b) = 200, Fe2 = 40, Fa2 = 60, FBoltN = 3: x1
            // gains 200 + 60 + 50 + 40 + 120 + 40 + 5 = 515. The outermost left bolt then falls at
            // 515 - 5 - 40 - 120 = 350, which is max(b1, b) + 110 + Fe2 from the original x1
            // whatever FBoltN is.
            x1 = x1 + Math.Max(b1, b) + (60f * Sc) + ((50f * Sc) + Fe2 + (FBoltN - 1) * Fa2 + Fe2) + (5f * Sc);
            // Bolt i sits at x1 - 5·Sc - Fe2 - i·Fa2, so bolts step leftward by Fa2 from the one
            // nearest the centerline. With FBoltN of zero or less no bolt is drawn.
            for (int i = 0; i <= FBoltN - 1; i++)
            {
                // Left-Top (Bottom Beam Flange)
                PointF p1 = new PointF((x1 - (5f * Sc)) - Fe2 - i * Fa2 + (0.5f * FBDia), y1 + t + t2);
                // Because GDI+ y grows downward, the shank runs from y1 + t + t2 down by FBHt; the
                // rectangle is drawn as three sides, leaving its top edge open.
                PointF p2 = new PointF((x1 - (5f * Sc)) - Fe2 - i * Fa2 + (0.5f * FBDia), y1 + t + t2 + FBHt);
                PointF p3 = new PointF((x1 - (5f * Sc)) - Fe2 - i * Fa2 - (0.5f * FBDia), y1 + t + t2 + FBHt);
                PointF p4 = new PointF((x1 - (5f * Sc)) - Fe2 - i * Fa2 - (0.5f * FBDia), y1 + t + t2);
                g.DrawLines(Pen, new PointF[] { p1, p2, p3, p4 });
                // Two inner vertical lines at a quarter of the diameter either side of the bolt
                // axis are drawn inside the shank outline.
                p1 = new PointF((x1 - (5f * Sc)) - Fe2 - i * Fa2 + (0.25f * FBDia), y1 + t + t2);
                p2 = new PointF((x1 - (5f * Sc)) - Fe2 - i * Fa2 + (0.25f * FBDia), y1 + t + t2 + FBHt);
                g.DrawLines(Pen, new PointF[] { p1, p2 });
                p1 = new PointF((x1 - (5f * Sc)) - Fe2 - i * Fa2 - (0.25f * FBDia), y1 + t + t2);
                p2 = new PointF((x1 - (5f * Sc)) - Fe2 - i * Fa2 - (0.25f * FBDia), y1 + t + t2 + FBHt);
                g.DrawLines(Pen, new PointF[] { p1, p2 });

                // The nut rectangle sits on the other side of the flange, starting at y1 - t1 and
                // rising by FBNutT, centred on the same bolt axis.
                p1 = new PointF((x1 - (5f * Sc)) - Fe2 - i * Fa2 + (0.5f * FBNutW), y1 - t1);
                p2 = new PointF((x1 - (5f * Sc)) - Fe2 - i * Fa2 + (0.5f * FBNutW), y1 - t1 - FBNutT);
                p3 = new PointF((x1 - (5f * Sc)) - Fe2 - i * Fa2 - (0.5f * FBNutW), y1 - t1 - FBNutT);
                p4 = new PointF((x1 - (5f * Sc)) - Fe2 - i * Fa2 - (0.5f * FBNutW), y1 - t1);
                g.DrawLines(Pen, new PointF[] { p1, p2, p3, p4 });

                // The washer rectangle starts where the nut ends and rises by FBWshrT, so the
                // parts stack without overlap.
                p1 = new PointF((x1 - (5f * Sc)) - Fe2 - i * Fa2 + (0.5f * FBWshrW), y1 - t1 - FBNutT);
                p2 = new PointF((x1 - (5f * Sc)) - Fe2 - i * Fa2 + (0.5f * FBWshrW), y1 - t1 - FBNutT - FBWshrT);
                p3 = new PointF((x1 - (5f * Sc)) - Fe2 - i * Fa2 - (0.5f * FBWshrW), y1 - t1 - FBNutT - FBWshrT);
                p4 = new PointF((x1 - (5f * Sc)) - Fe2 - i * Fa2 - (0.5f * FBWshrW), y1 - t1 - FBNutT);
                g.DrawLines(Pen, new PointF[] { p1, p2, p3, p4 });
                // Quarter-width inner lines inside the washer repeat the pattern used on the
                // shank.
                p1 = new PointF((x1 - (5f * Sc)) - Fe2 - i * Fa2 + (0.25f * FBWshrW), y1 - t1 - FBNutT);
                p2 = new PointF((x1 - (5f * Sc)) - Fe2 - i * Fa2 + (0.25f * FBWshrW), y1 - t1 - FBNutT - FBWshrT);
                g.DrawLines(Pen, new PointF[] { p1, p2 });
                p1 = new PointF((x1 - (5f * Sc)) - Fe2 - i * Fa2 - (0.25f * FBWshrW), y1 - t1 - FBNutT);
                p2 = new PointF((x1 - (5f * Sc)) - Fe2 - i * Fa2 - (0.25f * FBWshrW), y1 - t1 - FBNutT - FBWshrT);
                g.DrawLines(Pen, new PointF[] { p1, p2 });

                // A short cap, half the washer width wide and a fixed 3·Sc tall, closes the stack
                // above the washer.
                p1 = new PointF((x1 - (5f * Sc)) - Fe2 - i * Fa2 + (0.25f * FBWshrW), y1 - t1 - FBNutT - FBWshrT);
                p2 = new PointF((x1 - (5f * Sc)) - Fe2 - i * Fa2 + (0.25f * FBWshrW), y1 - t1 - FBNutT - FBWshrT - (3f * Sc));
                p3 = new PointF((x1 - (5f * Sc)) - Fe2 - i * Fa2 - (0.25f * FBWshrW), y1 - t1 - FBNutT - FBWshrT - (3f * Sc));
                p4 = new PointF((x1 - (5f * Sc)) - Fe2 - i * Fa2 - (0.25f * FBWshrW), y1 - t1 - FBNutT - FBWshrT);
                g.DrawLines(Pen, new PointF[] { p1, p2, p3, p4 });
            }
            // Right group mirrors the left one about x1: every horizontal offset changes sign, so
            // bolt i sits at x1 + 5·Sc + Fe2 + i·Fa2. With the numbers above the right bolts fall
            // at 560, 620 and 680 from the original x1.
            for (int i = 0; i <= FBoltN - 1; i++)
            {
                // Right - Top (Bottom Beam Flange)
                PointF p1 = new PointF((x1 + (5f * Sc)) + Fe2 + i * Fa2 + (0.5f * FBDia), y1 + t + t2);
                // Same shank geometry as the left group, heading down from y1 + t + t2.
                PointF p2 = new PointF((x1 + (5f * Sc)) + Fe2 + i * Fa2 + (0.5f * FBDia), y1 + t + t2 + FBHt);
                PointF p3 = new PointF((x1 + (5f * Sc)) + Fe2 + i * Fa2 - (0.5f * FBDia), y1 + t + t2 + FBHt);
                PointF p4 = new PointF((x1 + (5f * Sc)) + Fe2 + i * Fa2 - (0.5f * FBDia), y1 + t + t2);
                g.DrawLines(Pen, new PointF[] { p1, p2, p3, p4 });
                p1 = new PointF((x1 + (5f * Sc)) + Fe2 + i * Fa2 + (0.25f * FBDia), y1 + t + t2);
                p2 = new PointF((x1 + (5f * Sc)) + Fe2 + i * Fa2 + (0.25f * FBDia), y1 + t + t2 + FBHt);
                g.DrawLines(Pen, new PointF[] { p1, p2 });
                p1 = new PointF((x1 + (5f * Sc)) + Fe2 + i * Fa2 - (0.25f * FBDia), y1 + t + t2);
                p2 = new PointF((x1 + (5f * Sc)) + Fe2 + i * Fa2 - (0.25f * FBDia), y1 + t + t2 + FBHt);
                g.DrawLines(Pen, new PointF[] { p1, p2 });

                // Nut and washer stack rises from y1 - t1 as in the left group.
                p1 = new PointF((x1 + (5f * Sc)) + Fe2 + i * Fa2 + (0.5f * FBNutW), y1 - t1);
                p2 = new PointF((x1 + (5f * Sc)) + Fe2 + i * Fa2 + (0.5f * FBNutW), y1 - t1 - FBNutT);
                p3 = new PointF((x1 + (5f * Sc)) + Fe2 + i * Fa2 - (0.5f * FBNutW), y1 - t1 - FBNutT);
                p4 = new PointF((x1 + (5f * Sc)) + Fe2 + i * Fa2 - (0.5f * FBNutW), y1 - t1);
                g.DrawLines(Pen, new PointF[] { p1, p2, p3, p4 });

                // Washer outline starts at the nut's top edge, matching the left group.
                p1 = new PointF((x1 + (5f * Sc)) + Fe2 + i * Fa2 + (0.5f * FBWshrW), y1 - t1 - FBNutT);
                p2 = new PointF((x1 + (5f * Sc)) + Fe2 + i * Fa2 + (0.5f * FBWshrW), y1 - t1 - FBNutT - FBWshrT);
                p3 = new PointF((x1 + (5f * Sc)) + Fe2 + i * Fa2 - (0.5f * FBWshrW), y1 - t1 - FBNutT - FBWshrT);
                p4 = new PointF((x1 + (5f * Sc)) + Fe2 + i * Fa2 - (0.5f * FBWshrW), y1 - t1 - FBNutT);
                g.DrawLines(Pen, new PointF[] { p1, p2, p3, p4 });
                p1 = new PointF((x1 + (5f * Sc)) + Fe2 + i * Fa2 + (0.25f * FBWshrW), y1 - t1 - FBNutT);
                p2 = new PointF((x1 + (5f * Sc)) + Fe2 + i * Fa2 + (0.25f * FBWshrW), y1 - t1 - FBNutT - FBWshrT);
                g.DrawLines(Pen, new PointF[] { p1, p2 });
                p1 = new PointF((x1 + (5f * Sc)) + Fe2 + i * Fa2 - (0.25f * FBWshrW), y1 - t1 - FBNutT);
                p2 = new PointF((x1 + (5f * Sc)) + Fe2 + i * Fa2 - (0.25f * FBWshrW), y1 - t1 - FBNutT - FBWshrT);
                g.DrawLines(Pen, new PointF[] { p1, p2 });

                // Same 3·Sc cap above the washer as on the left side.
                p1 = new PointF((x1 + (5f * Sc)) + Fe2 + i * Fa2 + (0.25f * FBWshrW), y1 - t1 - FBNutT - FBWshrT);
                p2 = new PointF((x1 + (5f * Sc)) + Fe2 + i * Fa2 + (0.25f * FBWshrW), y1 - t1 - FBNutT - FBWshrT - (3f * Sc));
                p3 = new PointF((x1 + (5f * Sc)) + Fe2 + i * Fa2 - (0.25f * FBWshrW), y1 - t1 - FBNutT - FBWshrT - (3f * Sc));
                p4 = new PointF((x1 + (5f * Sc)) + Fe2 + i * Fa2 - (0.25f * FBWshrW), y1 - t1 - FBNutT - FBWshrT);
                g.DrawLines(Pen, new PointF[] { p1, p2, p3, p4 });
            }

            // Moves y1 to the top-flange level. This must come after the two bottom-flange loops,
            // which read the unshifted y1; moving it earlier would draw those groups t + h lower.
            y1 += t + h;

            // The top-flange groups flip the stack vertically: the shank rises from y1 - t2, and
            // the nut, washer and cap grow downward from y1 + t + t1.
            for (int i = 0; i <= FBoltN - 1; i++)
            {
                // Left - Bottom (Top Beam Flange)
                PointF p1 = new PointF((x1 - (5f * Sc)) - Fe2 - i * Fa2 + (0.5f * FBDia), y1 - t2);
                // Shank goes up from y1 - t2 by FBHt, with the open side at the bottom.
                PointF p2 = new PointF((x1 - (5f * Sc)) - Fe2 - i * Fa2 + (0.5f * FBDia), y1 - t2 - FBHt);
                PointF p3 = new PointF((x1 - (5f * Sc)) - Fe2 - i * Fa2 - (0.5f * FBDia), y1 - t2 - FBHt);
                PointF p4 = new PointF((x1 - (5f * Sc)) - Fe2 - i * Fa2 - (0.5f * FBDia), y1 - t2);
                g.DrawLines(Pen, new PointF[] { p1, p2, p3, p4 });
                p1 = new PointF((x1 - (5f * Sc)) - Fe2 - i * Fa2 + (0.25f * FBDia), y1 - t2);
                p2 = new PointF((x1 - (5f * Sc)) - Fe2 - i * Fa2 + (0.25f * FBDia), y1 - t2 - FBHt);
                g.DrawLines(Pen, new PointF[] { p1, p2 });
                p1 = new PointF((x1 - (5f * Sc)) - Fe2 - i * Fa2 - (0.25f * FBDia), y1 - t2);
                p2 = new PointF((x1 - (5f * Sc)) - Fe2 - i * Fa2 - (0.25f * FBDia), y1 - t2 - FBHt);
                g.DrawLines(Pen, new PointF[] { p1, p2 });

                // Nut starts at y1 + t + t1 and extends down by FBNutT.
                p1 = new PointF((x1 - (5f * Sc)) - Fe2 - i * Fa2 + (0.5f * FBNutW), y1 + t + t1);
                p2 = new PointF((x1 - (5f * Sc)) - Fe2 - i * Fa2 + (0.5f * FBNutW), y1 + t + t1 + FBNutT);
                p3 = new PointF((x1 - (5f * Sc)) - Fe2 - i * Fa2 - (0.5f * FBNutW), y1 + t + t1 + FBNutT);
                p4 = new PointF((x1 - (5f * Sc)) - Fe2 - i * Fa2 - (0.5f * FBNutW), y1 + t + t1);
                g.DrawLines(Pen, new PointF[] { p1, p2, p3, p4 });

                // Washer continues downward from the nut's lower edge by FBWshrT.
                p1 = new PointF((x1 - (5f * Sc)) - Fe2 - i * Fa2 + (0.5f * FBWshrW), y1 + t + t1 + FBNutT);
                p2 = new PointF((x1 - (5f * Sc)) - Fe2 - i * Fa2 + (0.5f * FBWshrW), y1 + t + t1 + FBNutT + FBWshrT);
                p3 = new PointF((x1 - (5f * Sc)) - Fe2 - i * Fa2 - (0.5f * FBWshrW), y1 + t + t1 + FBNutT + FBWshrT);
                p4 = new PointF((x1 - (5f * Sc)) - Fe2 - i * Fa2 - (0.5f * FBWshrW), y1 + t + t1 + FBNutT);
                g.DrawLines(Pen, new PointF[] { p1, p2, p3, p4 });
                p1 = new PointF((x1 - (5f * Sc)) - Fe2 - i * Fa2 + (0.25f * FBWshrW), y1 + t + t1 + FBNutT);
                p2 = new PointF((x1 - (5f * Sc)) - Fe2 - i * Fa2 + (0.25f * FBWshrW), y1 + t + t1 + FBNutT + FBWshrT);
                g.DrawLines(Pen, new PointF[] { p1, p2 });
                p1 = new PointF((x1 - (5f * Sc)) - Fe2 - i * Fa2 - (0.25f * FBWshrW), y1 + t + t1 + FBNutT);
                p2 = new PointF((x1 - (5f * Sc)) - Fe2 - i * Fa2 - (0.25f * FBWshrW), y1 + t + t1 + FBNutT + FBWshrT);
                g.DrawLines(Pen, new PointF[] { p1, p2 });

                // The 3·Sc cap hangs below the washer, mirroring the one drawn above the
                // bottom-flange washers.
                p1 = new PointF((x1 - (5f * Sc)) - Fe2 - i * Fa2 + (0.25f * FBWshrW), y1 + t + t1 + FBNutT + FBWshrT);
                p2 = new PointF((x1 - (5f * Sc)) - Fe2 - i * Fa2 + (0.25f * FBWshrW), y1 + t + t1 + FBNutT + FBWshrT + (3f * Sc));
                p3 = new PointF((x1 - (5f * Sc)) - Fe2 - i * Fa2 - (0.25f * FBWshrW), y1 + t + t1 + FBNutT + FBWshrT + (3f * Sc));
                p4 = new PointF((x1 - (5f * Sc)) - Fe2 - i * Fa2 - (0.25f * FBWshrW), y1 + t + t1 + FBNutT + FBWshrT);
                g.DrawLines(Pen, new PointF[] { p1, p2, p3, p4 });
            }
            // Right top-flange group: same vertical layout as the left top-flange group, with
            // horizontal offsets mirrored about x1.
            for (int i = 0; i <= FBoltN - 1; i++)
            {
                // Right - Bottom (Top Beam Flange)
                PointF p1 = new PointF((x1 + (5f * Sc)) + Fe2 + i * Fa2 + (0.5f * FBDia), y1 - t2);
                // Shank rises from y1 - t2 exactly as in the left group.
                PointF p2 = new PointF((x1 + (5f * Sc)) + Fe2 + i * Fa2 + (0.5f * FBDia), y1 - t2 - FBHt);
                PointF p3 = new PointF((x1 + (5f * Sc)) + Fe2 + i * Fa2 - (0.5f * FBDia), y1 - t2 - FBHt);
                PointF p4 = new PointF((x1 + (5f * Sc)) + Fe2 + i * Fa2 - (0.5f * FBDia), y1 - t2);
                g.DrawLines(Pen, new PointF[] { p1, p2, p3, p4 });
                p1 = new PointF((x1 + (5f * Sc)) + Fe2 + i * Fa2 + (0.25f * FBDia), y1 - t2);
                p2 = new PointF((x1 + (5f * Sc)) + Fe2 + i * Fa2 + (0.25f * FBDia), y1 - t2 - FBHt);
                g.DrawLines(Pen, new PointF[] { p1, p2 });
                p1 = new PointF((x1 + (5f * Sc)) + Fe2 + i * Fa2 - (0.25f * FBDia), y1 - t2);
                p2 = new PointF((x1 + (5f * Sc)) + Fe2 + i * Fa2 - (0.25f * FBDia), y1 - t2 - FBHt);
                g.DrawLines(Pen, new PointF[] { p1, p2 });

                // Nut, washer and cap stack downward from y1 + t + t1.
                p1 = new PointF((x1 + (5f * Sc)) + Fe2 + i * Fa2 + (0.5f * FBNutW), y1 + t + t1);
                p2 = new PointF((x1 + (5f * Sc)) + Fe2 + i * Fa2 + (0.5f * FBNutW), y1 + t + t1 + FBNutT);
                p3 = new PointF((x1 + (5f * Sc)) + Fe2 + i * Fa2 - (0.5f * FBNutW), y1 + t + t1 + FBNutT);
                p4 = new PointF((x1 + (5f * Sc)) + Fe2 + i * Fa2 - (0.5f * FBNutW), y1 + t + t1);
                g.DrawLines(Pen, new PointF[] { p1, p2, p3, p4 });

                p1 = new PointF((x1 + (5f * Sc)) + Fe2 + i * Fa2 + (0.5f * FBWshrW), y1 + t + t1 + FBNutT);
                p2 = new PointF((x1 + (5f * Sc)) + Fe2 + i * Fa2 + (0.5f * FBWshrW), y1 + t + t1 + FBNutT + FBWshrT);
                p3 = new PointF((x1 + (5f * Sc)) + Fe2 + i * Fa2 - (0.5f * FBWshrW), y1 + t + t1 + FBNutT + FBWshrT);
                p4 = new PointF((x1 + (5f * Sc)) + Fe2 + i * Fa2 - (0.5f * FBWshrW), y1 + t + t1 + FBNutT);
                g.DrawLines(Pen, new PointF[] { p1, p2, p3, p4 });
                p1 = new PointF((x1 + (5f * Sc)) + Fe2 + i * Fa2 + (0.25f * FBWshrW), y1 + t + t1 + FBNutT);
                p2 = new PointF((x1 + (5f * Sc)) + Fe2 + i * Fa2 + (0.25f * FBWshrW), y1 + t + t1 + FBNutT + FBWshrT);
                g.DrawLines(Pen, new PointF[] { p1, p2 });
                p1 = new PointF((x1 + (5f * Sc)) + Fe2 + i * Fa2 - (0.25f * FBWshrW), y1 + t + t1 + FBNutT);
                p2 = new PointF((x1 + (5f * Sc)) + Fe2 + i * Fa2 - (0.25f * FBWshrW), y1 + t + t1 + FBNutT + FBWshrT);
                g.DrawLines(Pen, new PointF[] { p1, p2 });

                // Final cap of the right top-flange group, 3·Sc below the washer.
                p1 = new PointF((x1 + (5f * Sc)) + Fe2 + i * Fa2 + (0.25f * FBWshrW), y1 + t + t1 + FBNutT + FBWshrT);
                p2 = new PointF((x1 + (5f * Sc)) + Fe2 + i * Fa2 + (0.25f * FBWshrW), y1 + t + t1 + FBNutT + FBWshrT + (3f * Sc));
                p3 = new PointF((x1 + (5f * Sc)) + Fe2 + i * Fa2 - (0.25f * FBWshrW), y1 + t + t1 + FBNutT + FBWshrT + (3f * Sc));
                p4 = new PointF((x1 + (5f * Sc)) + Fe2 + i * Fa2 - (0.25f * FBWshrW), y1 + t + t1 + FBNutT + FBWshrT);
                g.DrawLines(Pen, new PointF[] { p1, p2, p3, p4 });
            }
        }

        /// <summary>
        /// Draws the web bolts as a grid of WBoltNy rows by WBoltNx columns on each side of the
        /// same centerline used by DrawFlangeBolt2. Each bolt is an eight-sided outline with a
        /// circle of nut width around the same centre.
        /// </summary>
        private void DrawWebBolt2(PaintEventArgs e, float Sc, float x1, float y1)
        {
            // Rebinds the shared g field to this event's Graphics, as the flange method does.
            g = e.Graphics;
            g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias;
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
            Pen Pen = new Pen(Color.FromArgb(76, 203, 76), 1f);

            float b = Convert.ToSingle(SBCIBolted.b) * Sc;          // Secondary Beam flange width - interface flange (Bottom Beam flange)
            float t = Convert.ToSingle(SBCIBolted.t) * Sc;          // Secondary Beam flange thickness - interface flange (Bottom Beam flange)
            float h = Convert.ToSingle(SBCIBolted.h) * Sc;          // Secondary/Interface Beam Depth

            float b1 = Convert.ToSingle(SBCIBolted.b1) * Sc;        // Interface Beam flange width - Interface  flange (Top Beam flange)
            float t1 = Convert.ToSingle(SBCIBolted.t1) * Sc;        // Interface Beam flange thickness - Interface flange (Top Beam flange)
            float s1 = Convert.ToSingle(SBCIBolted.s1) * Sc;        // Interface Beam flange clear height
            float h1 = Convert.ToSingle(SBCIBolted.h1) * Sc;        // Interface Beam flange overall height

            float t2 = Convert.ToSingle(SBCIBolted.t2) * Sc;        // Primary Beam Protruded thickness
            float b2 = Convert.ToSingle(SBCIBolted.b2) * Sc;        // Primary Beam Protruded height

            float Fe1 = Convert.ToSingle(SBCIBolted.Fe1) * Sc;      // End distance of Bolts in flange from the edge of Interface Beam flange
            float Fe2 = Convert.ToSingle(SBCIBolted.Fe2) * Sc;      // End distance of Bolts in flange from the edge of Secondary Beam flange
            float Fa1 = Convert.ToSingle(SBCIBolted.Fa1) * Sc;      // Vertical spacing between the Bolts in top and bottom flange
            float Fa2 = Convert.ToSingle(SBCIBolted.Fa2) * Sc;      // Horizontal spacing between the Bolts in flange
            float We1 = Convert.ToSingle(SBCIBolted.We1) * Sc;      // Vertical end distance of Bolts in web
            float We2 = Convert.ToSingle(SBCIBolted.We2) * Sc;      // Horizontal end distance of Bolts in web
            float Wa1 = Convert.ToSingle(SBCIBolted.Wa1) * Sc;      // Vertical spacing between the Bolts in web
            float Wa2 = Convert.ToSingle(SBCIBolted.Wa2) * Sc;      // Horizontal spacing between the Bolts in web

            // Bolt properties come from the web bolt diameter string, not the flange one, so the
            // two bolt sets can differ in size.
            float WBDia = Convert.ToSingle(Bolt.GetBoltProp(SBCIBolted.WebBoltDia)[0]) * Sc;         // Diameter
            float WBHt = Convert.ToSingle(Bolt.GetBoltProp(SBCIBolted.WebBoltDia)[1]) * Sc;          // Height
            float WBNutW = Convert.ToSingle(Bolt.GetBoltProp(SBCIBolted.WebBoltDia)[2]) * Sc;        // Nut Width
            float WBNutT = Convert.ToSingle(Bolt.GetBoltProp(SBCIBolted.WebBoltDia)[3]) * Sc;        // Nut Thickness
            float WBWshrW = Convert.ToSingle(Bolt.GetBoltProp(SBCIBolted.WebBoltDia)[4]) * Sc;       // Washer Width
            float WBWshrT = Convert.ToSingle(Bolt.GetBoltProp(SBCIBolted.WebBoltDia)[5]) * Sc;        // Washer Thickness

            // FBoltN is read here only so the centerline below is computed the same way as in the
            // flange method.
            int FBoltN = SBCIBolted.FBoltN;           // Number of Bolts in the Bottom flange
            int WBoltNx = SBCIBolted.WBoltNx;           // Number of Bolts in the web in horizontal direction
            int WBoltNy = SBCIBolted.WBoltNy;           // Number of Bolts in the web in vertical direction

            // Identical to the flange method's shift, so the web bolts line up on the same
            // centerline; changing one formula without the other separates the two views.
            x1 = x1 + Math.Max(b1, b) + (60f * Sc) + ((50f * Sc) + Fe2 + (FBoltN - 1) * Fa2 + Fe2) + (5f * Sc);
            // First web row: below the flange thickness t, plus half the depth difference (h -
            // h1), plus the end distance We1. Example with Sc = 1, t = 10, h = 400, h1 = 300, We1
            // = 40: y1 gains 10 + 50 + 40 = 100.
            y1 = y1 + t + (h - h1) * .5f + We1;
            // y0 keeps the first-row y so each row can be placed from it instead of accumulating
            // onto y1.
            float y0 = y1;
            // Rows are spaced by Wa1; continuing the example with Wa1 = 70 and WBoltNy = 3, rows
            // sit at 100, 170 and 240 below the original y1. With zero or fewer rows or columns
            // nothing is drawn.
            for (int j = 0; j <= WBoltNy - 1; j++)
            {
                // Recomputing y1 from y0 each row keeps the row positions exact when the same rows
                // are redrawn in the right-side loop.
                y1 = y0 + j * Wa1;
                // Columns step left from the centerline by Wa2, starting We2 plus 5·Sc away from
                // it.
                for (int i = 0; i <= WBoltNx - 1; i++)
                {
                    // Left (Beam-to-end plate)
                    PointF p1 = new PointF((x1 - (5f * Sc)) - We2 - i * Wa2 + (0.5f * WBDia), y1 + (0.2f * WBDia));
                    // The octagon has vertices at ±0.5 and ±0.2 of the diameter on each axis; for
                    // WBDia = 20 they are (±10, ±4) and (±4, ±10) around the bolt centre.
                    PointF p2 = new PointF((x1 - (5f * Sc)) - We2 - i * Wa2 + (0.5f * WBDia), y1 - (0.2f * WBDia));
                    PointF p3 = new PointF((x1 - (5f * Sc)) - We2 - i * Wa2 + (0.2f * WBDia), y1 - (0.5f * WBDia));
                    PointF p4 = new PointF((x1 - (5f * Sc)) - We2 - i * Wa2 - (0.2f * WBDia), y1 - (0.5f * WBDia));
                    PointF p5 = new PointF((x1 - (5f * Sc)) - We2 - i * Wa2 - (0.5f * WBDia), y1 - (0.2f * WBDia));
                    PointF p6 = new PointF((x1 - (5f * Sc)) - We2 - i * Wa2 - (0.5f * WBDia), y1 + (0.2f * WBDia));
                    PointF p7 = new PointF((x1 - (5f * Sc)) - We2 - i * Wa2 - (0.2f * WBDia), y1 + (0.5f * WBDia));
                    PointF p8 = new PointF((x1 - (5f * Sc)) - We2 - i * Wa2 + (0.2f * WBDia), y1 + (0.5f * WBDia));
                    // p1 is repeated at the end of the point list so DrawLines closes the outline.
                    g.DrawLines(Pen, new PointF[] { p1, p2, p3, p4, p5, p6, p7, p8, p1 });

                    // The circle's bounding box starts half a nut width left of and above the bolt
                    // centre, so it is centred on the octagon with diameter WBNutW.
                    g.DrawEllipse(Pen, x1 - (5f * Sc) - We2 - i * Wa2 - (0.5f * WBNutW), y1 - (0.5f * WBNutW), WBNutW, WBNutW);
                }
            }
            // Right-side grid mirrors the left about x1, reusing y0 so both sides have the same
            // rows.
            for (int j = 0; j <= WBoltNy - 1; j++)
            {
                // Same row placement from y0 as the left-side loop.
                y1 = y0 + j * Wa1;
                for (int i = 0; i <= WBoltNx - 1; i++)
                {
                    // Right (Beam-to-end plate)
                    PointF p1 = new PointF((x1 + (5f * Sc)) + We2 + i * Wa2 + (0.5f * WBDia), y1 + (0.2f * WBDia));
                    // Same octagon vertices as the left grid, around a centre at x1 + 5·Sc + We2 +
                    // i·Wa2.
                    PointF p2 = new PointF((x1 + (5f * Sc)) + We2 + i * Wa2 + (0.5f * WBDia), y1 - (0.2f * WBDia));
                    PointF p3 = new PointF((x1 + (5f * Sc)) + We2 + i * Wa2 + (0.2f * WBDia), y1 - (0.5f * WBDia));
                    PointF p4 = new PointF((x1 + (5f * Sc)) + We2 + i * Wa2 - (0.2f * WBDia), y1 - (0.5f * WBDia));
                    PointF p5 = new PointF((x1 + (5f * Sc)) + We2 + i * Wa2 - (0.5f * WBDia), y1 - (0.2f * WBDia));
                    PointF p6 = new PointF((x1 + (5f * Sc)) + We2 + i * Wa2 - (0.5f * WBDia), y1 + (0.2f * WBDia));
                    PointF p7 = new PointF((x1 + (5f * Sc)) + We2 + i * Wa2 - (0.2f * WBDia), y1 + (0.5f * WBDia));
                    PointF p8 = new PointF((x1 + (5f * Sc)) + We2 + i * Wa2 + (0.2f * WBDia), y1 + (0.5f * WBDia));
                    g.DrawLines(Pen, new PointF[] { p1, p2, p3, p4, p5, p6, p7, p8, p1 });

                    // Circle centred on the right-side bolt, matching the left-side circles.
                    g.DrawEllipse(Pen, x1 + (5f * Sc) + We2 + i * Wa2 - (0.5f * WBNutW), y1 - (0.5f * WBNutW), WBNutW, WBNutW);
                }
            }
        }
    }
}
