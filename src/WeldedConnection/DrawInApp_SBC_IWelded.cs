/*
 * Draws a welded I-beam joint with GDI+ in two views, both built from one SBConIWelded object. The
 * first view is a cross-section with the added plates and dimension lines. The second view, the
 * "drawings 2" group, is a side elevation in which the plates bridge a gap between two beam ends.
 * Every method takes the same scale Sc and origin x1, y1, multiplies each model size by Sc, and
 * rebuilds the layout from the top-left corner of the upper flange, with y growing downward, so
 * that separately called pieces line up. Each method draws on e.Graphics and ignores the Graphics
 * argument.
 */
using ConnectionDesign.WeldedConnection;
using System;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using System.Drawing.Drawing2D;

namespace ConnectionDesign.WeldedConnection
{
    /// <summary>
    /// Stateless helpers: every call recomputes its geometry from SBCIWelded, so the methods can be
    /// called in any combination on the same origin.
    /// </summary>
    public static class DrawInApp_SBC_IWelded    
    {

        /// <summary>
        /// Outlines the bare cross-section: the top flange as a b by t rectangle starting at (x1,
        /// y1), two web faces, and a bottom flange of the same size. The total height is t + h + t;
        /// for example, t = 20, h = 400 and Sc = 0.5 give 220 pixels.
        /// </summary>
        public static void DrawISection(PaintEventArgs e, float Sc, float x1, float y1, SBConIWelded SBCIWelded, Graphics g)
        {
            // The passed g is replaced here, so only the paint event's surface is ever drawn on.
            g = e.Graphics;
            g.SmoothingMode = SmoothingMode.AntiAlias;
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
            // Light blue, 1 px, for the beam itself; the plates use orange and the dimensions use
            // grey.
            System.Drawing.Pen pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(166, 202, 219), 1);

            // Model sizes become pixels here; every later coordinate is already scaled, so Sc must
            // not be applied again.
            float b = (float)SBCIWelded.b * Sc;
            float t = (float)SBCIWelded.t * Sc;
            float s = (float)SBCIWelded.s * Sc;
            float h = (float)SBCIWelded.h * Sc;

            // Closed polyline: repeating point1 at the end draws the fourth edge of the flange
            // rectangle.
            PointF point1 = new PointF(x1, y1);
            PointF point2 = new PointF( x1 + b, y1);
            PointF point3 = new PointF( x1 + b, y1 + t);
            PointF point4 = new PointF( x1, y1 + t);
            g.DrawLines(pen_8, new PointF[] { point1, point2, point3, point4, point1 });

            // The web faces sit symmetrically about the flange centre, at b/2 - s/2 and b/2 + s/2.
            // For example, b = 200 and s = 10 put them 95 and 105 units from the left edge. They
            // run from the underside of the top flange down h.
            point1 = new PointF( x1 + (b * 0.5f - s * 0.5f), y1 + t);
            point2 = new PointF( x1 + (b * 0.5f - s * 0.5f), y1 + (t + h));
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            point1 = new PointF( x1 + (b * 0.5f + s * 0.5f), y1 + t);
            point2 = new PointF( x1 + (b * 0.5f + s * 0.5f), y1 + (t + h));
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            // The bottom flange starts where the web ends, at y1 + t + h, and is drawn as a closed
            // rectangle like the top one.
            point1 = new PointF( x1, y1 + (t + h));
            point2 = new PointF( x1 + b, y1 + (t + h));
            point3 = new PointF( x1 + b, y1 + (t + h + t));
            point4 = new PointF( x1, y1 + (t + h + t));
            g.DrawLines(pen_8, new PointF[] { point1, point2, point3, point4, point1 });

        }

        /// <summary>
        /// Draws the added plates around the same cross-section: a plate b1 wide and t1 thick above
        /// the top flange, a matching plate under the bottom flange, and a plate s1 thick and h1
        /// high against each web face, centred on the web height. The outlines are open polylines
        /// because the beam already draws the shared edge.
        /// </summary>
        public static void DrawPlatesOnISection(PaintEventArgs e, float Sc, float x1, float y1, SBConIWelded SBCIWelded, Graphics g)
        {
            g = e.Graphics;
            g.SmoothingMode = SmoothingMode.AntiAlias;
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
            System.Drawing.Pen pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(255, 170, 42), 1);

            float b = (float)SBCIWelded.b * Sc;
            float t = (float)SBCIWelded.t * Sc;
            float h = (float)SBCIWelded.h * Sc;
            float s = (float)SBCIWelded.s * Sc;

            float b1 = (float)SBCIWelded.b1 * Sc;
            float t1 = (float)SBCIWelded.t1 * Sc;
            float s1 = (float)SBCIWelded.s1 * Sc;
            float h1 = (float)SBCIWelded.h1 * Sc;

