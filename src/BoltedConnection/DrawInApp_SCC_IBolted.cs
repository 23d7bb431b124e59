using ConnectionDesign.BoltedConnection.ColumnToColumn;
using System;
using System.Drawing;
using System.Windows.Forms;
using System.Drawing.Drawing2D;

namespace ConnectionDesign.BoltedConnection
{
    /// <summary>
    /// Draws the bolted column splice on the preview panel: section one's cross-section with its
    /// plates, bolts and dimensions, section two's cross-section to its right, and the elevation
    /// along the column below both. It draws the parts DrawInCad_SCC_IBolted draws for AutoCAD,
    /// with y growing downward. Every method gets the same x1, y1, the top-left corner of section
    /// one's top flange, and works out its own offsets, so the methods of one view must change
    /// together. The Graphics argument is replaced by e.Graphics.
    /// </summary>
    public static class DrawInApp_SCC_IBolted
    {
        /// <summary>
        /// Draws section one's outline: the top flange b_one by t_one with its top-left corner at
        /// x1, y1, the web s_one wide centred on it and h_one tall, and the bottom flange.
        /// </summary>
        public static void DrawISectionOne(PaintEventArgs e, float Sc, float x1, float y1, SCConIBolted SCCIBolted, Graphics g)
        {
            DrawISection(e.Graphics, x1, y1, (float)SCCIBolted.b_one * Sc, (float)SCCIBolted.t_one * Sc, (float)SCCIBolted.s_one * Sc, (float)SCCIBolted.h_one * Sc);
        }

        /// <summary>
        /// Draws an I-section's outline: the top flange b by t with its top-left corner at x1, y1, the
        /// web s wide centred on it and h tall, and the bottom flange.
        /// </summary>
        private static void DrawISection(Graphics g, float x1, float y1, float b, float t, float s, float h)
        {
            g.SmoothingMode = SmoothingMode.AntiAlias;
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
            System.Drawing.Pen pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(166, 202, 219), 1);

            PointF point1 = new PointF(x1, y1);
            PointF point2 = new PointF(x1 + b, y1);
            PointF point3 = new PointF(x1 + b, y1 + t);
            PointF point4 = new PointF(x1, y1 + t);
            g.DrawLines(pen_8, new PointF[] { point1, point2, point3, point4, point1 });

            point1 = new PointF(x1 + b * 0.5f - s * 0.5f, y1 + t);
            point2 = new PointF(x1 + b * 0.5f - s * 0.5f, y1 + t + h);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            point1 = new PointF(x1 + b * 0.5f + s * 0.5f, y1 + t);
            point2 = new PointF(x1 + b * 0.5f + s * 0.5f, y1 + t + h);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            point1 = new PointF(x1, y1 + t + h);
            point2 = new PointF(x1 + b, y1 + t + h);
            point3 = new PointF(x1 + b, y1 + t + h + t);
            point4 = new PointF(x1, y1 + t + h + t);
            g.DrawLines(pen_8, new PointF[] { point1, point2, point3, point4, point1 });
        }

        /// <summary>
        /// Draws section one's splice plates: the outer plates b1 by t1 on both flange faces,
        /// centred on the section, the web plates s1 by h1 on both web faces, centred in the web
        /// depth, and the four inner plates b2 by t2 under the flanges, from each flange edge
        /// inward.
        /// </summary>
        public static void DrawPlatesOnISectionOne(PaintEventArgs e, float Sc, float x1, float y1, SCConIBolted SCCIBolted, Graphics g)
        {
            DrawPlates(e.Graphics, Sc, x1, y1, SCCIBolted, (float)SCCIBolted.b_one * Sc, (float)SCCIBolted.t_one * Sc, (float)SCCIBolted.s_one * Sc, (float)SCCIBolted.h_one * Sc, 0, 0);
        }

        /// <summary>
        /// Draws the splice plates of a section b wide with flanges t thick, a web s thick and h
        /// tall: the outer plates dif_t off the flange faces, the web plates dif_s_by_two off the
        /// web faces and the inner plates under the flanges.
        /// </summary>
        private static void DrawPlates(Graphics g, float Sc, float x1, float y1, SCConIBolted SCCIBolted, float b, float t, float s, float h, float dif_t, float dif_s_by_two)
        {
            g.SmoothingMode = SmoothingMode.AntiAlias;
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
            System.Drawing.Pen pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(255, 170, 42), 1);

            float b1 = (float)SCCIBolted.b1 * Sc;
            float t1 = (float)SCCIBolted.t1 * Sc;
            float s1 = (float)SCCIBolted.s1 * Sc;
            float h1 = (float)SCCIBolted.h1 * Sc;
            float b2 = (float)SCCIBolted.b2 * Sc;
            float t2 = (float)SCCIBolted.t2 * Sc;

            // Positive when the outer plate is wider than the flange; half of it is the overhang
            // on each side.
            float B1_minus_B = b1 - b;

            // top outer plate, open along the flange face
            PointF point1 = new PointF(x1, y1 - dif_t);
            PointF point2 = new PointF(x1 - B1_minus_B * 0.5f, y1 - dif_t);
            PointF point3 = new PointF(x1 - B1_minus_B * 0.5f, y1 - dif_t - t1);
            PointF point4 = new PointF(x1 - B1_minus_B * 0.5f + b1, y1 - dif_t - t1);
            PointF point5 = new PointF(x1 - B1_minus_B * 0.5f + b1, y1 - dif_t);
            PointF point6 = new PointF(x1 + b, y1 - dif_t);
            g.DrawLines(pen_8, new PointF[] { point1, point2, point3, point4, point5, point6 });

            // bottom outer plate
            point1 = new PointF(x1, y1 + t + h + t + dif_t);
            point2 = new PointF(x1 - B1_minus_B * 0.5f, y1 + t + h + t + dif_t);
            point3 = new PointF(x1 - B1_minus_B * 0.5f, y1 + t + h + t + dif_t + t1);
            point4 = new PointF(x1 - B1_minus_B * 0.5f + b1, y1 + t + h + t + dif_t + t1);
            point5 = new PointF(x1 - B1_minus_B * 0.5f + b1, y1 + t + h + t + dif_t);
            point6 = new PointF(x1 + b, y1 + t + h + t + dif_t);
            g.DrawLines(pen_8, new PointF[] { point1, point2, point3, point4, point5, point6 });

            float y = y1 + t + (h - h1) * 0.5f;

            // left web plate
            point1 = new PointF(x1 + b * 0.5f - s * 0.5f - dif_s_by_two, y);
            point2 = new PointF(x1 + b * 0.5f - s * 0.5f - dif_s_by_two - s1, y);
            point3 = new PointF(x1 + b * 0.5f - s * 0.5f - dif_s_by_two - s1, y + h1);
            point4 = new PointF(x1 + b * 0.5f - s * 0.5f - dif_s_by_two, y + h1);
            g.DrawLines(pen_8, new PointF[] { point1, point2, point3, point4 });

            // right web plate
            point1 = new PointF(x1 + b * 0.5f + s * 0.5f + dif_s_by_two, y);
            point2 = new PointF(x1 + b * 0.5f + s * 0.5f + dif_s_by_two + s1, y);
            point3 = new PointF(x1 + b * 0.5f + s * 0.5f + dif_s_by_two + s1, y + h1);
            point4 = new PointF(x1 + b * 0.5f + s * 0.5f + dif_s_by_two, y + h1);
            g.DrawLines(pen_8, new PointF[] { point1, point2, point3, point4 });

            // inner plates, top left and top right, then bottom left and bottom right
            point1 = new PointF(x1, y1 + t);
            point2 = new PointF(x1, y1 + t + t2);
            point3 = new PointF(x1 + b2, y1 + t + t2);
            point4 = new PointF(x1 + b2, y1 + t);
            g.DrawLines(pen_8, new PointF[] { point1, point2, point3, point4 });

            point1 = new PointF(x1 + b, y1 + t);
            point2 = new PointF(x1 + b, y1 + t + t2);
            point3 = new PointF(x1 + b - b2, y1 + t + t2);
            point4 = new PointF(x1 + b - b2, y1 + t);
            g.DrawLines(pen_8, new PointF[] { point1, point2, point3, point4 });

            point1 = new PointF(x1, y1 + t + h);
            point2 = new PointF(x1, y1 + t + h - t2);
            point3 = new PointF(x1 + b2, y1 + t + h - t2);
            point4 = new PointF(x1 + b2, y1 + t + h);
            g.DrawLines(pen_8, new PointF[] { point1, point2, point3, point4 });

