/*
 * Draws a scaled preview of the bolted I‑section connection: the top and bottom plates, the middle
 * panels on the web, the narrow strips next to the flanges, two sets of dimension lines and the
 * flange bolts. Every size is read from the shared SBCIBolted values and multiplied by Sc, and
 * every point is placed from the anchor (x1, y1). The anchor is the left end of the section's top
 * face: the top plate sits above y1, the section spans t + h + t downward, and the bottom plate
 * sits below that. Each method sets the shared g field from e.Graphics and turns on antialiasing
 * itself. For the pieces to line up, call them from the same Paint handler with the same Sc, x1
 * and y1. Dimension lines are kept apart by fixed offsets: 30·Sc and 75·Sc to the left, and 50·Sc
 * and 80·Sc below.
 */
using ConnectionDesign.BoltedConnection;
using ConnectionDesign.BoltedConnection.BeamToBeam;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

namespace ConnectionDesign
{
    public partial class Form1 : Form
    {
        /// <summary>
        /// Draws the plates, the middle panels and the four flange-edge strips as open polylines in
        /// a single orange pen. The section is b wide starting at x1, and y grows downward as usual
        /// in GDI+.
        /// </summary>
        private void DrawPlatesOnISection(PaintEventArgs e, float Sc, float x1, float y1)
        {
            // The shared g field is overwritten on every call, so later drawing in this paint pass
            // goes to this event's Graphics.
            g = e.Graphics;

            g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias;
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
            Pen p = new Pen(Color.FromArgb(255, 170, 42), 1);

            // Each SBCIBolted value is turned into pixels by multiplying by Sc. The methods below
            // divide by Sc again when they want to show a real size as text.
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


            //***** top plate ******
            float w = b1 - b;
            // w is how far the plate width b1 exceeds the section width b. hw is the part of the
            // depth h that the panel height h1 does not cover. Both values can be negative.
            float hw = h - h1;


            // The top plate is centred over the section and overhangs w/2 on each side. Example: b
            // = 200 and b1 = 240 give w = 40, so the outline runs x1 → x1‑20, rises t1, runs to
            // x1+220, drops back to y1 and returns to x1+200. The segment along y1 over the
            // section itself is left out.
            PointF p1 = new PointF(x1, y1);
            PointF p2 = new PointF(x1 - w * 0.5f, y1);
            PointF p3 = new PointF(x1 - w * 0.5f, y1 - t1);
            PointF p4 = new PointF(x1 - w * 0.5f + b1, y1 - t1);
            PointF p5 = new PointF(x1 - w * 0.5f + b1, y1);
            // Here x1 - w/2 + b1 - w/2 simplifies to x1 + b, the right edge of the section.
            PointF p6 = new PointF(x1 - w * 0.5f + b1 - w * 0.5f, y1);

            g.DrawLines(p, new PointF[] { p1, p2, p3, p4, p5, p6 });

            //***** bottom plate ******

            p1 = new PointF(x1, y1 + t + h + t);
            // The bottom plate hangs below the section's outer face at y1 + t + h + t, with
            // thickness t1 and the same w/2 overhang on each side.
            p2 = new PointF(x1 - w * 0.5f, y1 + t + h + t); // چپ
            p3 = new PointF(x1 - w * 0.5f, y1 + t + h + t + t1); // پایین چپ
            p4 = new PointF(x1 + b + w * 0.5f, y1 + t + h + t + t1); // پایین راست
            p5 = new PointF(x1 + b + w * 0.5f, y1 + t + h + t);
            p6 = new PointF(x1 + b, y1 + t + h + t);

            g.DrawLines(p, new PointF[] { p1, p2, p3, p4, p5, p6 });

            //***** mid left panel ******
            p1 = new PointF(x1 + b * 0.5f - s * 0.5f, y1 + t + hw * 0.5f); // اصلی
            // The left panel is s1 wide and h1 tall. It sits against the left face of a web of
            // thickness s centred at x1 + b/2, and starts hw/2 below y1 + t so it is centred in
            // depth h. Example: h = 300 and h1 = 200 give a start 50 below y1 + t.
            p2 = new PointF(x1 + b * 0.5f - s * 0.5f - s1, y1 + t + hw * 0.5f); // بیرون چپ
            p3 = new PointF(x1 + b * 0.5f - s * 0.5f - s1, y1 + t + hw * 0.5f + h1); // بالای چپ
            p4 = new PointF(x1 + b * 0.5f - s * 0.5f, y1 + t + hw * 0.5f + h1); // داخل راست

            // Only four points are passed, so the web-facing side of the panel is left open.
            g.DrawLines(p, new PointF[] { p1, p2, p3, p4 });

            //***** mid right panel ******
            p1 = new PointF(x1 + b * 0.5f + s * 0.5f, y1 + t + hw * 0.5f); // اصلی
            // This mirrors the left panel on the right face of the web, using +s/2 and +s1 in
            // place of the minus signs.
            p2 = new PointF(x1 + b * 0.5f + s * 0.5f + s1, y1 + t + hw * 0.5f); // بیرون راست
            p3 = new PointF(x1 + b * 0.5f + s * 0.5f + s1, y1 + t + hw * 0.5f + h1); // بالای راست
            p4 = new PointF(x1 + b * 0.5f + s * 0.5f, y1 + t + hw * 0.5f + h1); // داخل چپ

            g.DrawLines(p, new PointF[] { p1, p2, p3, p4 });


            //***** top flange ******
            p1 = new PointF(x1, y1 + t);
            // The strip is b2 wide and t2 deep, hanging from y1 + t at the left edge of the
            // section. DrawFlangeBolt places its upper inner bolt pieces directly below this t2
            // depth.
            p2 = new PointF(x1, y1 + t + t2);
            p3 = new PointF(x1 + b2, y1 + t + t2);
            p4 = new PointF(x1 + b2, y1 + t);

            g.DrawLines(p, new PointF[] { p1, p2, p3, p4 });
            //***** top flange ******
            p1 = new PointF(x1 + b, y1 + t);
            // This is the same strip mirrored from the right edge x1 + b inward by b2.
            p2 = new PointF(x1 + b, y1 + t + t2);
            p3 = new PointF(x1 + b - b2, y1 + t + t2);
            p4 = new PointF(x1 + b - b2, y1 + t);

            g.DrawLines(p, new PointF[] { p1, p2, p3, p4 });

            //***** bottom flange ******
            p1 = new PointF(x1, y1 + t + h);
            // The bottom strips rise by t2 from the inner face y1 + t + h, mirroring the top ones.
            p2 = new PointF(x1, y1 + t + h - t2);
            p3 = new PointF(x1 + b2, y1 + t + h - t2);
            p4 = new PointF(x1 + b2, y1 + t + h);

            g.DrawLines(p, new PointF[] { p1, p2, p3, p4 });

            //***** bottom flange ******
            p1 = new PointF(x1 + b, y1 + t + h);
            p2 = new PointF(x1 + b, y1 + t + h - t2);
            p3 = new PointF(x1 + b - b2, y1 + t + h - t2);
            p4 = new PointF(x1 + b - b2, y1 + t + h);

            g.DrawLines(p, new PointF[] { p1, p2, p3, p4 });

        }