            // Half of this difference is how far each plate edge sticks out past the flange. For b
            // = 200 and b1 = 260 it is 60, so 30 on each side; when b1 < b it is negative and the
            // plate edges fall inside the flange.
            float B1_minus_B = b1 - b;
            float H_minus_h = h - h1;
            
            // верхний фигурный лист

            PointF point1 = new PointF( x1, y1);
            // The path starts at the flange's left corner, steps out to the plate edge, rises t1
            // (up is negative y), crosses b1, and comes back down.
            PointF point2 = new PointF( x1 - B1_minus_B * 0.5f, y1);
            PointF point3 = new PointF( x1 - B1_minus_B * 0.5f, y1 - t1);
            PointF point4 = new PointF( x1 - B1_minus_B * 0.5f + b1, y1 - t1);
            PointF point5 = new PointF( x1 - B1_minus_B * 0.5f + b1, y1);
            // x1 - d/2 + b1 - d/2 equals x1 + b, so the path ends on the flange's right corner and
            // the flange top stays the plate's lower edge.
            PointF point6 = new PointF( x1 - B1_minus_B * 0.5f + b1 - B1_minus_B * 0.5f, y1);
            g.DrawLines(pen_8, new PointF[] { point1, point2, point3, point4, point5, point6});

            // нижний фигурный лист

            point1 = new PointF( x1, y1 + t + h + t);
            point2 = new PointF( x1 - B1_minus_B * 0.5f, y1 + t + h + t);
            point3 = new PointF( x1 - B1_minus_B * 0.5f, y1 + t + h + t + t1);
            // x1 + b + d/2 is the same x as x1 - d/2 + b1, the right edge of a b1-wide plate
            // centred on the flange; the path mirrors the top plate downward by t1.
            point4 = new PointF( x1 + b + B1_minus_B * 0.5f, y1 + t + h + t + t1);
            point5 = new PointF( x1 + b + B1_minus_B * 0.5f, y1 + t + h + t);
            point6 = new PointF( x1 + b, y1 + t + h + t);
            g.DrawLines(pen_8, new PointF[] { point1, point2, point3, point4, point5, point6 });

            // левый вертикальный лист

            point1 = new PointF( x1 + b * 0.5f - s * 0.5f, y1 + t + H_minus_h * 0.5f);
            // The web plate starts (h - h1)/2 below the flange underside, so it is centred in the
            // web height. For h = 400 and h1 = 300 it begins 50 below. It extends s1 outward from
            // the left web face.
            point2 = new PointF( x1 + b * 0.5f - s * 0.5f - s1, y1 + t + H_minus_h * 0.5f);
            point3 = new PointF( x1 + b * 0.5f - s * 0.5f - s1, y1 + t + H_minus_h * 0.5f + h1);
            point4 = new PointF( x1 + b * 0.5f - s * 0.5f, y1 + t + H_minus_h * 0.5f + h1);
            g.DrawLines(pen_8, new PointF[] { point1, point2, point3, point4 });

            // правый вертикальный лист