            point1 = new PointF(x1 + b, y1 + t + h);
            point2 = new PointF(x1 + b, y1 + t + h - t2);
            point3 = new PointF(x1 + b - b2, y1 + t + h - t2);
            point4 = new PointF(x1 + b - b2, y1 + t + h);
            g.DrawLines(pen_8, new PointF[] { point1, point2, point3, point4 });
        }

        /// <summary>
        /// Draws section one's flange bolts. Half of FBoltN_Accross columns sit on each side of
        /// the web, the first Fe1 in from the outer plate's edge and the next ones Fa1 apart, in
        /// both flanges. Each bolt has its head under the inner plate, and the washer, nut and a
        /// 3-unit bolt end on the outer plate.
        /// </summary>
        public static void DrawBoltsOnFlangeISectionOne(PaintEventArgs e, float Sc, float x1, float y1, SCConIBolted SCCIBolted, Graphics g)
        {
            DrawBoltsOnFlange(e.Graphics, Sc, x1, y1, SCCIBolted, (float)SCCIBolted.b_one * Sc, (float)SCCIBolted.t_one * Sc, (float)SCCIBolted.h_one * Sc, 0);
        }

        /// <summary>
        /// Draws the flange bolts of a section b wide with flanges t thick and a web h tall, whose
        /// outer plates stand dif_t off the flange faces.
        /// </summary>
        private static void DrawBoltsOnFlange(Graphics g, float Sc, float x1, float y1, SCConIBolted SCCIBolted, float b, float t, float h, float dif_t)
        {
            g.SmoothingMode = SmoothingMode.AntiAlias;
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
            System.Drawing.Pen pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(76, 203, 76), 1);

            float b1 = (float)SCCIBolted.b1 * Sc;
            float t1 = (float)SCCIBolted.t1 * Sc;
            float t2 = (float)SCCIBolted.t2 * Sc;

            float Fe1 = (float)SCCIBolted.Fe1 * Sc;
            float Fa1 = (float)SCCIBolted.Fa1 * Sc;

            // The count is halved as a float, so an odd count draws the whole columns below half.
            float F_n_Accross = (float)SCCIBolted.FBoltN_Accross;

            // yIn is the inner plate face the head sits on and yOut the outer plate face; dir
            // points away from the section, up for the top flange and down for the bottom one.
            float[] yIn = { y1 + t + t2, y1 + t + h - t2 };
            float[] yOut = { y1 - dif_t - t1, y1 + t + h + t + dif_t + t1 };
            float[] dir = { -1, 1 };

            for (int i = 1; i <= F_n_Accross / 2f; i++)
            {
                // The column on the left of the web, and its mirror image about the section's
                // centre line x1 + b/2.
                float xb = x1 + Fe1 - (b1 - b) * 0.5f + (i - 1) * Fa1;
                float[] xs = { xb, x1 + b - (xb - x1) };
                foreach (float x in xs)
                {
                    for (int k = 0; k < 2; k++)
                        DrawFlangeBolt(g, pen_8, Sc, SCCIBolted, x, yIn[k], yOut[k], dir[k]);
                }
            }
        }

        /// <summary>
        /// Draws one flange bolt seen from the side at x: the head on the inner plate face yIn,
        /// and the washer, nut and a 3-unit bolt end on the outer plate face yOut; dir points away
        /// from the section, -1 up for the top flange and 1 down for the bottom one.
        /// </summary>
        private static void DrawFlangeBolt(Graphics g, System.Drawing.Pen pen_8, float Sc, SCConIBolted SCCIBolted, float x, float yIn, float yOut, float dir)
        {
            // The six sizes in the order Bolt.GetBoltProp returns them, named as in
            // DrawInCad_SCC_IBolted.
            float FlangeDia = (float)Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[0] * Sc;
            float FlangeHeadTk = (float)Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[1] * Sc;
            float FlangeWd = (float)Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[2] * Sc;
            float FlangeNutTk = (float)Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[3] * Sc;
            float FlangeHeadWd = (float)Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[4] * Sc;
            float FlangeLength = (float)Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[5] * Sc;

            // head
            PointF point1 = new PointF(x - FlangeDia * 0.5f, yIn);
            PointF point2 = new PointF(x - FlangeDia * 0.5f, yIn - dir * FlangeHeadTk);
            PointF point3 = new PointF(x + FlangeDia * 0.5f, yIn - dir * FlangeHeadTk);
            PointF point4 = new PointF(x + FlangeDia * 0.5f, yIn);
            g.DrawLines(pen_8, new PointF[] { point1, point2, point3, point4 });
            point1 = new PointF(x - FlangeDia * 0.25f, yIn);
            point2 = new PointF(x - FlangeDia * 0.25f, yIn - dir * FlangeHeadTk);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });
            point1 = new PointF(x + FlangeDia * 0.25f, yIn);
            point2 = new PointF(x + FlangeDia * 0.25f, yIn - dir * FlangeHeadTk);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            // washer
            point1 = new PointF(x - FlangeWd * 0.5f, yOut);
            point2 = new PointF(x - FlangeWd * 0.5f, yOut + dir * FlangeNutTk);
            point3 = new PointF(x + FlangeWd * 0.5f, yOut + dir * FlangeNutTk);
            point4 = new PointF(x + FlangeWd * 0.5f, yOut);
            g.DrawLines(pen_8, new PointF[] { point1, point2, point3, point4 });

            // nut
            point1 = new PointF(x - FlangeHeadWd * 0.5f, yOut + dir * FlangeNutTk);
            point2 = new PointF(x - FlangeHeadWd * 0.5f, yOut + dir * (FlangeNutTk + FlangeLength));
            point3 = new PointF(x + FlangeHeadWd * 0.5f, yOut + dir * (FlangeNutTk + FlangeLength));
            point4 = new PointF(x + FlangeHeadWd * 0.5f, yOut + dir * FlangeNutTk);
            g.DrawLines(pen_8, new PointF[] { point1, point2, point3, point4 });
            point1 = new PointF(x - FlangeHeadWd * 0.25f, yOut + dir * FlangeNutTk);
            point2 = new PointF(x - FlangeHeadWd * 0.25f, yOut + dir * (FlangeNutTk + FlangeLength));
            g.DrawLines(pen_8, new PointF[] { point1, point2 });
            point1 = new PointF(x + FlangeHeadWd * 0.25f, yOut + dir * FlangeNutTk);
            point2 = new PointF(x + FlangeHeadWd * 0.25f, yOut + dir * (FlangeNutTk + FlangeLength));
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            // bolt end
            point1 = new PointF(x - FlangeHeadWd * 0.25f, yOut + dir * (FlangeNutTk + FlangeLength));
            point2 = new PointF(x - FlangeHeadWd * 0.25f, yOut + dir * (FlangeNutTk + FlangeLength + 3 * Sc));
            point3 = new PointF(x + FlangeHeadWd * 0.25f, yOut + dir * (FlangeNutTk + FlangeLength + 3 * Sc));
            point4 = new PointF(x + FlangeHeadWd * 0.25f, yOut + dir * (FlangeNutTk + FlangeLength));
            g.DrawLines(pen_8, new PointF[] { point1, point2, point3, point4 });
        }

        /// <summary>
        /// Draws section one's web bolts, one per row, WBoltN_Accross rows at pitch Wa1 starting
        /// We1 below the top of the web plates: the head on the left plate, and the washer, nut
        /// and a 3-unit bolt end on the right plate.
        /// </summary>
        public static void DrawBoltOnWebISectionOne(PaintEventArgs e, float Sc, float x1, float y1, SCConIBolted SCCIBolted, Graphics g)
        {
            DrawBoltOnWeb(e.Graphics, Sc, x1, y1, SCCIBolted, (float)SCCIBolted.b_one * Sc, (float)SCCIBolted.t_one * Sc, (float)SCCIBolted.h_one * Sc);
        }

        /// <summary>
        /// Draws the web bolts of a section b wide with flanges t thick and a web h tall, through web
        /// plates on both faces of a web s_one thick.
        /// </summary>
        private static void DrawBoltOnWeb(Graphics g, float Sc, float x1, float y1, SCConIBolted SCCIBolted, float b, float t, float h)
        {
            DrawBoltOnWeb(g, Sc, x1, y1, b, t, h, (float)SCCIBolted.s_one * Sc, (float)SCCIBolted.s1 * Sc, (float)SCCIBolted.h1 * Sc, (float)SCCIBolted.We1 * Sc, (float)SCCIBolted.Wa1 * Sc, (float)SCCIBolted.WBoltN_Accross, SCCIBolted.WebBoltDia);
        }

        /// <summary>
        /// Draws W_n_Accross web bolts, at pitch Wa1 from We1 below the top of web plates s1 thick
        /// and h1 tall on both faces of a web s thick, in a section b wide with flanges t thick and
        /// a web h tall. The bolted beam splice's cross-section draws its web bolts with it too.
        /// </summary>
        internal static void DrawBoltOnWeb(Graphics g, float Sc, float x1, float y1, float b, float t, float h, float s, float s1, float h1, float We1, float Wa1, float W_n_Accross, BoltDia WebBoltDia)
        {
            g.SmoothingMode = SmoothingMode.AntiAlias;
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
            System.Drawing.Pen pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(76, 203, 76), 1);

            float WebDia = (float)Bolt.GetBoltProp(WebBoltDia)[0] * Sc;
            float WebHeadTk = (float)Bolt.GetBoltProp(WebBoltDia)[1] * Sc;
            float WebWd = (float)Bolt.GetBoltProp(WebBoltDia)[2] * Sc;
            float WebNutTk = (float)Bolt.GetBoltProp(WebBoltDia)[3] * Sc;
            float WebHeadWd = (float)Bolt.GetBoltProp(WebBoltDia)[4] * Sc;
            float WebLength = (float)Bolt.GetBoltProp(WebBoltDia)[5] * Sc;

            // The outer faces of the left and right web plates, and the top of the web plates.
            float xl = x1 + b * 0.5f - s * 0.5f - s1;
            float xr = x1 + b * 0.5f + s * 0.5f + s1;
            y1 = y1 + t + (h - h1) * 0.5f;

            for (int i = 1; i <= W_n_Accross; i++)
            {
                float y = y1 + We1 + (i - 1) * Wa1;

                // head
                PointF point1 = new PointF(xl, y - WebDia * 0.5f);
                PointF point2 = new PointF(xl - WebHeadTk, y - WebDia * 0.5f);
                PointF point3 = new PointF(xl - WebHeadTk, y + WebDia * 0.5f);
                PointF point4 = new PointF(xl, y + WebDia * 0.5f);
                g.DrawLines(pen_8, new PointF[] { point1, point2, point3, point4 });
                point1 = new PointF(xl, y - WebDia * 0.25f);
                point2 = new PointF(xl - WebHeadTk, y - WebDia * 0.25f);
                g.DrawLines(pen_8, new PointF[] { point1, point2 });
                point1 = new PointF(xl, y + WebDia * 0.25f);
                point2 = new PointF(xl - WebHeadTk, y + WebDia * 0.25f);
                g.DrawLines(pen_8, new PointF[] { point1, point2 });

                // washer
                point1 = new PointF(xr, y - WebWd * 0.5f);
                point2 = new PointF(xr + WebNutTk, y - WebWd * 0.5f);
                point3 = new PointF(xr + WebNutTk, y + WebWd * 0.5f);
                point4 = new PointF(xr, y + WebWd * 0.5f);
                g.DrawLines(pen_8, new PointF[] { point1, point2, point3, point4 });

                // nut
                point1 = new PointF(xr + WebNutTk, y - WebHeadWd * 0.5f);
                point2 = new PointF(xr + WebNutTk + WebLength, y - WebHeadWd * 0.5f);
                point3 = new PointF(xr + WebNutTk + WebLength, y + WebHeadWd * 0.5f);
                point4 = new PointF(xr + WebNutTk, y + WebHeadWd * 0.5f);
                g.DrawLines(pen_8, new PointF[] { point1, point2, point3, point4 });
                point1 = new PointF(xr + WebNutTk, y - WebHeadWd * 0.25f);
                point2 = new PointF(xr + WebNutTk + WebLength, y - WebHeadWd * 0.25f);
                g.DrawLines(pen_8, new PointF[] { point1, point2 });
                point1 = new PointF(xr + WebNutTk, y + WebHeadWd * 0.25f);
                point2 = new PointF(xr + WebNutTk + WebLength, y + WebHeadWd * 0.25f);
                g.DrawLines(pen_8, new PointF[] { point1, point2 });

                // bolt end
                point1 = new PointF(xr + WebNutTk + WebLength, y - WebHeadWd * 0.25f);
                point2 = new PointF(xr + WebNutTk + WebLength + 3 * Sc, y - WebHeadWd * 0.25f);
                point3 = new PointF(xr + WebNutTk + WebLength + 3 * Sc, y + WebHeadWd * 0.25f);
                point4 = new PointF(xr + WebNutTk + WebLength, y + WebHeadWd * 0.25f);
                g.DrawLines(pen_8, new PointF[] { point1, point2, point3, point4 });
            }
        }

        /// <summary>
        /// Gives section two's x1, 200 units right of the wider of section one and its outer
        /// plate; every section-two method starts from it.
        /// </summary>
        private static float SectionTwoX(float Sc, float x1, SCConIBolted SCCIBolted)
        {
            return x1 + Math.Max((float)SCCIBolted.b1, (float)SCCIBolted.b_one) * Sc + 200 * Sc;
        }

        /// <summary>
        /// Draws section two's outline with its sizes, at SectionTwoX.
        /// </summary>
        public static void DrawISectionTwo(PaintEventArgs e, float Sc, float x1, float y1, SCConIBolted SCCIBolted, Graphics g)
        {
            DrawISection(e.Graphics, SectionTwoX(Sc, x1, SCCIBolted), y1, (float)SCCIBolted.b_two * Sc, (float)SCCIBolted.t_two * Sc, (float)SCCIBolted.s_two * Sc, (float)SCCIBolted.h_two * Sc);
        }

        /// <summary>
        /// Draws the splice plates on section two. The plates keep their places on section one,
        /// so where section two's flange is thinner the outer plates stand dif_t = t_one - t_two
        /// off its flange faces with a filler between, and where its web is thinner the web
        /// plates stand (s_one - s_two)/2 off the web faces with a filler between. The inner
        /// plates lie under section two's own flanges.
        /// </summary>
        public static void DrawPlatesOnISectionTwo(PaintEventArgs e, float Sc, float x1, float y1, SCConIBolted SCCIBolted, Graphics g)
        {
            g = e.Graphics;

            float b = (float)SCCIBolted.b_two * Sc;
            float t = (float)SCCIBolted.t_two * Sc;
            float s = (float)SCCIBolted.s_two * Sc;
            float h = (float)SCCIBolted.h_two * Sc;

            float h1 = (float)SCCIBolted.h1 * Sc;

            float dif_t = (float)(SCCIBolted.t_one - SCCIBolted.t_two) * Sc;
            float dif_s_by_two = (float)(SCCIBolted.s_one - SCCIBolted.s_two) * 0.5f * Sc;

            x1 = SectionTwoX(Sc, x1, SCCIBolted);

            DrawPlates(g, Sc, x1, y1, SCCIBolted, b, t, s, h, dif_t, dif_s_by_two);
            System.Drawing.Pen pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(255, 170, 42), 1);

            // flange fillers, open along the flange faces
            PointF point1 = new PointF(x1, y1);
            PointF point2 = new PointF(x1, y1 - dif_t);
            PointF point3 = new PointF(x1 + b, y1 - dif_t);
            PointF point4 = new PointF(x1 + b, y1);
            g.DrawLines(pen_8, new PointF[] { point1, point2, point3, point4 });

            point1 = new PointF(x1, y1 + t + h + t);
            point2 = new PointF(x1, y1 + t + h + t + dif_t);
            point3 = new PointF(x1 + b, y1 + t + h + t + dif_t);
            point4 = new PointF(x1 + b, y1 + t + h + t);
            g.DrawLines(pen_8, new PointF[] { point1, point2, point3, point4 });

            float y = y1 + t + (h - h1) * 0.5f;

            // web fillers, left then right
            point1 = new PointF(x1 + b * 0.5f - s * 0.5f, y);
            point2 = new PointF(x1 + b * 0.5f - s * 0.5f - dif_s_by_two, y);
            point3 = new PointF(x1 + b * 0.5f - s * 0.5f - dif_s_by_two, y + h1);
            point4 = new PointF(x1 + b * 0.5f - s * 0.5f, y + h1);
            g.DrawLines(pen_8, new PointF[] { point1, point2, point3, point4 });

            point1 = new PointF(x1 + b * 0.5f + s * 0.5f, y);
            point2 = new PointF(x1 + b * 0.5f + s * 0.5f + dif_s_by_two, y);
            point3 = new PointF(x1 + b * 0.5f + s * 0.5f + dif_s_by_two, y + h1);
            point4 = new PointF(x1 + b * 0.5f + s * 0.5f, y + h1);
            g.DrawLines(pen_8, new PointF[] { point1, point2, point3, point4 });
        }

        /// <summary>
        /// Draws section two's flange bolts at the same places across the width as section one's,
        /// with the head under section two's inner plate and the washer and nut on the outer
        /// plate, which stands dif_t off the flange.
        /// </summary>
        public static void DrawBoltsOnFlangeISectionTwo(PaintEventArgs e, float Sc, float x1, float y1, SCConIBolted SCCIBolted, Graphics g)
        {
            DrawBoltsOnFlange(e.Graphics, Sc, SectionTwoX(Sc, x1, SCCIBolted), y1, SCCIBolted, (float)SCCIBolted.b_two * Sc, (float)SCCIBolted.t_two * Sc, (float)SCCIBolted.h_two * Sc, (float)(SCCIBolted.t_one - SCCIBolted.t_two) * Sc);
        }

        /// <summary>
        /// Draws section two's web bolts like section one's, through the web plates, which stand
        /// on the fillers at s_one/2 from the centre line, and in rows measured from the top of
        /// section two's web plates.
        /// </summary>
        public static void DrawBoltOnWebISectionTwo(PaintEventArgs e, float Sc, float x1, float y1, SCConIBolted SCCIBolted, Graphics g)
        {
            DrawBoltOnWeb(e.Graphics, Sc, SectionTwoX(Sc, x1, SCCIBolted), y1, SCCIBolted, (float)SCCIBolted.b_two * Sc, (float)SCCIBolted.t_two * Sc, (float)SCCIBolted.h_two * Sc);
        }

        /// <summary>
        /// Draws section one's t, h, t chain 30 units left of the wider of the flange and the
        /// outer plate.
        /// </summary>
        public static void DrawDimOnISectionOne(PaintEventArgs e, float Sc, float x1, float y1, SCConIBolted SCCIBolted, Graphics g)
        {
            DrawDimOnISection(e.Graphics, Sc, x1, y1, (float)SCCIBolted.b_one * Sc, (float)SCCIBolted.t_one * Sc, (float)SCCIBolted.h_one * Sc, (float)SCCIBolted.b1 * Sc, SCCIBolted.t_one, SCCIBolted.h_one);
        }

        /// <summary>
        /// Draws the t, h, t chain of a section b wide with flanges t thick and a web h tall,
        /// labelled tLabel and hLabel, 30 units left of the wider of its flange and the outer
        /// plate b1.
        /// </summary>
        private static void DrawDimOnISection(Graphics g, float Sc, float x1, float y1, float b, float t, float h, float b1, double tLabel, double hLabel)
        {
            g.SmoothingMode = SmoothingMode.AntiAlias;
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
            System.Drawing.Pen pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(180, 180, 180), 2);

            float B1_minus_B = b1 - b;

            if (B1_minus_B >= 0)
                x1 = x1 - B1_minus_B * 0.5f - 30 * Sc;
            if (B1_minus_B < 0)
                x1 = x1 - 30 * Sc;

            PointF point1 = new PointF(x1 - 5 * Sc, y1);
            PointF point2 = new PointF(x1 + 5 * Sc, y1);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            point1 = new PointF(x1 - 5 * Sc, y1 + t);
            point2 = new PointF(x1 + 5 * Sc, y1 + t);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            point1 = new PointF(x1 - 5 * Sc, y1 + t + h);
            point2 = new PointF(x1 + 5 * Sc, y1 + t + h);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            point1 = new PointF(x1 - 5 * Sc, y1 + t + h + t);
            point2 = new PointF(x1 + 5 * Sc, y1 + t + h + t);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(180, 180, 180), 1);
            point1 = new PointF(x1, y1);
            point2 = new PointF(x1, y1 + t + h + t);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            System.Drawing.Font drawFont = new System.Drawing.Font("Arial", 12 * Sc);
            System.Drawing.Brush solidBrush = new System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(180, 180, 180));

            point1 = new PointF(x1 - 30 * Sc, y1);
            g.DrawString(tLabel.ToString(), drawFont, solidBrush, point1);

            point1 = new PointF(x1 - 30 * Sc, y1 + t + h * 0.5f);
            g.DrawString(hLabel.ToString(), drawFont, solidBrush, point1);

            point1 = new PointF(x1 - 30 * Sc, y1 + t + h);
            g.DrawString(tLabel.ToString(), drawFont, solidBrush, point1);
        }

        /// <summary>
        /// Draws section one's outer chain 75 units out: t1, the overall depth 2*t_one + h_one,
        /// and t1, between the outer faces of the outer plates.
        /// </summary>
        public static void DrawVerDimOnTopAndBotPlateISectionOne(PaintEventArgs e, float Sc, float x1, float y1, SCConIBolted SCCIBolted, Graphics g)
        {
            g = e.Graphics;
            g.SmoothingMode = SmoothingMode.AntiAlias;
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
            System.Drawing.Pen pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(180, 180, 180), 2);

            float b = (float)SCCIBolted.b_one * Sc;
            float t = (float)SCCIBolted.t_one * Sc;
            float h = (float)SCCIBolted.h_one * Sc;

            float b1 = (float)SCCIBolted.b1 * Sc;
            float t1 = (float)SCCIBolted.t1 * Sc;

            float B1_minus_B = b1 - b;

            if (B1_minus_B >= 0)
                x1 = x1 - B1_minus_B * 0.5f - 75 * Sc;
            if (B1_minus_B < 0)
                x1 = x1 - 75 * Sc;

            PointF point1 = new PointF(x1 - 5 * Sc, y1 - t1);
            PointF point2 = new PointF(x1 + 5 * Sc, y1 - t1);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            point1 = new PointF(x1 - 5 * Sc, y1);
            point2 = new PointF(x1 + 5 * Sc, y1);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            point1 = new PointF(x1 - 5 * Sc, y1 + t + h + t);
            point2 = new PointF(x1 + 5 * Sc, y1 + t + h + t);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            point1 = new PointF(x1 - 5 * Sc, y1 + t + h + t + t1);
            point2 = new PointF(x1 + 5 * Sc, y1 + t + h + t + t1);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(180, 180, 180), 1);
            point1 = new PointF(x1, y1 - t1);
            point2 = new PointF(x1, y1 + t + h + t + t1);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            System.Drawing.Font drawFont = new System.Drawing.Font("Arial", 12 * Sc);
            System.Drawing.Brush solidBrush = new System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(180, 180, 180));

            point1 = new PointF(x1 - 30 * Sc, y1 - t1);
            g.DrawString(SCCIBolted.t1.ToString(), drawFont, solidBrush, point1);

            point1 = new PointF(x1 - 30 * Sc, y1 + t + h * 0.5f);
            g.DrawString((SCCIBolted.h_one + 2 * SCCIBolted.t_one).ToString(), drawFont, solidBrush, point1);

            point1 = new PointF(x1 - 30 * Sc, y1 + t + h + t);
            g.DrawString(SCCIBolted.t1.ToString(), drawFont, solidBrush, point1);
        }

        /// <summary>
        /// Draws the two chains under section one: 50 units below the bottom outer plate its
        /// width, as the overhangs and b_one when it is wider than the flange or as b1 when not;
        /// 80 units below, the inner plate length b2 from the flange edge and the web thickness
        /// s_one.
        /// </summary>
        public static void DrawHorDimOnTopAndBotPlateISectionOne(PaintEventArgs e, float Sc, float x1, float y1, SCConIBolted SCCIBolted, Graphics g)
        {
            g = e.Graphics;
            g.SmoothingMode = SmoothingMode.AntiAlias;
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
            System.Drawing.Pen pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(180, 180, 180), 2);

            float b = (float)SCCIBolted.b_one * Sc;
            float t = (float)SCCIBolted.t_one * Sc;
            float s = (float)SCCIBolted.s_one * Sc;
            float h = (float)SCCIBolted.h_one * Sc;

            float b1 = (float)SCCIBolted.b1 * Sc;
            float t1 = (float)SCCIBolted.t1 * Sc;
            float b2 = (float)SCCIBolted.b2 * Sc;

            float B1_minus_B = b1 - b;

            float y = y1 + t + h + t + t1 + 50 * Sc;

            // Ticks at the plate edges and the flange edges.
            PointF point1 = new PointF(x1 - B1_minus_B * 0.5f, y - 5 * Sc);
            PointF point2 = new PointF(x1 - B1_minus_B * 0.5f, y + 5 * Sc);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            point1 = new PointF(x1, y - 5 * Sc);
            point2 = new PointF(x1, y + 5 * Sc);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            point1 = new PointF(x1 + b, y - 5 * Sc);
            point2 = new PointF(x1 + b, y + 5 * Sc);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            point1 = new PointF(x1 + b + B1_minus_B * 0.5f, y - 5 * Sc);
            point2 = new PointF(x1 + b + B1_minus_B * 0.5f, y + 5 * Sc);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(180, 180, 180), 1);
            point1 = new PointF(x1 - Math.Max(B1_minus_B, 0) * 0.5f, y);
            point2 = new PointF(x1 + b + Math.Max(B1_minus_B, 0) * 0.5f, y);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            System.Drawing.Font drawFont = new System.Drawing.Font("Arial", 12 * Sc);
            System.Drawing.Brush solidBrush = new System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(180, 180, 180));

            if (B1_minus_B >= 0)
            {
                point1 = new PointF(x1 - B1_minus_B * 0.25f - 6 * Sc, y + 5 * Sc);
                g.DrawString(((SCCIBolted.b1 - SCCIBolted.b_one) * 0.5).ToString(), drawFont, solidBrush, point1);

                point1 = new PointF(x1 + b + B1_minus_B * 0.25f - 6 * Sc, y + 5 * Sc);
                g.DrawString(((SCCIBolted.b1 - SCCIBolted.b_one) * 0.5).ToString(), drawFont, solidBrush, point1);

                point1 = new PointF(x1 + b * 0.5f - 12 * Sc, y);
                g.DrawString(SCCIBolted.b_one.ToString(), drawFont, solidBrush, point1);
            }
            if (B1_minus_B < 0)
            {
                point1 = new PointF(x1 + b * 0.5f - 12 * Sc, y);
                g.DrawString(SCCIBolted.b1.ToString(), drawFont, solidBrush, point1);
            }

            y = y + 30 * Sc;
            pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(180, 180, 180), 2);

            // b2, from the flange's left edge
            point1 = new PointF(x1, y - 5 * Sc);
            point2 = new PointF(x1, y + 5 * Sc);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            point1 = new PointF(x1 + b2, y - 5 * Sc);
            point2 = new PointF(x1 + b2, y + 5 * Sc);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            // s, between the web faces
            point1 = new PointF(x1 + b * 0.5f - s * 0.5f, y - 5 * Sc);
            point2 = new PointF(x1 + b * 0.5f - s * 0.5f, y + 5 * Sc);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            point1 = new PointF(x1 + b * 0.5f + s * 0.5f, y - 5 * Sc);
            point2 = new PointF(x1 + b * 0.5f + s * 0.5f, y + 5 * Sc);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(180, 180, 180), 1);
            point1 = new PointF(x1, y);
            point2 = new PointF(x1 + b2, y);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            point1 = new PointF(x1 + b * 0.5f - s * 0.5f, y);
            point2 = new PointF(x1 + b * 0.5f + s * 0.5f, y);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            point1 = new PointF(x1 + b2 * 0.5f - 6 * Sc, y);
            g.DrawString(SCCIBolted.b2.ToString(), drawFont, solidBrush, point1);

            point1 = new PointF(x1 + b * 0.5f - 6 * Sc, y);
            g.DrawString(SCCIBolted.s_one.ToString(), drawFont, solidBrush, point1);
        }

        /// <summary>
        /// Draws the flange bolt chain above section one, 30 units clear of the bolt ends: the
        /// outer plate's edges, Fe1 to the outermost columns, Fa1 between the columns of each
        /// half, and the plate width b1 on a second row 45 units higher. The gap across the web
        /// between the two halves is not labelled.
        /// </summary>
        public static void DrawHorDimOnBoltFlangeISectionOne(PaintEventArgs e, float Sc, float x1, float y1, SCConIBolted SCCIBolted, Graphics g)
        {
            g = e.Graphics;
            g.SmoothingMode = SmoothingMode.AntiAlias;
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
            System.Drawing.Pen pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(180, 180, 180), 2);

            float b = (float)SCCIBolted.b_one * Sc;

            float b1 = (float)SCCIBolted.b1 * Sc;
            float t1 = (float)SCCIBolted.t1 * Sc;

            float Fe1 = (float)SCCIBolted.Fe1 * Sc;
            float Fa1 = (float)SCCIBolted.Fa1 * Sc;

            float FlangeNutTk = (float)Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[3] * Sc;
            float FlangeLength = (float)Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[5] * Sc;

            float F_n_Accross = (float)SCCIBolted.FBoltN_Accross;

            // x1 becomes the outer plate's left edge.
            float x0 = x1;
            x1 = x1 - (b1 - b) * 0.5f;
            y1 = y1 - t1 - FlangeNutTk - FlangeLength - 30 * Sc;

            System.Drawing.Font drawFont = new System.Drawing.Font("Arial", 12 * Sc);
            System.Drawing.Brush solidBrush = new System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(180, 180, 180));

            PointF point1 = new PointF(x1, y1 - 5 * Sc);
            PointF point2 = new PointF(x1, y1 + 5 * Sc);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            point1 = new PointF(x1 + b1, y1 - 5 * Sc);
            point2 = new PointF(x1 + b1, y1 + 5 * Sc);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            point1 = new PointF(x1 + Fe1 * 0.5f - 6 * Sc, y1 - 20 * Sc);
            g.DrawString(SCCIBolted.Fe1.ToString(), drawFont, solidBrush, point1);

            point1 = new PointF(x1 + b1 - Fe1 * 0.5f - 6 * Sc, y1 - 20 * Sc);
            g.DrawString(SCCIBolted.Fe1.ToString(), drawFont, solidBrush, point1);

            // One tick per bolt column, mirrored about the centre line x0 + b/2, and one Fa1
            // label per gap inside each half. Fa1 is worked out from the plate sizes, so its label
            // is rounded.
            for (int i = 1; i <= F_n_Accross / 2f; i++)
            {
                float x = x1 + Fe1 + (i - 1) * Fa1;

                point1 = new PointF(x, y1 - 5 * Sc);
                point2 = new PointF(x, y1 + 5 * Sc);
                g.DrawLines(pen_8, new PointF[] { point1, point2 });

                point1 = new PointF(x0 + b - (x - x0), y1 - 5 * Sc);
                point2 = new PointF(x0 + b - (x - x0), y1 + 5 * Sc);
                g.DrawLines(pen_8, new PointF[] { point1, point2 });

                if (i + 1 <= F_n_Accross / 2f)
                {
                    point1 = new PointF(x + Fa1 * 0.5f - 6 * Sc, y1 - 20 * Sc);
                    g.DrawString(Math.Round(SCCIBolted.Fa1).ToString(), drawFont, solidBrush, point1);

                    point1 = new PointF(x0 + b - (x - x0) - Fa1 * 0.5f - 6 * Sc, y1 - 20 * Sc);
                    g.DrawString(Math.Round(SCCIBolted.Fa1).ToString(), drawFont, solidBrush, point1);
                }
            }

            pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(180, 180, 180), 1);
            point1 = new PointF(x1, y1);
            point2 = new PointF(x1 + b1, y1);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            // plate width
            y1 = y1 - 45 * Sc;
            pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(180, 180, 180), 2);
            point1 = new PointF(x1, y1 - 5 * Sc);
            point2 = new PointF(x1, y1 + 5 * Sc);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            point1 = new PointF(x1 + b1, y1 - 5 * Sc);
            point2 = new PointF(x1 + b1, y1 + 5 * Sc);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(180, 180, 180), 1);
            point1 = new PointF(x1, y1);
            point2 = new PointF(x1 + b1, y1);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            point1 = new PointF(x1 + b1 * 0.5f - 12 * Sc, y1 - 20 * Sc);
            g.DrawString(SCCIBolted.b1.ToString(), drawFont, solidBrush, point1);
        }

        /// <summary>
        /// Draws the web plate height h1 60 units right of section one, outside the bolt chain.
        /// </summary>
        public static void DrawVerDimOnWebtPlateISectionOne(PaintEventArgs e, float Sc, float x1, float y1, SCConIBolted SCCIBolted, Graphics g)
        {
            g = e.Graphics;
            g.SmoothingMode = SmoothingMode.AntiAlias;
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
            System.Drawing.Pen pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(180, 180, 180), 2);

            float b = (float)SCCIBolted.b_one * Sc;
            float t = (float)SCCIBolted.t_one * Sc;
            float h = (float)SCCIBolted.h_one * Sc;

            float h1 = (float)SCCIBolted.h1 * Sc;

            x1 = x1 + b + 60 * Sc;
            y1 = y1 + t + (h - h1) * 0.5f;

            PointF point1 = new PointF(x1 - 5 * Sc, y1);
            PointF point2 = new PointF(x1 + 5 * Sc, y1);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            point1 = new PointF(x1 - 5 * Sc, y1 + h1);
            point2 = new PointF(x1 + 5 * Sc, y1 + h1);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(180, 180, 180), 1);
            point1 = new PointF(x1, y1);
            point2 = new PointF(x1, y1 + h1);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            System.Drawing.Font drawFont = new System.Drawing.Font("Arial", 12 * Sc);
            System.Drawing.Brush solidBrush = new System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(180, 180, 180));

            point1 = new PointF(x1 + 5 * Sc, y1 + h1 * 0.5f - 6 * Sc);
            g.DrawString(SCCIBolted.h1.ToString(), drawFont, solidBrush, point1);
        }

        /// <summary>
        /// Draws the We1, Wa1, ..., We1 chain of the web bolt rows 20 units right of section one,
        /// from the top to the bottom of the web plate. Wa1 is worked out from the plate height,
        /// so its labels are rounded.
        /// </summary>
        public static void DrawVerDimOnWebBoltISectionOne(PaintEventArgs e, float Sc, float x1, float y1, SCConIBolted SCCIBolted, Graphics g)
        {
            DrawVerDimOnWebBolt(e.Graphics, Sc, x1, y1, (float)SCCIBolted.b_one * Sc, (float)SCCIBolted.t_one * Sc, (float)SCCIBolted.h_one * Sc, (float)SCCIBolted.h1 * Sc, 20, (float)SCCIBolted.We1 * Sc, (float)SCCIBolted.Wa1 * Sc, (float)SCCIBolted.WBoltN_Accross, SCCIBolted.We1, SCCIBolted.Wa1);
        }

        /// <summary>
        /// Draws the We1, Wa1, ..., We1 chain of W_n_Accross web bolt rows, gap units right of a
        /// section b wide with flanges t thick and a web h tall, along a web plate h1 tall centred
        /// in the web. The bolted beam splice's cross-section draws its chain with it too.
        /// </summary>
        internal static void DrawVerDimOnWebBolt(Graphics g, float Sc, float x1, float y1, float b, float t, float h, float h1, float gap, float We1, float Wa1, float W_n_Accross, double We1Label, double Wa1Label)
        {
            g.SmoothingMode = SmoothingMode.AntiAlias;
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
            System.Drawing.Pen pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(180, 180, 180), 2);

            x1 = x1 + b + gap * Sc;
            y1 = y1 + t + (h - h1) * 0.5f;

            PointF point1 = new PointF(x1 - 5 * Sc, y1);
            PointF point2 = new PointF(x1 + 5 * Sc, y1);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            point1 = new PointF(x1 - 5 * Sc, y1 + h1);
            point2 = new PointF(x1 + 5 * Sc, y1 + h1);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            System.Drawing.Font drawFont = new System.Drawing.Font("Arial", 12 * Sc);
            System.Drawing.Brush solidBrush = new System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(180, 180, 180));

            point1 = new PointF(x1 + 5 * Sc, y1 + We1 * 0.5f - 6 * Sc);
            g.DrawString(We1Label.ToString(), drawFont, solidBrush, point1);

            // The lower We1 label is half an edge distance above the plate's bottom, which is the
            // last row only when h1 = 2*We1 + (rows - 1)*Wa1, as Wa1 is worked out.
            point1 = new PointF(x1 + 5 * Sc, y1 + h1 - We1 * 0.5f - 6 * Sc);
            g.DrawString(We1Label.ToString(), drawFont, solidBrush, point1);

            for (int i = 1; i <= W_n_Accross; i++)
            {
                point1 = new PointF(x1 - 5 * Sc, y1 + We1 + (i - 1) * Wa1);
                point2 = new PointF(x1 + 5 * Sc, y1 + We1 + (i - 1) * Wa1);
                g.DrawLines(pen_8, new PointF[] { point1, point2 });

                if (i != W_n_Accross)
                {
                    point1 = new PointF(x1 + 5 * Sc, y1 + We1 + (i - 1) * Wa1 + Wa1 * 0.5f - 6 * Sc);
                    g.DrawString(Math.Round(Wa1Label).ToString(), drawFont, solidBrush, point1);
                }
            }

            pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(180, 180, 180), 1);
            point1 = new PointF(x1, y1);
            point2 = new PointF(x1, y1 + h1);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });
        }

        /// <summary>
        /// Draws section two's t, h, t chain 30 units left of the wider of its flange and the
        /// outer plate.
        /// </summary>
        public static void DrawDimOnISectionTwo(PaintEventArgs e, float Sc, float x1, float y1, SCConIBolted SCCIBolted, Graphics g)
        {
            DrawDimOnISection(e.Graphics, Sc, SectionTwoX(Sc, x1, SCCIBolted), y1, (float)SCCIBolted.b_two * Sc, (float)SCCIBolted.t_two * Sc, (float)SCCIBolted.h_two * Sc, (float)SCCIBolted.b1 * Sc, SCCIBolted.t_two, SCCIBolted.h_two);
        }

        /// <summary>
        /// Draws section two's web thickness s_two, 50 units below its bottom outer plate.
        /// </summary>
        public static void DrawHorDimOnISectionTwo(PaintEventArgs e, float Sc, float x1, float y1, SCConIBolted SCCIBolted, Graphics g)
        {
            g = e.Graphics;
            g.SmoothingMode = SmoothingMode.AntiAlias;
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
            System.Drawing.Pen pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(180, 180, 180), 2);

            float b = (float)SCCIBolted.b_two * Sc;
            float t = (float)SCCIBolted.t_two * Sc;
            float s = (float)SCCIBolted.s_two * Sc;
            float h = (float)SCCIBolted.h_two * Sc;

            float t1 = (float)SCCIBolted.t1 * Sc;

            float dif_t = (float)(SCCIBolted.t_one - SCCIBolted.t_two) * Sc;

            x1 = SectionTwoX(Sc, x1, SCCIBolted);
            y1 = y1 + t + h + t + dif_t + t1 + 50 * Sc;

            PointF point1 = new PointF(x1 + b * 0.5f - s * 0.5f, y1 - 5 * Sc);
            PointF point2 = new PointF(x1 + b * 0.5f - s * 0.5f, y1 + 5 * Sc);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            point1 = new PointF(x1 + b * 0.5f + s * 0.5f, y1 - 5 * Sc);
            point2 = new PointF(x1 + b * 0.5f + s * 0.5f, y1 + 5 * Sc);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(180, 180, 180), 1);
            point1 = new PointF(x1 + b * 0.5f - s * 0.5f, y1);
            point2 = new PointF(x1 + b * 0.5f + s * 0.5f, y1);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            System.Drawing.Font drawFont = new System.Drawing.Font("Arial", 12 * Sc);
            System.Drawing.Brush solidBrush = new System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(180, 180, 180));

            point1 = new PointF(x1 + b * 0.5f - 6 * Sc, y1);
            g.DrawString(SCCIBolted.s_two.ToString(), drawFont, solidBrush, point1);
        }

        /// <summary>
        /// Works out where the elevation stands, for every elevation method: Lp is one half of
        /// the flange plates, two edge distances Fe2 and F_n_Along - 1 pitches (Fe2 = 45,
        /// Fa2 = 60 and 6 bolts along give 390); xj is column one's end, so its far end
        /// (xj - Lp - 50) is at x1; ya is the outer face of the top flange, below section one's
        /// lower chains and clear of the elevation's own bolts and upper chains.
        /// </summary>
        private static void ElevationPlace(float Sc, float x1, float y1, SCConIBolted SCCIBolted, out float Lp, out float xj, out float ya)
        {
            float t = (float)SCCIBolted.t_one * Sc;
            float h = (float)SCCIBolted.h_one * Sc;
            float t1 = (float)SCCIBolted.t1 * Sc;

            float Fe2 = (float)SCCIBolted.Fe2 * Sc;
            float Fa2 = (float)SCCIBolted.Fa2 * Sc;

            float FlangeNutTk = (float)Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[3] * Sc;
            float FlangeLength = (float)Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[5] * Sc;

            float F_n_Along = (float)SCCIBolted.FBoltN_Along;

            Lp = Fe2 + (F_n_Along - 1) * Fa2 + Fe2;
            xj = x1 + 50 * Sc + Lp;
            ya = y1 + t + h + t + t1 + 120 * Sc + t1 + FlangeNutTk + FlangeLength + 3 * Sc + 100 * Sc;
        }

        /// <summary>
        /// Draws the elevation along the column, below the two sections: column one on the left
        /// ending at xj, column two on the right starting 10 units further, each running 50 units
        /// past its half of the flange plates and ending in a break line. The flanges are drawn
        /// edge-on, section one's depth overall; column two's thinner flanges keep their inner
        /// faces in line with column one's.
        /// </summary>
        public static void DrawLongI(PaintEventArgs e, float Sc, float x1, float y1, SCConIBolted SCCIBolted, Graphics g)
        {
            g = e.Graphics;
            g.SmoothingMode = SmoothingMode.AntiAlias;
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
            System.Drawing.Pen pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(166, 202, 219), 1);

            float t = (float)SCCIBolted.t_one * Sc;
            float h = (float)SCCIBolted.h_one * Sc;
            float t_two = (float)SCCIBolted.t_two * Sc;

            float h1 = (float)SCCIBolted.h1 * Sc;

            float dif_t = t - t_two;
            ElevationPlace(Sc, x1, y1, SCCIBolted, out float Lp, out float xj, out float ya);

            // column one, top flange then bottom flange
            PointF point1 = new PointF(xj - Lp - 50 * Sc, ya);
            PointF point2 = new PointF(xj, ya);
            PointF point3 = new PointF(xj, ya + t);
            PointF point4 = new PointF(xj - Lp - 50 * Sc, ya + t);
            g.DrawLines(pen_8, new PointF[] { point1, point2, point3, point4 });

            point1 = new PointF(xj - Lp - 50 * Sc, ya + t + h + t);
            point2 = new PointF(xj, ya + t + h + t);
            point3 = new PointF(xj, ya + t + h);
            point4 = new PointF(xj - Lp - 50 * Sc, ya + t + h);
            g.DrawLines(pen_8, new PointF[] { point1, point2, point3, point4 });

            // column two, top flange then bottom flange
            point1 = new PointF(xj + 10 * Sc + Lp + 50 * Sc, ya + dif_t);
            point2 = new PointF(xj + 10 * Sc, ya + dif_t);
            point3 = new PointF(xj + 10 * Sc, ya + t);
            point4 = new PointF(xj + 10 * Sc + Lp + 50 * Sc, ya + t);
            g.DrawLines(pen_8, new PointF[] { point1, point2, point3, point4 });

            point1 = new PointF(xj + 10 * Sc + Lp + 50 * Sc, ya + t + h + t_two);
            point2 = new PointF(xj + 10 * Sc, ya + t + h + t_two);
            point3 = new PointF(xj + 10 * Sc, ya + t + h);
            point4 = new PointF(xj + 10 * Sc + Lp + 50 * Sc, ya + t + h);
            g.DrawLines(pen_8, new PointF[] { point1, point2, point3, point4 });

            // The column ends between the flanges and the web plate, above and below it.
            for (int k = 0; k < 2; k++)
            {
                float x = xj + k * 10 * Sc;

                point1 = new PointF(x, ya + t);
                point2 = new PointF(x, ya + t + (h - h1) * 0.5f);
                g.DrawLines(pen_8, new PointF[] { point1, point2 });

                point1 = new PointF(x, ya + t + h);
                point2 = new PointF(x, ya + t + h - (h - h1) * 0.5f);
                g.DrawLines(pen_8, new PointF[] { point1, point2 });
            }

            pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(255, 255, 0), 1);

            // The break lines: straight down to 20 units above mid-depth, a 40-unit zigzag across
            // it, and on to 20 units past the section, at both column ends.
            float ym = ya + t + h * 0.5f;
            float[] xs = { xj - Lp - 50 * Sc, xj + 10 * Sc + Lp + 50 * Sc };
            float[] dir = { -1, 1 };
            for (int k = 0; k < 2; k++)
            {
                point1 = new PointF(xs[k], ya - 20 * Sc);
                point2 = new PointF(xs[k], ym - 20 * Sc);
                point3 = new PointF(xs[k] + dir[k] * 20 * Sc, ym);
                point4 = new PointF(xs[k] - dir[k] * 20 * Sc, ym);
                PointF point5 = new PointF(xs[k], ym + 20 * Sc);
                PointF point6 = new PointF(xs[k], ya + t + h + t + 20 * Sc);
                g.DrawLines(pen_8, new PointF[] { point1, point2, point3, point4, point5, point6 });
            }
        }

        /// <summary>
        /// Draws the plates of the elevation: the web plate across the joint, two web-bolt groups
        /// long; the outer flange plates across the joint on both flange faces; the inner flange
        /// plates under the flanges, one piece on each column; and the flange fillers on column
        /// two, from column one's end over the joint gap, between column two's flanges and the
        /// outer plates.
        /// </summary>
        public static void DrawPlatesOnLongI(PaintEventArgs e, float Sc, float x1, float y1, SCConIBolted SCCIBolted, Graphics g)
        {
            g = e.Graphics;
            g.SmoothingMode = SmoothingMode.AntiAlias;
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
            System.Drawing.Pen pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(255, 170, 42), 1);

            float t = (float)SCCIBolted.t_one * Sc;
            float h = (float)SCCIBolted.h_one * Sc;
            float t_two = (float)SCCIBolted.t_two * Sc;

            float t1 = (float)SCCIBolted.t1 * Sc;
            float h1 = (float)SCCIBolted.h1 * Sc;
            float t2 = (float)SCCIBolted.t2 * Sc;

            float Fe2 = (float)SCCIBolted.Fe2 * Sc;
            float Fa2 = (float)SCCIBolted.Fa2 * Sc;
            float We2 = (float)SCCIBolted.We2 * Sc;
            float Wa2 = (float)SCCIBolted.Wa2 * Sc;

            float F_n_Along = (float)SCCIBolted.FBoltN_Along;
            float W_n_Along = (float)SCCIBolted.WBoltN_Along;

            float dif_t = t - t_two;
            ElevationPlace(Sc, x1, y1, SCCIBolted, out float Lp, out float xj, out float ya);
            float Lw = We2 + (W_n_Along - 1) * Wa2 + We2;

            // web plate
            PointF point1 = new PointF(xj - Lw, ya + t + (h - h1) * 0.5f);
            PointF point2 = new PointF(xj + 10 * Sc + Lw, ya + t + (h - h1) * 0.5f);
            PointF point3 = new PointF(xj + 10 * Sc + Lw, ya + t + (h - h1) * 0.5f + h1);
            PointF point4 = new PointF(xj - Lw, ya + t + (h - h1) * 0.5f + h1);
            g.DrawLines(pen_8, new PointF[] { point1, point2, point3, point4, point1 });

            // outer plates, open along the flange faces
            point1 = new PointF(xj - Lp, ya);
            point2 = new PointF(xj - Lp, ya - t1);
            point3 = new PointF(xj + 10 * Sc + Lp, ya - t1);
            point4 = new PointF(xj + 10 * Sc + Lp, ya);
            g.DrawLines(pen_8, new PointF[] { point1, point2, point3, point4 });

            point1 = new PointF(xj - Lp, ya + t + h + t);
            point2 = new PointF(xj - Lp, ya + t + h + t + t1);
            point3 = new PointF(xj + 10 * Sc + Lp, ya + t + h + t + t1);
            point4 = new PointF(xj + 10 * Sc + Lp, ya + t + h + t);
            g.DrawLines(pen_8, new PointF[] { point1, point2, point3, point4 });

            // inner plates, ending at the column ends so the joint gap stays open
            float[] xe = { xj, xj + 10 * Sc };
            float[] dir = { -1, 1 };
            for (int k = 0; k < 2; k++)
            {
                point1 = new PointF(xe[k], ya + t);
                point2 = new PointF(xe[k], ya + t + t2);
                point3 = new PointF(xe[k] + dir[k] * Lp, ya + t + t2);
                point4 = new PointF(xe[k] + dir[k] * Lp, ya + t);
                g.DrawLines(pen_8, new PointF[] { point1, point2, point3, point4 });

                point1 = new PointF(xe[k], ya + t + h);
                point2 = new PointF(xe[k], ya + t + h - t2);
                point3 = new PointF(xe[k] + dir[k] * Lp, ya + t + h - t2);
                point4 = new PointF(xe[k] + dir[k] * Lp, ya + t + h);
                g.DrawLines(pen_8, new PointF[] { point1, point2, point3, point4 });
            }

            // fillers on column two, top then bottom; the short line closes each across the gap
            point1 = new PointF(xj, ya);
            point2 = new PointF(xj + 10 * Sc + Lp, ya);
            point3 = new PointF(xj + 10 * Sc + Lp, ya + dif_t);
            g.DrawLines(pen_8, new PointF[] { point1, point2, point3 });

            point1 = new PointF(xj, ya + dif_t);
            point2 = new PointF(xj + 10 * Sc, ya + dif_t);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            point1 = new PointF(xj, ya + t + h + t);
            point2 = new PointF(xj + 10 * Sc + Lp, ya + t + h + t);
            point3 = new PointF(xj + 10 * Sc + Lp, ya + t + h + t - dif_t);
            g.DrawLines(pen_8, new PointF[] { point1, point2, point3 });

            point1 = new PointF(xj, ya + t + h + t - dif_t);
            point2 = new PointF(xj + 10 * Sc, ya + t + h + t - dif_t);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });
        }

        /// <summary>
        /// Draws the flange bolts of the elevation: F_n_Along bolts on each side of the joint, the
        /// first Fe2 from the column end and the next ones Fa2 apart, in both flanges, with the
        /// same parts as in the sections.
        /// </summary>
        public static void DrawFlangeBoltOnLongI(PaintEventArgs e, float Sc, float x1, float y1, SCConIBolted SCCIBolted, Graphics g)
        {
            g = e.Graphics;
            g.SmoothingMode = SmoothingMode.AntiAlias;
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
            System.Drawing.Pen pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(76, 203, 76), 1);

            float t = (float)SCCIBolted.t_one * Sc;
            float h = (float)SCCIBolted.h_one * Sc;

            float t1 = (float)SCCIBolted.t1 * Sc;
            float t2 = (float)SCCIBolted.t2 * Sc;

            float Fe2 = (float)SCCIBolted.Fe2 * Sc;
            float Fa2 = (float)SCCIBolted.Fa2 * Sc;

            float F_n_Along = (float)SCCIBolted.FBoltN_Along;

            ElevationPlace(Sc, x1, y1, SCCIBolted, out float Lp, out float xj, out float ya);

            float[] yIn = { ya + t + t2, ya + t + h - t2 };
            float[] yOut = { ya - t1, ya + t + h + t + t1 };
            float[] dir = { -1, 1 };

            for (int i = 1; i <= F_n_Along; i++)
            {
                // The bolt on column one and its mirror image about the joint centre xj + 5.
                float[] xs = { xj - Fe2 - (i - 1) * Fa2, xj + 10 * Sc + Fe2 + (i - 1) * Fa2 };
                foreach (float x in xs)
                {
                    for (int k = 0; k < 2; k++)
                        DrawFlangeBolt(g, pen_8, Sc, SCCIBolted, x, yIn[k], yOut[k], dir[k]);
                }
            }
        }

        /// <summary>
        /// Draws the web bolts of the elevation face-on, as an eight-sided head with the washer
        /// circle around it: W_n_Along columns on each side of the joint, the first We2 from the
        /// column end and the next ones Wa2 apart, in W_n_Accross rows as in the sections.
        /// </summary>
        public static void DrawWebBoltOnLingI(PaintEventArgs e, float Sc, float x1, float y1, SCConIBolted SCCIBolted, Graphics g)
        {
            g = e.Graphics;
            g.SmoothingMode = SmoothingMode.AntiAlias;
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
            System.Drawing.Pen pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(76, 203, 76), 1);

            float t = (float)SCCIBolted.t_one * Sc;
            float h = (float)SCCIBolted.h_one * Sc;

            float h1 = (float)SCCIBolted.h1 * Sc;

            float Fe2 = (float)SCCIBolted.Fe2 * Sc;
            float Fa2 = (float)SCCIBolted.Fa2 * Sc;
            float We1 = (float)SCCIBolted.We1 * Sc;
            float We2 = (float)SCCIBolted.We2 * Sc;
            float Wa1 = (float)SCCIBolted.Wa1 * Sc;
            float Wa2 = (float)SCCIBolted.Wa2 * Sc;

            float WebDia = (float)Bolt.GetBoltProp(SCCIBolted.WebBoltDia)[0] * Sc;
            float WebWd = (float)Bolt.GetBoltProp(SCCIBolted.WebBoltDia)[2] * Sc;

            float W_n_Along = (float)SCCIBolted.WBoltN_Along;
            float W_n_Accross = (float)SCCIBolted.WBoltN_Accross;

            ElevationPlace(Sc, x1, y1, SCCIBolted, out float Lp, out float xj, out float ya);

            float y0 = ya + t + (h - h1) * 0.5f;

            for (int i = 1; i <= W_n_Accross; i++)
            {
                float y = y0 + We1 + (i - 1) * Wa1;
                for (int j = 1; j <= W_n_Along; j++)
                {
                    float[] xs = { xj - We2 - (j - 1) * Wa2, xj + 10 * Sc + We2 + (j - 1) * Wa2 };
                    foreach (float x in xs)
                    {
                        PointF point1 = new PointF(x + 0.5f * WebDia, y + 0.16f * WebDia);
                        PointF point2 = new PointF(x + 0.5f * WebDia, y - 0.16f * WebDia);
                        PointF point3 = new PointF(x + 0.16f * WebDia, y - 0.5f * WebDia);
                        PointF point4 = new PointF(x - 0.16f * WebDia, y - 0.5f * WebDia);
                        PointF point5 = new PointF(x - 0.5f * WebDia, y - 0.16f * WebDia);
                        PointF point6 = new PointF(x - 0.5f * WebDia, y + 0.16f * WebDia);
                        PointF point7 = new PointF(x - 0.16f * WebDia, y + 0.5f * WebDia);
                        PointF point8 = new PointF(x + 0.16f * WebDia, y + 0.5f * WebDia);
                        g.DrawLines(pen_8, new PointF[] { point1, point2, point3, point4, point5, point6, point7, point8, point1 });

                        g.DrawEllipse(pen_8, x - 0.5f * WebWd, y - 0.5f * WebWd, WebWd, WebWd);
                    }
                }
            }
        }

        /// <summary>
        /// Draws the flange bolt chains above the elevation, 30 units clear of the bolt ends: on
        /// each side of the joint Fe2 from the column end, Fa2 between the bolts and Fe2 to the
        /// plate end, and 45 units higher the overall plate length 2*Lp + 10.
        /// </summary>
        public static void DrawDimFlangeBoltOnLongI(PaintEventArgs e, float Sc, float x1, float y1, SCConIBolted SCCIBolted, Graphics g)
        {
            float t1 = (float)SCCIBolted.t1 * Sc;

            float FlangeNutTk = (float)Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[3] * Sc;
            float FlangeLength = (float)Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[5] * Sc;

            ElevationPlace(Sc, x1, y1, SCCIBolted, out float Lp, out float xj, out float ya);

            float y = ya - t1 - FlangeNutTk - FlangeLength - 30 * Sc;

            DrawElevationChain(e.Graphics, Sc, xj, y, -1, Lp, (float)SCCIBolted.Fe2 * Sc, (float)SCCIBolted.Fa2 * Sc, (float)SCCIBolted.FBoltN_Along,
                SCCIBolted.Fe2, SCCIBolted.Fa2, 2 * (SCCIBolted.Fe2 + (SCCIBolted.FBoltN_Along - 1) * SCCIBolted.Fa2 + SCCIBolted.Fe2) + 10);
        }

        /// <summary>
        /// Draws the web bolt chains below the elevation, 30 units clear of the flange bolt ends:
        /// on each side of the joint We2 from the column end, Wa2 between the bolt columns and
        /// We2 to the web plate's end, and 45 units lower the web plate length 2*Lw + 10.
        /// </summary>
        public static void DrawDimWebBoltOnLongI(PaintEventArgs e, float Sc, float x1, float y1, SCConIBolted SCCIBolted, Graphics g)
        {
            float t = (float)SCCIBolted.t_one * Sc;
            float h = (float)SCCIBolted.h_one * Sc;

            float t1 = (float)SCCIBolted.t1 * Sc;

            float We2 = (float)SCCIBolted.We2 * Sc;
            float Wa2 = (float)SCCIBolted.Wa2 * Sc;

            float FlangeNutTk = (float)Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[3] * Sc;
            float FlangeLength = (float)Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[5] * Sc;

            float W_n_Along = (float)SCCIBolted.WBoltN_Along;

            ElevationPlace(Sc, x1, y1, SCCIBolted, out float Lp, out float xj, out float ya);
            float Lw = We2 + (W_n_Along - 1) * Wa2 + We2;

            float y = ya + t + h + t + t1 + FlangeNutTk + FlangeLength + 30 * Sc;

            DrawElevationChain(e.Graphics, Sc, xj, y, 1, Lw, We2, Wa2, W_n_Along,
                SCCIBolted.We2, SCCIBolted.Wa2, 2 * (SCCIBolted.We2 + (SCCIBolted.WBoltN_Along - 1) * SCCIBolted.Wa2 + SCCIBolted.We2) + 10);
        }

        /// <summary>
        /// Draws a bolt chain of the elevation at height y on each side of the joint: column one's
        /// side runs left from its end xj, column two's right from xj + 10, with the edge distance
        /// from the column end, the pitch between the n bolts and the edge distance to the plate's
        /// end, L in all; and, 45 units further in rowDir, the overall length 2*L + 10.
        /// </summary>
        private static void DrawElevationChain(Graphics g, float Sc, float xj, float y, float rowDir, float L, float edge, float pitch, float n, double edgeLabel, double pitchLabel, double overallLabel)
        {
            g.SmoothingMode = SmoothingMode.AntiAlias;
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
            System.Drawing.Pen pen_8;

            System.Drawing.Font drawFont = new System.Drawing.Font("Arial", 12 * Sc);
            System.Drawing.Brush solidBrush = new System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(180, 180, 180));

            float[] xe = { xj, xj + 10 * Sc };
            float[] dir = { -1, 1 };
            PointF point1, point2;
            for (int k = 0; k < 2; k++)
            {
                pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(180, 180, 180), 2);

                point1 = new PointF(xe[k], y - 5 * Sc);
                point2 = new PointF(xe[k], y + 5 * Sc);
                g.DrawLines(pen_8, new PointF[] { point1, point2 });

                point1 = new PointF(xe[k] + dir[k] * L, y - 5 * Sc);
                point2 = new PointF(xe[k] + dir[k] * L, y + 5 * Sc);
                g.DrawLines(pen_8, new PointF[] { point1, point2 });

                point1 = new PointF(xe[k] + dir[k] * edge * 0.5f - 6 * Sc, y - 20 * Sc);
                g.DrawString(edgeLabel.ToString(), drawFont, solidBrush, point1);

                point1 = new PointF(xe[k] + dir[k] * (L - edge * 0.5f) - 6 * Sc, y - 20 * Sc);
                g.DrawString(edgeLabel.ToString(), drawFont, solidBrush, point1);

                for (int i = 1; i <= n; i++)
                {
                    point1 = new PointF(xe[k] + dir[k] * (edge + (i - 1) * pitch), y - 5 * Sc);
                    point2 = new PointF(xe[k] + dir[k] * (edge + (i - 1) * pitch), y + 5 * Sc);
                    g.DrawLines(pen_8, new PointF[] { point1, point2 });

                    // No pitch follows the last bolt, so it gets no label.
                    if (i != n)
                    {
                        point1 = new PointF(xe[k] + dir[k] * (edge + (i - 1) * pitch + pitch * 0.5f) - 6 * Sc, y - 20 * Sc);
                        g.DrawString(pitchLabel.ToString(), drawFont, solidBrush, point1);
                    }
                }

                pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(180, 180, 180), 1);
                point1 = new PointF(xe[k], y);
                point2 = new PointF(xe[k] + dir[k] * L, y);
                g.DrawLines(pen_8, new PointF[] { point1, point2 });
            }

            // overall length
            y = y + rowDir * 45 * Sc;
            pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(180, 180, 180), 2);
            point1 = new PointF(xj - L, y - 5 * Sc);
            point2 = new PointF(xj - L, y + 5 * Sc);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            point1 = new PointF(xj + 10 * Sc + L, y - 5 * Sc);
            point2 = new PointF(xj + 10 * Sc + L, y + 5 * Sc);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            pen_8 = new System.Drawing.Pen(System.Drawing.Color.FromArgb(180, 180, 180), 1);
            point1 = new PointF(xj - L, y);
            point2 = new PointF(xj + 10 * Sc + L, y);
            g.DrawLines(pen_8, new PointF[] { point1, point2 });

            point1 = new PointF(xj - 6 * Sc, y - 20 * Sc);
            g.DrawString(overallLabel.ToString(), drawFont, solidBrush, point1);
        }
    }
}