        /// <summary>
        /// Draws the vertical dimension for the section alone: ticks at y1, y1+t, y1+t+h and
        /// y1+t+h+t, one vertical line, and labels t, h, t in grey.
        /// </summary>
        private void DrawDimOnISection(PaintEventArgs e, float Sc, float x1, float y1)
        {
            g = e.Graphics;

            g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias;
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;

            // The ticks use a 2 px pen and the vertical line a 1 px pen, because the pen is
            // swapped at the later assignment.
            Pen p = new Pen(Color.FromArgb(180, 180, 180), 2);

            float b = (float)SBCIBolted.b * Sc;
            float t = (float)SBCIBolted.t * Sc;
            float h = (float)SBCIBolted.h * Sc;

            float b1 = (float)SBCIBolted.b1 * Sc;
            float t1 = (float)SBCIBolted.t1 * Sc;
            float s1 = (float)SBCIBolted.s1 * Sc;
            float h1 = (float)SBCIBolted.h1 * Sc;

            float t2 = (float)SBCIBolted.t2 * Sc;
            float b2 = (float)SBCIBolted.b2 * Sc;

            float w = b1 - b;
            float hw = h - h1;

            // The line is pushed left of whichever sticks out further. If the plate overhangs (w ≥
            // 0) it is moved past the overhang plus 30·Sc. Otherwise it is moved 30·Sc left of the
            // section edge. Example: w = 40, Sc = 1 gives x1 - 50.
            if (w >= 0) x1 = x1 - w * 0.5f - 30 * Sc;
            if (w < 0) x1 -= 30 * Sc;

            //***** ticks *****
            PointF p1 = new PointF(x1 - 5 * Sc, y1);
            PointF p2 = new PointF(x1 + 5 * Sc, y1);
            g.DrawLines(p, new PointF[] { p1, p2 });
            //***** ticks *****
            p1 = new PointF(x1 - 5 * Sc, y1 + t);
            p2 = new PointF(x1 + 5 * Sc, y1 + t);
            g.DrawLines(p, new PointF[] { p1, p2 });
            //***** ticks *****
            p1 = new PointF(x1 - 5 * Sc, y1 + t + h);
            p2 = new PointF(x1 + 5 * Sc, y1 + t + h);
            g.DrawLines(p, new PointF[] { p1, p2 });

            //***** ticks *****
            p1 = new PointF(x1 - 5 * Sc, y1 + t + h + t);
            p2 = new PointF(x1 + 5 * Sc, y1 + t + h + t);
            g.DrawLines(p, new PointF[] { p1, p2 });


            p = new Pen(Color.FromArgb(180, 180, 180), 1);
            //vertical line 
            p1 = new PointF(x1, y1);
            p2 = new PointF(x1, y1 + t + h + t);
            g.DrawLines(p, new PointF[] { p1, p2 });

            // The font size grows with Sc, so the text scales together with the drawing.
            System.Drawing.Font drawFont = new System.Drawing.Font("Arial", 12 * Sc);
            System.Drawing.Brush drawBrush = new SolidBrush(Color.FromArgb(180, 180, 180));

            p1 = new PointF(x1 - 30 * Sc, y1);
            // The labels show the raw SBCIBolted values, not the scaled pixels, and sit 30·Sc left
            // of the line at the top of each span. The h label is placed halfway down the depth.
            g.DrawString((SBCIBolted.t).ToString(), drawFont, drawBrush, p1);

            p1 = new PointF(x1 - 30 * Sc, y1 + t + h * 0.5f);
            g.DrawString((SBCIBolted.h).ToString(), drawFont, drawBrush, p1);

            p1 = new PointF(x1 - 30 * Sc, y1 + t + h);
            g.DrawString((SBCIBolted.t).ToString(), drawFont, drawBrush, p1);
        }