            point1 = new PointF( x1 + b * 0.5f + s * 0.5f, y1 + t + H_minus_h * 0.5f);
            point2 = new PointF( x1 + b * 0.5f + s * 0.5f + s1, y1 + t + H_minus_h * 0.5f);
            point3 = new PointF( x1 + b * 0.5f + s * 0.5f + s1, y1 + t + H_minus_h * 0.5f + h1);
            point4 = new PointF( x1 + b * 0.5f + s * 0.5f, y1 + t + H_minus_h * 0.5f + h1);
            g.DrawLines(pen_8, new PointF[] { point1, point2, point3, point4 });

        }

        /// <summary>
        /// Puts a vertical dimension chain to the left of the section: four short ticks at the top
        /// of the top flange, the underside of the top flange, the top of the bottom flange and the
        /// bottom of the bottom flange, one line joining them, and the t, h and t values written
        /// beside it.
        /// </summary>
        public static void DrawDimOnISection(PaintEventArgs e, float Sc, float x1, float y1, SBConIWelded SBCIWelded, Graphics g)
        {
                g = e.Graphics;
                g.SmoothingMode = SmoothingMode.AntiAlias;
                g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
                System.Drawing.Pen pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(180, 180, 180), 2);

                // The web thickness s is not needed here because only vertical sizes are
                // dimensioned.
                float b = (float)SBCIWelded.b * Sc;
                float t = (float)SBCIWelded.t * Sc;
                float h = (float)SBCIWelded.h * Sc;
            
                float b1 = (float)SBCIWelded.b1 * Sc;
                float t1 = (float)SBCIWelded.t1 * Sc;
                float s1 = (float)SBCIWelded.s1 * Sc;
                float h1 = (float)SBCIWelded.h1 * Sc;

                float B1_minus_B = b1 - b;
                float H_minus_h = h - h1;
                
                // The chain is placed 30 * Sc left of whichever is wider. When the plates overhang
                // (b1 >= b), it also clears the overhang (b1 - b)/2; otherwise it is measured from
                // the flange edge. The two ifs are exclusive and together cover every value.
                if (B1_minus_B >= 0)
                    x1 = x1 - B1_minus_B * 0.5f - 30 * Sc;
                if (B1_minus_B < 0)
                    x1 = x1 - 30 * Sc;

                // Each tick is 10 * Sc wide, centred on the chain line, and drawn with the 2 px
                // pen.
                PointF point1 = new PointF( x1 - 5 * Sc, y1);
                PointF point2 = new PointF( x1 + 5 * Sc, y1);
                g.DrawLines(pen_8, new PointF[] { point1, point2 });

                point1 = new PointF( x1 - 5 * Sc, y1 + t);
                point2 = new PointF( x1 + 5 * Sc, y1 + t);
                g.DrawLines(pen_8, new PointF[] { point1, point2 });

                point1 = new PointF( x1 - 5 * Sc, y1 + t + h);
                point2 = new PointF( x1 + 5 * Sc, y1 + t + h);
                g.DrawLines(pen_8, new PointF[] { point1, point2 });

                point1 = new PointF( x1 - 5 * Sc, y1 + t + h + t);
                point2 = new PointF( x1 + 5 * Sc, y1 + t + h + t);
                g.DrawLines(pen_8, new PointF[] { point1, point2 });

                // The connecting line is thinner (1 px) than the ticks; the pen is replaced rather
                // than changed.
                pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(180, 180, 180), 1);
                point1 = new PointF( x1, y1);
                point2 = new PointF( x1, y1 + t + h + t);
                g.DrawLines(pen_8, new PointF[] { point1, point2 });

                // The font size scales with Sc, so the labels shrink and grow with the drawing.
                System.Drawing.Font drawFont = new System.Drawing.Font("Arial", 12 * Sc);
                System.Drawing.Brush solidBrush = new System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(180, 180, 180));

                // Labels show the unscaled model values and are set 30 * Sc left of the chain. The
                // text's top-left corner sits on the given point.
                point1 = new PointF( x1 - 30 * Sc, y1);
                g.DrawString(SBCIWelded.t.ToString(), drawFont, solidBrush, point1);

                // The h label is placed halfway down the web so that it reads against the middle
                // of that span.
                point1 = new PointF( x1 - 30 * Sc, y1 + t + h * 0.5f);
                g.DrawString(SBCIWelded.h.ToString(), drawFont, solidBrush, point1);

                point1 = new PointF( x1 - 30 * Sc, y1 + t + h);
                g.DrawString(SBCIWelded.t.ToString(), drawFont, solidBrush, point1);


            }


        /// <summary>
        /// A second vertical chain, 75 * Sc out so it clears the first one at 30 * Sc. It measures
        /// the top plate thickness t1, the full beam depth and the bottom plate thickness t1, with
        /// ticks at y1 - t1, y1, the bottom of the beam and t1 below that.
        /// </summary>
        public static void DrawVerDimOnTopAndBotPlate(PaintEventArgs e, float Sc, float x1, float y1, SBConIWelded SBCIWelded, Graphics g)
        {
            g = e.Graphics;
            g.SmoothingMode = SmoothingMode.AntiAlias;
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
            System.Drawing.Pen pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(180, 180, 180), 2);

            float b = (float)SBCIWelded.b * Sc;
            float t = (float)SBCIWelded.t * Sc;
            float h = (float)SBCIWelded.h * Sc;
            
            float b1 = (float)SBCIWelded.b1 * Sc;
            float t1 = (float)SBCIWelded.t1 * Sc;
            float s1 = (float)SBCIWelded.s1 * Sc;
            float h1 = (float)SBCIWelded.h1 * Sc;

            float B1_minus_B = b1 - b;
            float H_minus_h = h - h1;
            
            // The same overhang rule as the inner chain applies, so the two chains stay 45 * Sc
            // apart whatever b1 is.
            if (B1_minus_B >= 0)
                x1 = x1 - B1_minus_B * 0.5f - 75 * Sc;
            if (B1_minus_B < 0)
                x1 = x1 - 75 * Sc;

            // y1 - t1 is the top surface of the upper plate, because plates grow upward from the
            // flange.
            PointF point1 = new PointF( x1 - 5 * Sc, y1 - t1);
            PointF point2 = new PointF( x1 + 5 * Sc, y1 - t1);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            point1 = new PointF( x1 - 5 * Sc, y1);
            point2 = new PointF( x1 + 5 * Sc, y1);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            point1 = new PointF( x1 - 5 * Sc, y1 + t + h + t);
            point2 = new PointF( x1 + 5 * Sc, y1 + t + h + t);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            point1 = new PointF( x1 - 5 * Sc, y1 + t + h + t + t1);
            point2 = new PointF( x1 + 5 * Sc, y1 + t + h + t + t1);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(180, 180, 180), 1);
            point1 = new PointF( x1, y1 - t1);
            point2 = new PointF( x1, y1 + t + h + t + t1);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            System.Drawing.Font drawFont = new System.Drawing.Font("Arial", 12 * Sc);
            System.Drawing.Brush solidBrush = new System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(180, 180, 180));

            point1 = new PointF( x1 - 30 * Sc, y1 - t1);
            g.DrawString(SBCIWelded.t1.ToString(), drawFont, solidBrush, point1);

            point1 = new PointF( x1 - 30 * Sc, y1 + t + h * 0.5f);
            // The middle label is the overall beam depth h + 2t. For example, h = 400 and t = 20
            // give 440.
            g.DrawString((SBCIWelded.h + 2 * SBCIWelded.t).ToString(), drawFont, solidBrush, point1);

            point1 = new PointF( x1 - 30 * Sc, y1 + t + h + t);
            g.DrawString(SBCIWelded.t1.ToString(), drawFont, solidBrush, point1);
        }


        public static void DrawHorDimOnTopAndBotPlate(PaintEventArgs e, float Sc, float x1, float y1, SBConIWelded SBCIWelded, Graphics g)
        {
            g = e.Graphics;
            g.SmoothingMode = SmoothingMode.AntiAlias;
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
            System.Drawing.Pen pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(180, 180, 180), 2);
            
            float b = (float)SBCIWelded.b * Sc;
            float t = (float)SBCIWelded.t * Sc;
            float h = (float)SBCIWelded.h * Sc;

            float b1 = (float)SBCIWelded.b1 * Sc;
            float t1 = (float)SBCIWelded.t1 * Sc;
            float s1 = (float)SBCIWelded.s1 * Sc;
            float h1 = (float)SBCIWelded.h1 * Sc;

            float B1_minus_B = b1 - b;
            float H_minus_h = h - h1;

            float pom = x1;
            // Both branches make the same change: x1 moves to x1 - (b1 - b)/2, the left end of the
            // plate, which lies inside the flange when b1 < b. The original x1 (the flange's left
            // edge) is then x1 + d/2.
            if (B1_minus_B >= 0)
                x1 = x1 - B1_minus_B * 0.5f;
            if (B1_minus_B < 0)
                x1 = x1 - B1_minus_B * 0.5f;

            PointF point1 = new PointF( x1, y1 + t + h + t + t1 + 50 * Sc + 5 * Sc);
            PointF point2 = new PointF( x1, y1 + t + h + t + t1 + 50 * Sc - 5 * Sc);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            // The second and third ticks mark the flange edges; the fourth, at x1 + b + d, is the
            // plate's right end, x1 + b1.
            point1 = new PointF( x1 + B1_minus_B * 0.5f, y1 + t + h + t + t1 + 50 * Sc + 5 * Sc);
            point2 = new PointF( x1 + B1_minus_B * 0.5f, y1 + t + h + t + t1 + 50 * Sc - 5 * Sc);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            point1 = new PointF( x1 + B1_minus_B * 0.5f + b, y1 + t + h + t + t1 + 50 * Sc + 5 * Sc);
            point2 = new PointF( x1 + B1_minus_B * 0.5f + b, y1 + t + h + t + t1 + 50 * Sc - 5 * Sc);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            // The ticks sit 5 * Sc above and below the line, which lies at bottom of beam + t1 +
            // 50 * Sc.
            point1 = new PointF( x1 + b + B1_minus_B, y1 + t + h + t + t1 + 50 * Sc + 5 * Sc);
            point2 = new PointF( x1 + b + B1_minus_B, y1 + t + h + t + t1 + 50 * Sc - 5 * Sc);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });


            pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(180, 180, 180), 1);

            // With overhanging plates, the line runs across the full plate width b1, from the
            // plate's left to its right end.
            if (B1_minus_B >= 0f)
            {
                point1 = new PointF( x1, y1 + t + h + t + t1 + 50 * Sc);
                point2 = new PointF( x1 + b + B1_minus_B, y1 + t + h + t + t1 + 50 * Sc);
                g.DrawLines(pen_8, new PointF[] { point1, point2 });
            }

            if (B1_minus_B < 0f)
            {
                // With a narrower plate, the endpoints work out to the original x1 and the
                // original x1 + b. For example, b = 200 and b1 = 160 give d = -40, and the line
                // starts 20 left of the shifted x1, at the flange edge.
                point1 = new PointF( x1 + B1_minus_B * 0.5f, y1 + t + h + t + t1 + 50 * Sc);
                point2 = new PointF( x1 + b1 - B1_minus_B * 0.5f, y1 + t + h + t + t1 + 50 * Sc);
                g.DrawLines(pen_8, new PointF[] { point1, point2 });
            }

            System.Drawing.Font drawFont = new System.Drawing.Font("Arial", 12  * Sc);
            System.Drawing.Brush solidBrush = new System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(180, 180, 180));

            if (B1_minus_B >= 0)
            {
                // The overhang labels divide by Sc to get model units back, so the text is (b1 -
                // b)/2 as a float. For b = 200 and b1 = 260 it shows 30. Each label is centred
                // over its overhang, which is d/4 in from the plate end, and nudged 6 * Sc left
                // for the text width.
                point1 = new PointF( x1 + B1_minus_B * 0.25f - 6 * Sc, y1 + t + h + t + t1 + 50 * Sc  + 5 * Sc);
                g.DrawString((B1_minus_B * 0.5f / Sc).ToString(), drawFont, solidBrush, point1);

                point1 = new PointF( x1 + b1 - B1_minus_B * 0.25f - 6 * Sc, y1 + t + h + t + t1 + 50 * Sc  + 5 * Sc);
                g.DrawString((B1_minus_B * 0.5f / Sc).ToString(), drawFont, solidBrush, point1);

                point1 = new PointF( x1 + b1 * 0.5f - 12 * Sc, y1 + t + h + t + t1 + 50 * Sc);
                // The flange width b is written at the plate's centre, x1 + b1/2, pulled 12 * Sc
                // left.
                g.DrawString(SBCIWelded.b.ToString(), drawFont, solidBrush, point1);
            }
            if (B1_minus_B < 0)
            {
                // Here only the b1 value is written, centred on the section, and no overhang
                // labels are drawn.
                point1 = new PointF( x1 + b1 * 0.5f - 12 * Sc, y1 + t + h + t + t1 + 50 * Sc);
                g.DrawString(SBCIWelded.b1.ToString(), drawFont, solidBrush, point1);


            }
        }

        /// <summary>
        /// A vertical dimension for the web plate height, just right of the section, with ticks at
        /// its top and bottom and the value h1 written beside it.
        /// </summary>
        public static void DrawVerDimOnWebtPlate(PaintEventArgs e, float Sc, float x1, float y1, SBConIWelded SBCIWelded, Graphics g)
        {
            g = e.Graphics;
            g.SmoothingMode = SmoothingMode.AntiAlias;
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
            System.Drawing.Pen pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(180, 180, 180), 2);

            float b = (float)SBCIWelded.b * Sc;
            float t = (float)SBCIWelded.t * Sc;
            float h = (float)SBCIWelded.h * Sc;

            float b1 = (float)SBCIWelded.b1 * Sc;
            float t1 = (float)SBCIWelded.t1 * Sc;
            float s1 = (float)SBCIWelded.s1 * Sc;
            float h1 = (float)SBCIWelded.h1 * Sc;

            // The line is placed 10 * Sc right of the flange's right edge; plate overhang is not
            // taken into account.
            x1 = x1 + b + 10 * Sc;
            // y1 moves to the top of the web plate, which is centred in the web as in
            // DrawPlatesOnISection.
            y1 = y1 + t + (h - h1) / 2;

            System.Drawing.Font drawFont = new System.Drawing.Font("Arial", 12 * Sc);
            System.Drawing.Brush solidBrush = new System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(180, 180, 180));

            PointF point1 = new PointF( x1 + 5 * Sc, y1);
            PointF point2 = new PointF( x1 - 5 * Sc, y1);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            point1 = new PointF( x1 + 5 * Sc, y1 + h1);
            point2 = new PointF( x1 - 5 * Sc, y1 + h1);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(180, 180, 180), 1);

            point1 = new PointF( x1, y1);
            point2 = new PointF( x1, y1 + h1);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            point1 = new PointF( x1 + 15 * Sc, y1 + h1 / 2);
            // The label is h1 converted back to model units and written at mid-height, 15 * Sc
            // right of the line.
            g.DrawString((h1 / Sc).ToString(), drawFont, solidBrush, point1);
        }

        // для чертежей 2

        public static void DrawIsection2(PaintEventArgs e, float Sc, float x1, float y1, SBConIWelded SBCIWelded, Graphics g)
        {

            // Draws the side elevation: two beam ends meeting at x1 with a 10 * Sc gap between
            // them. Each end is drawn as flange lines running pom outward and vertical end lines,
            // and each far end has a jagged yellow cut line. The end lines leave a gap of height
            // h1 where the web plate lies.
            g = e.Graphics;
            g.SmoothingMode = SmoothingMode.AntiAlias;
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
            System.Drawing.Pen pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(166, 202, 219), 1);

            float b = (float)SBCIWelded.b * Sc;
            float t = (float)SBCIWelded.t * Sc;
            float h = (float)SBCIWelded.h * Sc;

            float b1 = (float)SBCIWelded.b1 * Sc;
            float t1 = (float)SBCIWelded.t1 * Sc;
            float s1 = (float)SBCIWelded.s1 * Sc;
            float h1 = (float)SBCIWelded.h1 * Sc;

            float Lf = (float)SBCIWelded.Lf * Sc;
            float Lw = (float)SBCIWelded.Lw * Sc;

            // The same shift is used by all four second-view methods, so their parts line up. It
            // places the joint to the right of the cross-section by the wider of b1 and b, plus 60
            // * Sc, plus 50 * Sc + Lf, plus 5 * Sc.
            x1 = x1 + Math.Max(b1, b) + 60 * Sc + (50 * Sc + Lf) + 5 * Sc;
            // Each beam end reaches Lf/2 + 50 * Sc from its end face, so it shows past the flange
            // plate, which covers only Lf/2 of it.
            float pom = 50 * Sc + Lf/2;

            // Выноска по горизонтали толщины верхнего пояса

            PointF point1 = new PointF( x1 - 5 * Sc, y1);
            PointF point2 = new PointF( x1 - 5 * Sc - pom, y1);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            point1 = new PointF( x1 - 5 * Sc, y1 + t);
            point2 = new PointF( x1 - 5 * Sc - pom, y1 + t);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            // Выноска по горизонтали высоты стенки             

            point1 = new PointF( x1 - 5 * Sc, y1 + t + h);
            point2 = new PointF( x1 - 5 * Sc - pom, y1 + t + h);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            point1 = new PointF( x1 - 5 * Sc, y1 + t + h + t);
            point2 = new PointF( x1 - 5 * Sc - pom, y1 + t + h + t);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            // Выноска по вертикали

            point1 = new PointF( x1 - 5 * Sc, y1);
            // The end face is broken between the top of the web plate and its bottom, (h - h1)/2
            // below the flange and h1 further down, so it stops where the plate would cover it.
            point2 = new PointF( x1 - 5 * Sc, y1 + t + (h - h1) * 0.5f);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            // The second segment ends at y1 + t + h + t, the bottom of the beam, because (h -
            // h1)/2 + h1 + (h - h1)/2 adds up to h.
            point1 = new PointF( x1 - 5 * Sc, y1 + t + (h - h1) * 0.5f + h1);
            point2 = new PointF( x1 - 5 * Sc, y1 + t + (h - h1) * 0.5f + h1 + (h - h1) * 0.5f + t);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            // Выноска по горизонтали толщины верхнего пояса

            point1 = new PointF( x1 + 5 * Sc, y1);
            point2 = new PointF( x1 + 5 * Sc + pom, y1);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            point1 = new PointF( x1 + 5 * Sc, y1 + t);
            point2 = new PointF( x1 + 5 * Sc + pom, y1 + t);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            // Выноска по горизонтали высоты стенки             

            point1 = new PointF( x1 + 5 * Sc, y1 + t + h);
            point2 = new PointF( x1 + 5 * Sc + pom, y1 + t + h);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            point1 = new PointF( x1 + 5 * Sc, y1 + t + h + t);
            point2 = new PointF( x1 + 5 * Sc + pom, y1 + t + h + t);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            // Выноска по вертикали

            point1 = new PointF( x1 + 5 * Sc, y1);
            point2 = new PointF( x1 + 5 * Sc, y1 + t + (h - h1) * 0.5f);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            point1 = new PointF( x1 + 5 * Sc, y1 + t + (h - h1) * 0.5f + h1);
            point2 = new PointF( x1 + 5 * Sc, y1 + t + (h - h1) * 0.5f + h1 + (h - h1) * 0.5f + t);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            // The cut lines use a yellow 1 px pen.
            pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(255, 255, 0), 1);

            // Выноска Lw

            point1 = new PointF( x1 - 5 * Sc - pom, y1 - 5 * Sc);
            // The cut line starts 5 * Sc above the beam and runs down to 0.45h into the web.
            point2 = new PointF( x1 - 5 * Sc - pom, y1 + t + 0.45f * h);

            // The notch juts 10 * Sc outward at mid-web (0.5h) and returns at 0.55h, then the line
            // continues 5 * Sc past the bottom of the beam.
            PointF point3 = new PointF( x1 - 5 * Sc - pom - 10 * Sc, y1 + t + 0.45f * h + 0.05f * h);

            PointF point4 = new PointF( x1 - 5 * Sc - pom, y1 + t + 0.45f * h + 0.05f * h * 2);
            PointF point5 = new PointF( x1 - 5 * Sc - pom, y1 + t + h + t + 5 * Sc);
            g.DrawLines(pen_8, new PointF[] { point1, point2, point3, point4, point5 });

            // x1 moves to the right beam end, 5 * Sc + pom past the joint, and the mirrored notch
            // there points right.
            x1 = x1 + 5 * Sc + pom;
            // Выноска Lf

            point1 = new PointF( x1, y1 - 5 * Sc);
            point2 = new PointF( x1, y1 + t + 0.45f * h);

            point3 = new PointF( x1 + 10 * Sc, y1 + t + 0.45f * h + 0.05f * h);

            point4 = new PointF( x1, y1 + t + 0.45f * h + 0.05f * h * 2);
            point5 = new PointF( x1, y1 + t + h + t + 5 * Sc);
            g.DrawLines(pen_8, new PointF[] { point1, point2, point3, point4, point5 });
        }

        /// <summary>
        /// Draws the plates in the side elevation. The flange plates are Lf + 10 * Sc long, centred
        /// on the joint, t1 thick, above and below the beam. The web plate is Lw + 10 * Sc long and
        /// h1 high, centred in the web.
        /// </summary>
        public static void DrawPlatesOnISection2(PaintEventArgs e, float Sc, float x1, float y1, SBConIWelded SBCIWelded, Graphics g)
        {
            g = e.Graphics;
            g.SmoothingMode = SmoothingMode.AntiAlias;
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
            System.Drawing.Pen pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(255, 170, 42), 1);

            float b = (float)SBCIWelded.b * Sc;
            float t = (float)SBCIWelded.t * Sc;
            float h = (float)SBCIWelded.h * Sc;

            float b1 = (float)SBCIWelded.b1 * Sc;
            float t1 = (float)SBCIWelded.t1 * Sc;
            float s1 = (float)SBCIWelded.s1 * Sc;
            float h1 = (float)SBCIWelded.h1 * Sc;

            float Lf = (float)SBCIWelded.Lf * Sc;
            float Lw = (float)SBCIWelded.Lw * Sc;

            // верхний горизонтальный лист

            float Y = y1;
            // This must match the shift in DrawIsection2, or the plates will not sit over the
            // joint.
            x1 = x1 + Math.Max(b1, b) + 60 * Sc + (50 * Sc + Lf) + 5 * Sc;

            // Half the plate length on each side of the 10 * Sc gap, so the full plate covers Lf
            // plus the gap.
            float pom = Lf /2;

            PointF point1 = new PointF( x1 - 5 * Sc - pom, y1);
            PointF point2 = new PointF( x1 - 5 * Sc - pom, y1 - t1);
            PointF point3 = new PointF( x1 + 5 * Sc + pom, y1 - t1);
            PointF point4 = new PointF( x1 + 5 * Sc + pom, y1);
            g.DrawLines(pen_8, new PointF[] {point1, point2, point3, point4 });

            // The flange lines stop at the gap, so this short segment closes the plate's lower
            // edge across it.
            point1 = new PointF( x1 - 5 * Sc, y1);
            point2 = new PointF( x1 + 5 * Sc, y1);
            g.DrawLines(pen_8, new PointF[] { point1, point2});


            // нижний горизонтальный лист

            y1 = y1 + t + h + t;
            // y1 has moved to the bottom of the beam, so this plate is drawn downward by t1. Y
            // keeps the original top for the web plate.
            point1 = new PointF( x1 - 5 * Sc - pom, y1);
            point2 = new PointF( x1 - 5 * Sc - pom, y1 + t1);
            point3 = new PointF( x1 + 5 * Sc + pom, y1 + t1);
            point4 = new PointF( x1 + 5 * Sc + pom, y1);
            g.DrawLines(pen_8, new PointF[] { point1, point2, point3, point4 });

            point1 = new PointF( x1 - 5 * Sc, y1);
            point2 = new PointF( x1 + 5 * Sc, y1);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });


            // вертикальный лист

            y1 = Y;
            // pom is reused for the web plate, now Lw/2.
            pom = Lw / 2;

            point1 = new PointF( x1 - 5 * Sc - pom, y1 + t + (h - h1) * 0.5f);
            point2 = new PointF( x1 - 5 * Sc - pom, y1 + t + (h - h1) * 0.5f + h1);
            point3 = new PointF( x1 + 5 * Sc + pom, y1 + t + (h - h1) * 0.5f + h1);
            point4 = new PointF( x1 + 5 * Sc + pom, y1 + t + (h - h1) * 0.5f);
            // Closed with point1 so that all four edges show: the web plate sits on the web face
            // with no beam line forming any of its sides.
            g.DrawLines(pen_8, new PointF[] { point1, point2, point3, point4, point1 });

        }


        /// <summary>
        /// A horizontal dimension for the flange plate length, 30 * Sc above the top plate, with
        /// ticks at both plate ends.
        /// </summary>
        public static void DrawDimPlateOnFlange2(PaintEventArgs e, float Sc, float x1, float y1, SBConIWelded SBCIWelded, Graphics g)
        {
            g = e.Graphics;
            g.SmoothingMode = SmoothingMode.AntiAlias;
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
            System.Drawing.Pen pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(180, 180, 180), 2);

            float b = (float)SBCIWelded.b * Sc;
            float t = (float)SBCIWelded.t * Sc;
            float h = (float)SBCIWelded.h * Sc;
            
            float b1 = (float)SBCIWelded.b1 * Sc;
            float t1 = (float)SBCIWelded.t1 * Sc;
            float s1 = (float)SBCIWelded.s1 * Sc;
            float h1 = (float)SBCIWelded.h1 * Sc;

            float Lf = (float)SBCIWelded.Lf * Sc;
            float Lw = (float)SBCIWelded.Lw * Sc;

            // This is the same joint position as the other second-view methods, so the ticks fall
            // on the plate ends drawn by DrawPlatesOnISection2.
            x1 = x1 + Math.Max(b1, b) + 60 * Sc + (50 * Sc + Lf) + 5 * Sc;
            // The line sits t1 + 30 * Sc above the top of the beam, clear of the plate.
            y1 = y1 - t1 - 30 * Sc;

            PointF point1, point2, point3, point4, point5, point6, point7, point8;

            System.Drawing.Font font8 = new System.Drawing.Font("Arial", 12 * Sc);
            System.Drawing.Brush NoBrush5 = new System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(180, 180, 180));

            pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(180, 180, 180), 2);

            point1 = new PointF( x1 - 5 * Sc - Lf/2, y1 - 5 * Sc);
            point2 = new PointF( x1 - 5 * Sc - Lf/2, y1 + 5 * Sc);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            point1 = new PointF( x1 + 5 * Sc + Lf/2, y1 - 5 * Sc);
            point2 = new PointF( x1 + 5 * Sc + Lf/2, y1 + 5 * Sc);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(180, 180, 180), 1);

            point1 = new PointF( x1 - 5 * Sc - Lf/2, y1);
            point2 = new PointF( x1 + 5 * Sc + Lf/2, y1);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });


            // The length shown is Lf plus the 10 * Sc gap. After dividing by Sc it is Lf + 10 in
            // model units; for example, Lf = 200 shows 210.
            float pom = Lf + 10 * Sc;

            point1 = new PointF( x1, y1 - 20 * Sc);
            // The text starts at the joint centre line, 20 * Sc above the dimension line, so it
            // begins at the middle rather than being centred.
            g.DrawString((pom / Sc).ToString(), font8, NoBrush5, point1);


        }


        /// <summary>
        /// The same dimension as DrawDimPlateOnFlange2, but for the web plate length, drawn a
        /// further 30 * Sc higher so the two lines stack.
        /// </summary>
        public static void DrawDimPlateOnWeb2(PaintEventArgs e, float Sc, float x1, float y1, SBConIWelded SBCIWelded, Graphics g)
        {
            g = e.Graphics;
            g.SmoothingMode = SmoothingMode.AntiAlias;
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
            System.Drawing.Pen pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(180, 180, 180), 2);

            float b = (float)SBCIWelded.b * Sc;
            float t = (float)SBCIWelded.t * Sc;
            float h = (float)SBCIWelded.h * Sc;
            
            float b1 = (float)SBCIWelded.b1 * Sc;
            float t1 = (float)SBCIWelded.t1 * Sc;
            float s1 = (float)SBCIWelded.s1 * Sc;
            float h1 = (float)SBCIWelded.h1 * Sc;

            float Lf = (float)SBCIWelded.Lf * Sc;
            float Lw = (float)SBCIWelded.Lw * Sc;

            x1 = x1 + Math.Max(b1, b) + 60 * Sc + (50 * Sc + Lf) + 5 * Sc;
            // This is 60 * Sc above the top plate, 30 * Sc above the flange plate dimension.
            y1 = y1 - t1 - 30 * Sc - 30 * Sc;
            
            PointF point1, point2, point3, point4, point5, point6, point7, point8;

            System.Drawing.Font font8 = new System.Drawing.Font("Arial", 12 * Sc);
            System.Drawing.Brush NoBrush5 = new System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(180, 180, 180));

            pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(180, 180, 180), 2);

            point1 = new PointF( x1 - 5 * Sc - Lw/2, y1 - 5 * Sc);
            point2 = new PointF( x1 - 5 * Sc - Lw/2, y1 + 5 * Sc);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            point1 = new PointF( x1 + 5 * Sc + Lw/2, y1 - 5 * Sc);
            point2 = new PointF( x1 + 5 * Sc + Lw/2, y1 + 5 * Sc);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(180, 180, 180), 1);

            point1 = new PointF( x1 - 5 * Sc - Lw/2, y1);
            point2 = new PointF( x1 + 5 * Sc + Lw/2, y1);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            // As for the flange plate, the label is Lw + 10 in model units; for example, Lw = 150
            // shows 160.
            float pom = Lw + 10 * Sc;

            point1 = new PointF( x1, y1 - 20 * Sc);
            g.DrawString((pom / Sc).ToString(), font8, NoBrush5, point1);
        }

        
    }


}