        /// <summary>
        /// Draws the overall vertical dimension, including the plates. Ticks at the outer plate
        /// faces y1 - t1 and y1 + t + h + t + t1 and at the faces where the plates meet the
        /// section, y1 and y1 + t + h + t.
        /// </summary>
        private void DrawVerDimOnTopAndBotPlate(PaintEventArgs e, float Sc, float x1, float y1)
        {
            g = e.Graphics;

            g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias;
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;

            Pen p = new Pen(Color.FromArgb(180, 180, 180), 2);

            float b = (float)SBCIBolted.b * Sc;
            float t = (float)SBCIBolted.t * Sc;
            float h = (float)SBCIBolted.h * Sc;

            float b1 = (float)SBCIBolted.b1 * Sc;
            float t1 = (float)SBCIBolted.t1 * Sc;
            float s1 = (float)SBCIBolted.s1 * Sc;
            float h1 = (float)SBCIBolted.h1 * Sc;

            float t2 = (float)SBCIBolted.t2 * Sc;
            float b2 = (float)SBCIBolted.b2 * Sc;

            float w = b1 - b;
            float hw = h - h1;

            // The 75·Sc offset keeps this line to the left of the 30·Sc line from
            // DrawDimOnISection, using the same rule for overhang versus no overhang.
            if (w >= 0) x1 = x1 - w * 0.5f - 75 * Sc;
            if (w < 0) x1 -= 75 * Sc;


            //***** ticks *****
            PointF p1 = new PointF(x1 - 5 * Sc, y1 - t1);
            PointF p2 = new PointF(x1 + 5 * Sc, y1 - t1);
            g.DrawLines(p, new PointF[] { p1, p2 });
            //***** ticks *****
            p1 = new PointF(x1 - 5 * Sc, y1);
            p2 = new PointF(x1 + 5 * Sc, y1);
            g.DrawLines(p, new PointF[] { p1, p2 });
            //***** ticks *****
            p1 = new PointF(x1 - 5 * Sc, y1 + t + h + t);
            p2 = new PointF(x1 + 5 * Sc, y1 + t + h + t);
            g.DrawLines(p, new PointF[] { p1, p2 });

            //***** ticks *****
            p1 = new PointF(x1 - 5 * Sc, y1 + t + h + t + t1);
            p2 = new PointF(x1 + 5 * Sc, y1 + t + h + t + t1);
            g.DrawLines(p, new PointF[] { p1, p2 });


            p = new Pen(Color.FromArgb(180, 180, 180), 1);
            //vertical line 
            p1 = new PointF(x1, y1 - t1);
            // The line spans from the top of the top plate to the bottom of the bottom plate.
            p2 = new PointF(x1, y1 + t + h + t + t1);
            g.DrawLines(p, new PointF[] { p1, p2 });


            System.Drawing.Font drawFont = new System.Drawing.Font("Arial", 12 * Sc);
            System.Drawing.Brush drawBrush = new SolidBrush(Color.FromArgb(180, 180, 180));

            p1 = new PointF(x1 - 30 * Sc, y1 - t1);
            g.DrawString((SBCIBolted.t1).ToString(), drawFont, drawBrush, p1);

            p1 = new PointF(x1 - 30 * Sc, y1 + t + h * 0.5f);
            // The middle label is the depth between the plates, h + 2t, computed from the unscaled
            // values. It is drawn at the mid-height of h.
            g.DrawString((SBCIBolted.h + 2 * SBCIBolted.t).ToString(), drawFont, drawBrush, p1);

            p1 = new PointF(x1 - 30 * Sc, y1 + t + h + t);
            g.DrawString((SBCIBolted.t1).ToString(), drawFont, drawBrush, p1);
        }


        /// <summary>
        /// Draws two horizontal dimension rows below the bottom plate. At 50·Sc it marks the plate
        /// overhangs and the section width. At 80·Sc it marks the strip width b2.
        /// </summary>
        private void DrawHorDimOnTopAndBotPlate(PaintEventArgs e, float Sc, float x1, float y1)
        {
            g = e.Graphics;

            g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias;
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;

            Pen p = new Pen(Color.FromArgb(180, 180, 180), 2);

            float b = (float)SBCIBolted.b * Sc;
            float t = (float)SBCIBolted.t * Sc;
            float h = (float)SBCIBolted.h * Sc;

            float b1 = (float)SBCIBolted.b1 * Sc;
            float t1 = (float)SBCIBolted.t1 * Sc;
            float s1 = (float)SBCIBolted.s1 * Sc;
            float h1 = (float)SBCIBolted.h1 * Sc;

            float t2 = (float)SBCIBolted.t2 * Sc;
            float b2 = (float)SBCIBolted.b2 * Sc;

            float w = b1 - b;
            float hw = h - h1;

            // x01 keeps the incoming anchor so it can be put back for the second row after x1 has
            // been shifted.
            float x01 = x1;

            // Both branches subtract w/2. With w ≥ 0 this moves x1 to the left end of the plate.
            // With w < 0 it moves x1 right by |w|/2.
            if (w >= 0) x1 -= w * 0.5f;
            if (w < 0) x1 -= w * 0.5f;

            //***** ticks ***** I
            PointF p1 = new PointF(x1, y1 + t + h + t + t1 + 50 * Sc + 5 * Sc);
            PointF p2 = new PointF(x1, y1 + t + h + t + t1 + 50 * Sc - 5 * Sc);
            g.DrawLines(p, new PointF[] { p1, p2 });
            //***** ticks *****
            p1 = new PointF(x1 + w * 0.5f, y1 + t + h + t + t1 + 50 * Sc + 5 * Sc);
            p2 = new PointF(x1 + w * 0.5f, y1 + t + h + t + t1 + 50 * Sc - 5 * Sc);
            g.DrawLines(p, new PointF[] { p1, p2 });
            //***** ticks *****
            p1 = new PointF(x1 + w * 0.5f + b, y1 + t + h + t + t1 + 50 * Sc + 5 * Sc);
            p2 = new PointF(x1 + w * 0.5f + b, y1 + t + h + t + t1 + 50 * Sc - 5 * Sc);
            g.DrawLines(p, new PointF[] { p1, p2 });
            //***** ticks *****
            p1 = new PointF(x1 + b + w, y1 + t + h + t + t1 + 50 * Sc + 5 * Sc);
            p2 = new PointF(x1 + b + w, y1 + t + h + t + t1 + 50 * Sc - 5 * Sc);
            g.DrawLines(p, new PointF[] { p1, p2 });



            p = new Pen(Color.FromArgb(180, 180, 180), 1);
            //horizontal dimensioning line
            if (w >= 0)
            {
                // With an overhang, the line runs the full plate width from x1 to x1 + b + w,
                // which equals b1.
                p1 = new PointF(x1, y1 + t + h + t + t1 + 50 * Sc);
                p2 = new PointF(x1 + b + w, y1 + t + h + t + t1 + 50 * Sc);
                g.DrawLines(p, new PointF[] { p1, p2 });
            }
            if (w < 0)
            {
                // With w < 0, tracing the shift back gives a line from the original x1 to the
                // original x1 + b.
                p1 = new PointF(x1 + w * 0.5f, y1 + t + h + t + t1 + 50 * Sc);
                p2 = new PointF(x1 + b1 - w * 0.5f, y1 + t + h + t + t1 + 50 * Sc);
                g.DrawLines(p, new PointF[] { p1, p2 });
            }


            System.Drawing.Font drawFont = new System.Drawing.Font("Arial", 12 * Sc);
            System.Drawing.Brush drawBrush = new SolidBrush(Color.FromArgb(180, 180, 180));
            if (w >= 0)
            {
                p1 = new PointF(x1 + w * 0.25f - 6 * Sc, y1 + t + h + t + t1 + 50 * Sc + 5 * Sc);
                // Each overhang is labelled w/2 divided by Sc to get back the unscaled length.
                // Example: w = 40 px at Sc = 2 shows 10. The label is placed near the middle of
                // its overhang at w/4, nudged left by 6·Sc.
                g.DrawString((w * 0.5f / Sc).ToString(), drawFont, drawBrush, p1);
                p1 = new PointF(x1 + b1 - w * 0.25f - 6 * Sc, y1 + t + h + t + t1 + 50 * Sc + 5 * Sc);
                g.DrawString((w * 0.5f / Sc).ToString(), drawFont, drawBrush, p1);
                p1 = new PointF(x1 + b1 * 0.5f - 12 * Sc, y1 + t + h + t + t1 + 50 * Sc);
                // The central label shows the section width b, centred over the plate at x1 + b1/2
                // and nudged left by 12·Sc.
                g.DrawString((SBCIBolted.b).ToString(), drawFont, drawBrush, p1);

            }
            if (w < 0)
            {
                p1 = new PointF(x1 + b1 * 0.5f - 12 * Sc, y1 + t + h + t + t1 + 50 * Sc);
                // Without an overhang only one label is drawn: the plate width b1.
                g.DrawString((SBCIBolted.b1).ToString(), drawFont, drawBrush, p1);
            }



            p = new Pen(Color.FromArgb(180, 180, 180), 2);

            // The second row goes back to the unshifted anchor, because the b2 strip starts at the
            // section edge, not at the plate edge.
            x1 = x01;
            //***** ticks *****
            p1 = new PointF(x1, y1 + t + h + t + t1 + 80 * Sc + 5 * Sc);
            p2 = new PointF(x1, y1 + t + h + t + t1 + 80 * Sc - 5 * Sc);
            g.DrawLines(p, new PointF[] { p1, p2 });

            //***** ticks *****
            p1 = new PointF(x1 + b2, y1 + t + h + t + t1 + 80 * Sc + 5 * Sc);
            p2 = new PointF(x1 + b2, y1 + t + h + t + t1 + 80 * Sc - 5 * Sc);
            g.DrawLines(p, new PointF[] { p1, p2 });


            p = new Pen(Color.FromArgb(180, 180, 180), 1);
            //horizontal dimensioning line
            p1 = new PointF(x1, y1 + t + h + t + t1 + 80 * Sc);
            p2 = new PointF(x1 + b2, y1 + t + h + t + t1 + 80 * Sc);
            g.DrawLines(p, new PointF[] { p1, p2 });

            p1 = new PointF(x1 + b2 * 0.5f - 6 * Sc, y1 + t + h + t + t1 + 80 * Sc);
            // b2 / Sc gives back the unscaled strip width for the label.
            g.DrawString((b2 / Sc).ToString(), drawFont, drawBrush, p1);
        }

        /// <summary>
        /// Draws two flange bolts in green above the top flange and two below the bottom flange,
        /// each built from stacked open rectangles. Their widths and heights come from six values
        /// returned by Bolt.GetBoltProp for SBCIBolted.FlangeBoltDia, scaled by Sc.
        /// </summary>
        private void DrawFlangeBolt(PaintEventArgs e, float Sc, float x1, float y1)
        {
            g = e.Graphics;

            g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias;
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;

            Pen p = new Pen(Color.FromArgb(76, 203, 76), 1);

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

            // Indices 0–5 are used as three width/height pairs. [0],[1] size the part inside the
            // section, [2],[3] the part on the plate face, and [4],[5] the outermost part.
            // GetBoltProp is called once per index with the same argument.
            float boltSize = (float)Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[0] * Sc;
            float boltSize1 = (float)Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[1] * Sc;

            float boltSize_2 = (float)Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[2] * Sc;
            float boltSize1_2 = (float)Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[3] * Sc;

            float boltSize_3 = (float)Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[4] * Sc;
            float boltSize1_3 = (float)Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[5] * Sc;


            // Fe1 is reduced by half the overhang, so x1 + Fe1 measures from the plate's left edge
            // at x1 - w/2 as drawn by DrawPlatesOnISection. Example: Fe1 = 40 and w = 40 put the
            // bolt centre at x1 + 20.
            Fe1 = Fe1 - (b1 - b) * 0.5f;//چپ شدن
            // x0 and y0 hold the anchor because both loops reset x1 from x0 on each pass.
            float x0 = x1;
            float y0 = y1;
            //--------------------------------------
            for (int i = 0; i < 2; i++)
            {
                // Two bolts per flange, the second Fa1 to the right of the first. The loop count
                // is fixed at 2.
                x1 = x0 + i * Fa1;

                //***** squre *****
                PointF p1 = new PointF(x1 + Fe1 + 0.5f * boltSize, y1 + t + t2);
                PointF p2 = new PointF(x1 + Fe1 + 0.5f * boltSize, y1 + t + t2 + boltSize1);
                PointF p3 = new PointF(x1 + Fe1 - 0.5f * boltSize, y1 + t + t2 + boltSize1);
                PointF p4 = new PointF(x1 + Fe1 - 0.5f * boltSize, y1 + t + t2);
                g.DrawLines(p, new PointF[] { p1, p2, p3, p4 });
                // The two lines at ±boltSize/4 inside the inner rectangle are drawn from the same
                // top edge to the same bottom edge.
                p1 = new PointF(x1 + Fe1 + 0.25f * boltSize, y1 + t + t2);
                p2 = new PointF(x1 + Fe1 + 0.25f * boltSize, y1 + t + t2 + boltSize1);
                g.DrawLines(p, new PointF[] { p1, p2 });
                p1 = new PointF(x1 + Fe1 - 0.25f * boltSize, y1 + t + t2);
                p2 = new PointF(x1 + Fe1 - 0.25f * boltSize, y1 + t + t2 + boltSize1);
                g.DrawLines(p, new PointF[] { p1, p2 });
                //***** squre *****
                p1 = new PointF(x1 + Fe1 - 0.5f * boltSize_2, y1 - t1);
                p2 = new PointF(x1 + Fe1 - 0.5f * boltSize_2, y1 - t1 - boltSize1_2);
                p3 = new PointF(x1 + Fe1 + 0.5f * boltSize_2, y1 - t1 - boltSize1_2);
                p4 = new PointF(x1 + Fe1 + 0.5f * boltSize_2, y1 - t1);
                g.DrawLines(p, new PointF[] { p1, p2, p3, p4 });


                // The outermost part stacks boltSize1_3 higher on top of that, again boltSize
                // wide, with quarter-width lines inside.
                p1 = new PointF(x1 + Fe1 - 0.5f * boltSize, y1 - t1 - boltSize1_2);
                p2 = new PointF(x1 + Fe1 - 0.5f * boltSize, y1 - t1 - boltSize1_3 - boltSize1_2);
                p3 = new PointF(x1 + Fe1 + 0.5f * boltSize, y1 - t1 - boltSize1_3 - boltSize1_2);
                p4 = new PointF(x1 + Fe1 + 0.5f * boltSize, y1 - t1 - boltSize1_2);
                g.DrawLines(p, new PointF[] { p1, p2, p3, p4 });


                p1 = new PointF(x1 + Fe1 - 0.25f * boltSize, y1 - t1 - boltSize1_2);
                p2 = new PointF(x1 + Fe1 - 0.25f * boltSize, y1 - t1 - boltSize1_3 - boltSize1_2);
                g.DrawLines(p, new PointF[] { p1, p2 });

                p1 = new PointF(x1 + Fe1 + 0.25f * boltSize, y1 - t1 - boltSize1_2);
                p2 = new PointF(x1 + Fe1 + 0.25f * boltSize, y1 - t1 - boltSize1_3 - boltSize1_2);
                g.DrawLines(p, new PointF[] { p1, p2 });

                // A 3·Sc cap, half of boltSize wide, closes off the end of the outermost part.
                p1 = new PointF(x1 + Fe1 + 0.25f * boltSize, y1 - t1 - boltSize1_2 - boltSize1_3);
                p2 = new PointF(x1 + Fe1 + 0.25f * boltSize, y1 - t1 - boltSize1_2 - boltSize1_3 - 3 * Sc);
                p3 = new PointF(x1 + Fe1 - 0.25f * boltSize, y1 - t1 - boltSize1_2 - boltSize1_3 - 3 * Sc);
                p4 = new PointF(x1 + Fe1 - 0.25f * boltSize, y1 - t1 - boltSize1_2 - boltSize1_3);
                g.DrawLines(p, new PointF[] { p1, p2, p3, p4 });
            }
            //--------------------------------------
            y1 = y1 + t + h;
            for (int i = 0; i < 2; i++)
            {
                x1 = x0 + i * Fa1;
                //***** squre *****
                PointF p1 = new PointF(x1 + Fe1 + 0.5f * boltSize, y1 - t2);
                PointF p2 = new PointF(x1 + Fe1 + 0.5f * boltSize, y1 - t2 - boltSize1);
                PointF p3 = new PointF(x1 + Fe1 - 0.5f * boltSize, y1 - t2 - boltSize1);
                PointF p4 = new PointF(x1 + Fe1 - 0.5f * boltSize, y1 - t2);
                g.DrawLines(p, new PointF[] { p1, p2, p3, p4 });
                p1 = new PointF(x1 + Fe1 + 0.25f * boltSize, y1 - t2);
                p2 = new PointF(x1 + Fe1 + 0.25f * boltSize, y1 - t2 - boltSize1);
                g.DrawLines(p, new PointF[] { p1, p2 });
                p1 = new PointF(x1 + Fe1 - 0.25f * boltSize, y1 - t2);
                p2 = new PointF(x1 + Fe1 - 0.25f * boltSize, y1 - t2 - boltSize1);
                g.DrawLines(p, new PointF[] { p1, p2 });

                //***** squre *****

                p1 = new PointF(x1 + Fe1 + 0.5f * boltSize_2, y1 + t + t1);
                p2 = new PointF(x1 + Fe1 + 0.5f * boltSize_2, y1 + t + t1 + boltSize1_2);
                p3 = new PointF(x1 + Fe1 - 0.5f * boltSize_2, y1 + t + t1 + boltSize1_2);
                p4 = new PointF(x1 + Fe1 - 0.5f * boltSize_2, y1 + t + t1);
                g.DrawLines(p, new PointF[] { p1, p2, p3, p4 });


                // Below the bottom plate the outermost part uses the boltSize_3 width, while the
                // top side uses boltSize. Both use the boltSize1_3 height.
                p1 = new PointF(x1 + Fe1 + 0.5f * boltSize_3, y1 + t + t1 + boltSize1_2);
                p2 = new PointF(x1 + Fe1 + 0.5f * boltSize_3, y1 + t + t1 + boltSize1_2 + boltSize1_3);
                p3 = new PointF(x1 + Fe1 - 0.5f * boltSize_3, y1 + t + t1 + boltSize1_2 + boltSize1_3);
                p4 = new PointF(x1 + Fe1 - 0.5f * boltSize_3, y1 + t + t1 + boltSize1_2);
                g.DrawLines(p, new PointF[] { p1, p2, p3, p4 });

                p1 = new PointF(x1 + Fe1 + 0.25f * boltSize_3, y1 + t + t1 + boltSize1_2);
                p2 = new PointF(x1 + Fe1 + 0.25f * boltSize_3, y1 + t + t1 + boltSize1_2 + boltSize1_3);
                g.DrawLines(p, new PointF[] { p1, p2, p3, p4 });

                p1 = new PointF(x1 + Fe1 - 0.25f * boltSize_3, y1 + t + t1 + boltSize1_2);
                p2 = new PointF(x1 + Fe1 - 0.25f * boltSize_3, y1 + t + t1 + boltSize1_2 + boltSize1_3);
                g.DrawLines(p, new PointF[] { p1, p2, p3, p4 });

                // The bottom 3·Sc cap is half of boltSize_3 wide and extends downward from the end
                // of the outermost part.
                p1 = new PointF(x1 + Fe1 + 0.25f * boltSize_3, y1 + t + t1 + boltSize1_2 + boltSize1_3);
                p2 = new PointF(x1 + Fe1 + 0.25f * boltSize_3, y1 + t + t1 + boltSize1_2 + boltSize1_3 + 3 * Sc);
                p3 = new PointF(x1 + Fe1 - 0.25f * boltSize_3, y1 + t + t1 + boltSize1_2 + boltSize1_3 + 3 * Sc);
                p4 = new PointF(x1 + Fe1 - 0.25f * boltSize_3, y1 + t + t1 + boltSize1_2 + boltSize1_3);
                g.DrawLines(p, new PointF[] { p1, p2, p3, p4 });
            }
        }
    }
}
