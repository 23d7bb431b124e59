/*
 * Draws dimension marks for a web end plate bolt layout into the model space of an AutoCAD
 * document, and keeps the welded connection inputs in step with their text boxes. DrawP3Dim reads
 * spacings, bolt counts and plate sizes from SBCIBolted and the flange bolt table. It builds a
 * horizontal dimension chain across two mirrored copies of the web bolt row, two vertical chains,
 * and a "P3" title with a heavy underline, all on one chosen layer. Each TextChanged handler
 * follows one pattern: empty, unparsable or negative text is replaced by a fixed default, and the
 * parsed value goes to a static field on SBCIWelded or Mat. Most handlers then invalidate a panel
 * so its preview repaints from the new value. Assigning Text inside a handler raises TextChanged
 * again, so every correction runs a nested pass of the same handler before the outer pass
 * finishes.
 */
using AutoCAD;
using System;
using System.Windows.Forms;

namespace ConnectionDesign
{
    public partial class Form1 : Form
    {
        /// <summary>
        /// Places everything relative to (x1, y1), first shifting that origin right and down by
        /// amounts taken from the plate and flange bolt values. Horizontal items are mirrored about
        /// the vertical axis x1 + W + 5, where W = We2 + (nx - 1) * Wa2 + We2 is the web bolt row
        /// width including both end distances. The vertical chains use ny, We1, Wa1 and h1. AcadDoc
        /// and the SBCIBolted values must be set before the call.
        /// </summary>
        private void DrawP3Dim(double x1, double y1, int LayerIndex)
        {
            //flange end plate
            double b = SBCIBolted.b; double t = SBCIBolted.t;
            //web end plate
            double h = SBCIBolted.h; double s = SBCIBolted.s;
            //bolt in flange
            double b1 = SBCIBolted.b1; double t1 = SBCIBolted.t1;
            double s1 = SBCIBolted.s1; double h1 = SBCIBolted.h1;
            //bolt in web
            double t2 = SBCIBolted.t2; double b2 = SBCIBolted.b2;
            //end distance in flange
            double Fe1 = SBCIBolted.Fe1; double Fe2 = SBCIBolted.Fe2;
            //edge distance in flange
            double Fa1 = SBCIBolted.Fa1; double Fa2 = SBCIBolted.Fa2;
            //end distance in web
            double We1 = SBCIBolted.We1; double We2 = SBCIBolted.We2;
            //edge distance in web
            double Wa1 = SBCIBolted.Wa1; double Wa2 = SBCIBolted.Wa2;

            //properties of flange bolt
            double dt = BoltedConnection.Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[0];
            // The property array is fetched again for each index. Of these values, only wf (index
            // 3) and wmax (index 5) enter the vertical shift of the origin below.
            double db = BoltedConnection.Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[1];
            double fe = BoltedConnection.Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[2];
            double wf = BoltedConnection.Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[3];
            double wn = BoltedConnection.Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[4];
            double wmax = BoltedConnection.Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[5];
            //bolt number
            int n = SBCIBolted.FBoltN; int nx = SBCIBolted.WBoltNx; int ny = SBCIBolted.WBoltNy;

            // If the web hole diameter string does not parse, TryParse leaves dw at 0.
            double dw = 0.0;
            double.TryParse(BoltedConnection.Bolt.GetHoleDia(SBCIBolted.WebBoltDia), out dw);

            AcadPolyline pLine;
            AcadCircle circle;
            AcadText text;

            // Setting ActiveLayer before any AddPolyline or AddText call puts every entity drawn
            // below on the layer found at LayerIndex.
            AcadLayers acadLayers = AcadDoc.Layers;
            AcadDoc.ActiveLayer = acadLayers.Item(LayerIndex);

            //start here
            double strty1 = y1;
            double strtx1 = x1;

            //draw major dimension
            y1 = y1 - t - h - t - t1 - wf - wmax - 3 - 17 - 40 - 150 + 17;
            // The origin drops by 2t + h + t1 + wf + wmax + 193 (the constants 3 + 17 + 40 + 150 -
            // 17) and moves right by twice the doubled flange bolt width plus 160. For example,
            // Fe2 = 40, Fa2 = 60, n = 2 gives ((40 + 60 + 40) * 2 + 10 + 150) * 2 = 880.
            x1 = x1 + ((Fe2 + (n - 1) * Fa2 + Fe2) * 2 + 10 + 150) * 2;// 150 for draw heading

            // Ticks are short vertical polylines running from y1 - 2 to y1 + 2. Mirror adds a
            // reflected copy about the axis x1 + W + 5 and leaves the original in place, so this
            // tick at x1 also marks the far end at x1 + 2W + 10.
            double[] P1 = { x1, y1 + 2, 0, x1, y1 - 2, 0 };
            pLine = AcadDoc.ModelSpace.AddPolyline(P1);
            pLine.Mirror(new double[] { x1 + We2 + (nx - 1) * Wa2 + We2 + 5, y1, 0 }, new double[] { x1 + We2 + (nx - 1) * Wa2 + We2 + 5, y1 + 10, 0 });

            // The tick at x1 + W reflects to x1 + W + 10, which gives two copies of the row, each
            // W wide, with a 10 unit gap between them. For example, We2 = 40, nx = 2, Wa2 = 100
            // gives W = 180 and an axis at x1 + 185, with ticks at 0, 180, 190 and 370 from x1.
            P1 = new double[] { x1 + We2 + (nx - 1) * Wa2 + We2, y1 + 2, 0, x1 + We2 + (nx - 1) * Wa2 + We2, y1 - 2, 0 };
            pLine = AcadDoc.ModelSpace.AddPolyline(P1);
            pLine.Mirror(new double[] { x1 + We2 + (nx - 1) * Wa2 + We2 + 5, y1, 0 }, new double[] { x1 + We2 + (nx - 1) * Wa2 + We2 + 5, y1 + 10, 0 });

            // The base line already spans the full 2(W + 5), so its reflection lands on the same
            // span.
            P1 = new double[] { x1, y1, 0, x1 + (We2 + (nx - 1) * Wa2 + We2 + 5) * 2, y1, 0 };
            pLine = AcadDoc.ModelSpace.AddPolyline(P1);
            pLine.Mirror(new double[] { x1 + We2 + (nx - 1) * Wa2 + We2 + 5, y1, 0 }, new double[] { x1 + We2 + (nx - 1) * Wa2 + We2 + 5, y1 + 10, 0 });

            // Draws one tick per web bolt column at x1 + We2 + (i - 1) * Wa2, and each tick is
            // reflected into the second copy. With nx = 0 the loop draws none.
            for (int i = 1; i <= nx; i++)
            {
                P1 = new double[] { x1 + We2 + (i - 1) * Wa2, y1 - 2, 0, x1 + We2 + (i - 1) * Wa2, y1 + 2, 0 };
                pLine = AcadDoc.ModelSpace.AddPolyline(P1);
                pLine.Mirror(new double[] { x1 + We2 + (nx - 1) * Wa2 + We2 + 5, y1, 0 }, new double[] { x1 + We2 + (nx - 1) * Wa2 + We2 + 5, y1 + 10, 0 });
            }

            // Labels sit 10 above the base line at text height 17. Their left-aligned insertion
            // points are at the middle of each span, so the text runs to the right of centre.
            P1 = new double[] { x1 + We2 / 2, y1 + 10, 0 };
            text = AcadDoc.ModelSpace.AddText(We2.ToString(), P1, 17);
            text.Mirror(new double[] { x1 + We2 + (nx - 1) * Wa2 + We2 + 5, y1, 0 }, new double[] { x1 + We2 + (nx - 1) * Wa2 + We2 + 5, y1 + 10, 0 });

            // Places the right end distance label over the last We2 span, which starts at x1 + We2
            // + (nx - 1) * Wa2.
            P1 = new double[] { x1 + We2 + (nx - 1) * Wa2 + We2 / 2, y1 + 10, 0 };
            text = AcadDoc.ModelSpace.AddText(We2.ToString(), P1, 17);
            text.Mirror(new double[] { x1 + We2 + (nx - 1) * Wa2 + We2 + 5, y1, 0 }, new double[] { x1 + We2 + (nx - 1) * Wa2 + We2 + 5, y1 + 10, 0 });

            // Writes one label per bolt pitch, nx - 1 in all, so a single column (nx = 1) gets no
            // pitch labels.
            for (int i = 1; i <= nx - 1; i++)
            {
                P1 = new double[] { x1 + We2 + (i - 1) * Wa2 + Wa2 / 2, y1 + 10, 0 };
                text = AcadDoc.ModelSpace.AddText(Wa2.ToString(), P1, 17);
                text.Mirror(new double[] { x1 + We2 + (nx - 1) * Wa2 + We2 + 5, y1, 0 }, new double[] { x1 + We2 + (nx - 1) * Wa2 + We2 + 5, y1 + 10, 0 });
            }
            // The overall width row sits 40 above the chain. The ticks at x1 and their reflections
            // at x1 + 2(W + 5) bound it.
            P1 = new double[] { x1, y1 + 40 - 2, 0, x1, y1 + 40 + 2, 0 };
            pLine = AcadDoc.ModelSpace.AddPolyline(P1);
            pLine.Mirror(new double[] { x1 + We2 + (nx - 1) * Wa2 + We2 + 5, y1, 0 }, new double[] { x1 + We2 + (nx - 1) * Wa2 + We2 + 5, y1 + 10, 0 });
            P1 = new double[] { x1, y1 + 40 - 2, 0, x1, y1 + 40 + 2, 0 };
            pLine = AcadDoc.ModelSpace.AddPolyline(P1);
            pLine.Mirror(new double[] { x1 + We2 + (nx - 1) * Wa2 + We2 + 5, y1, 0 }, new double[] { x1 + We2 + (nx - 1) * Wa2 + We2 + 5, y1 + 10, 0 });
            // The overall width covers both copies, the gap and the 5 unit margins: 2(W + 5),
            // which is 370 in the example above.
            double p = (We2 + (nx - 1) * Wa2 + We2 + 5) * 2;

            // Written once at the mirror axis and not reflected, because it describes the whole
            // span.
            P1 = new double[] { x1 + We2 + (nx - 1) * Wa2 + We2 + 5, y1 + 40 + 10, 0 };
            text = AcadDoc.ModelSpace.AddText(p.ToString(), P1, 17);

            // The overall dimension line is drawn once across the full width, with no mirrored
            // copy.
            P1 = new double[] { x1, y1 + 40, 0, x1 + (We2 + (nx - 1) * Wa2 + We2 + 5) * 2, y1 + 40, 0 };
            pLine = AcadDoc.ModelSpace.AddPolyline(P1);


            //draw height dimension of plate

            x1 = x1 - 17;
            // The first height chain sits 17 left of and 17 below the shifted origin. It runs down
            // from y1 over H = We1 + (ny - 1) * Wa1 + We1.
            y1 = y1 - 17;

            // End tick at the top of the height chain. The next polyline closes it at y1 - H.
            P1 = new double[] { x1 - 2, y1, 0, x1 + 2, y1, 0 };
            pLine = AcadDoc.ModelSpace.AddPolyline(P1);

            P1 = new double[] { x1 - 2, y1 - We1 - (ny - 1) * Wa1 - We1, 0, x1 + 2, y1 - We1 - (ny - 1) * Wa1 - We1, 0 };
            pLine = AcadDoc.ModelSpace.AddPolyline(P1);

            // The vertical dimension line joins the two end ticks.
            P1 = new double[] { x1, y1, 0, x1, y1 - We1 - (ny - 1) * Wa1 - We1, 0 };
            pLine = AcadDoc.ModelSpace.AddPolyline(P1);

            // Draws one horizontal tick per web bolt row at y1 - We1 - (i - 1) * Wa1. With ny = 0
            // the loop draws none.
            for (int i = 1; i <= ny; i++)
            {
                P1 = new double[] { x1 - 2, y1 - We1 - (i - 1) * Wa1, 0, x1 + 2, y1 - We1 - (i - 1) * Wa1, 0 };
                pLine = AcadDoc.ModelSpace.AddPolyline(P1);
            }

            // Height labels sit 10 left of the line and are turned a quarter turn about their own
            // insertion point, so they read upward without moving off that point.
            P1 = new double[] { x1 - 10, y1 - We1 / 2, 0 };
            text = AcadDoc.ModelSpace.AddText(We1.ToString(), P1, 17);
            text.Rotate(P1, Math.PI / 2);

            // The bottom end distance label sits at y1 - We1 - (ny - 1) * Wa1 - 17. For example,
            // We1 = 50, ny = 3, Wa1 = 80 places it at y1 - 227 on a chain of H = 260.
            P1 = new double[] { x1 - 10, y1 - We1 / 2 - (ny - 1) * Wa1 - We1 / 2 - 17, 0 };
            text = AcadDoc.ModelSpace.AddText(We1.ToString(), P1, 17);
            text.Rotate(P1, Math.PI / 2);

            // Writes one pitch label per gap between rows, ny - 1 in all. Each sits at y1 - We1 -
            // (i - 1) * Wa1 - We1 / 2 - 17 and is rounded with Math.Round, which sends halves to
            // the nearest even number.
            for (int i = 1; i <= ny - 1; i++)
            {
                P1 = new double[] { x1 - 10, y1 - We1 - (i - 1) * Wa1 - We1 / 2 - 17, 0 };
                text = AcadDoc.ModelSpace.AddText(Math.Round(Wa1).ToString(), P1, 17);
                text.Rotate(P1, Math.PI / 2);
            }

            //draw height dimension of plate
            x1 = x1 - 40;

            // The second chain, 40 further left, spans the same H but has no intermediate ticks,
            // so it shows one overall span.
            P1 = new double[] { x1 - 2, y1, 0, x1 + 2, y1, 0 };
            pLine = AcadDoc.ModelSpace.AddPolyline(P1);

            P1 = new double[] { x1 - 2, y1 - We1 - (ny - 1) * Wa1 - We1, 0, x1 + 2, y1 - We1 - (ny - 1) * Wa1 - We1, 0 };
            pLine = AcadDoc.ModelSpace.AddPolyline(P1);

            P1 = new double[] { x1, y1, 0, x1, y1 - We1 - (ny - 1) * Wa1 - We1, 0 };
            pLine = AcadDoc.ModelSpace.AddPolyline(P1);

            // q is assigned here but never read.
            double q = h1;

            // This outer chain is labelled with h1 and centred on h1 / 2, so the text follows h1
            // while the line length follows H.
            P1 = new double[] { x1 - 10, y1 - h1 / 2, 0 };
            text = AcadDoc.ModelSpace.AddText(h1.ToString(), P1, 17);
            text.Rotate(P1, Math.PI / 2);

            //name of connection
            text = AcadDoc.ModelSpace.AddText("P3", new double[] { x1 + 40 + 17, y1 - h1 - 85, 0 }, 25);
            // The title "P3" at height 25 sits 57 right of the outer chain and 85 below y1 - h1.
            // The underline runs 25 below the title's insertion point and is 100 units long.
            P1 = new double[] { x1 + 40 + 17, y1 - h1 - 85 - 25, 0, x1 + 40 + 17 + 100, y1 - h1 - 85 - 25, 0 };
            pLine = AcadDoc.ModelSpace.AddPolyline(P1);
            // SetWidth(0, 5, 5) gives segment 0 a constant width of 5, which draws the underline
            // as a heavy bar.
            pLine.SetWidth(0, 5, 5);
        }

        /// <summary>
        /// Keeps SBCIWelded.t in step with this box, using 15 as the default, and repaints
        /// DrawPanel.
        /// </summary>
        private void SBC_IW_tf_TxtBox_TextChanged(object sender, EventArgs e)
        {
            String s = SBC_IW_tf_TxtBox.Text;

            // Only an exactly empty string is replaced here. Whitespace-only text skips this and
            // then fails TryParse, which shows the message before resetting. The assignment
            // re-raises TextChanged, so a nested pass stores 15 first.
            if (string.IsNullOrWhiteSpace(s))
            {
                if (SBC_IW_tf_TxtBox.Text == "") SBC_IW_tf_TxtBox.Text = "15";
            }

            double num = 0;
            // TryParse follows the current culture's number format and leaves num at 0 on failure.
            bool result = double.TryParse(SBC_IW_tf_TxtBox.Text, out num);
            if (result)
            {
                // Zero is accepted; only negative values are rejected.
                if (num < 0)
                {
                    MessageBox.Show("Please enter a valid number.", "Information",
                                                  MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SBC_IW_tf_TxtBox.Text = "15";

                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.", "Information",
                                                  MessageBoxButtons.OK, MessageBoxIcon.Information);
                SBC_IW_tf_TxtBox.Text = "15";
            }
            // Text is read again instead of using num, because the branches above may have
            // replaced it. Here it holds either the accepted input or "15", so the parse succeeds.
            double t = 0.0;
            double.TryParse(SBC_IW_tf_TxtBox.Text, out t);
            SBCIWelded.t = t;
            // Invalidate only queues a repaint. DrawPanel's paint code then draws from the updated
            // SBCIWelded values.
            DrawPanel.Invalidate();
        }
        /// <summary>
        /// Same pattern for SBCIWelded.b, with 150 as the default.
        /// </summary>
        private void SBC_IW_bf_TxtBox_TextChanged(object sender, EventArgs e)
        {
            String s = SBC_IW_bf_TxtBox.Text;

            if (string.IsNullOrWhiteSpace(s))
            {
                // A cleared box becomes "150". The nested pass stores it and repaints before this
                // pass stores it again.
                if (SBC_IW_bf_TxtBox.Text == "") SBC_IW_bf_TxtBox.Text = "150";
            }

            double num = 0;
            bool result = double.TryParse(SBC_IW_bf_TxtBox.Text, out num);
            if (result)
            {
                if (num < 0)
                {
                    MessageBox.Show("Please enter a valid number.", "Information",
                                                  MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SBC_IW_bf_TxtBox.Text = "150";
                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.", "Information",
                                                  MessageBoxButtons.OK, MessageBoxIcon.Information);
                SBC_IW_bf_TxtBox.Text = "150";
            }
            // Parses the current text, now either the valid input or "150", and writes it to b.
            double b = 0.0;
            double.TryParse(SBC_IW_bf_TxtBox.Text, out b);
            SBCIWelded.b = b;

            DrawPanel.Invalidate();
        }
        /// <summary>
        /// Same pattern, writing the tw box to SBCIWelded.s with 10 as the default.
        /// </summary>
        private void SBC_IW_tw_TxtBox_TextChanged(object sender, EventArgs e)
        {
            String s = SBC_IW_tw_TxtBox.Text;

            if (string.IsNullOrWhiteSpace(s))
            {
                if (SBC_IW_tw_TxtBox.Text == "") SBC_IW_tw_TxtBox.Text = "10";
            }

            double num = 0;
            // A bad entry raises the message once: the nested pass triggered by the reset sees the
            // valid "10" and shows nothing.
            bool result = double.TryParse(SBC_IW_tw_TxtBox.Text, out num);
            if (result)
            {
                if (num < 0)
                {
                    MessageBox.Show("Please enter a valid number.", "Information",
                                                  MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SBC_IW_tw_TxtBox.Text = "10";

                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.", "Information",
                                                  MessageBoxButtons.OK, MessageBoxIcon.Information);
                SBC_IW_tw_TxtBox.Text = "10";
            }
            // The value lands in SBCIWelded.s, not a field named tw.
            double tw = 0.0;
            double.TryParse(SBC_IW_tw_TxtBox.Text, out tw);
            SBCIWelded.s = tw;
            DrawPanel.Invalidate();
        }
        /// <summary>
        /// Same pattern for SBCIWelded.h, with 300 as the default.
        /// </summary>
        private void SBC_IW_hw_TxtBox_TextChanged(object sender, EventArgs e)
        {
            String s = SBC_IW_hw_TxtBox.Text;

            if (string.IsNullOrWhiteSpace(s))
            {
                if (SBC_IW_hw_TxtBox.Text == "") SBC_IW_hw_TxtBox.Text = "300";
            }

            double num = 0;
            bool result = double.TryParse(SBC_IW_hw_TxtBox.Text, out num);
            if (result)
            {
                // A negative value such as -5 parses, shows the message and is replaced by "300".
                if (num < 0)
                {
                    MessageBox.Show("Please enter a valid number.", "Information",
                                                  MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SBC_IW_hw_TxtBox.Text = "300";
                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.", "Information",
                                                  MessageBoxButtons.OK, MessageBoxIcon.Information);
                SBC_IW_hw_TxtBox.Text = "300";
            }
            double h = 0.0;
            double.TryParse(SBC_IW_hw_TxtBox.Text, out h);
            SBCIWelded.h = h;

            DrawPanel.Invalidate();
        }
        /// <summary>
        /// Same pattern for SBCIWelded.t1, with 10 as the default.
        /// </summary>
        private void SBC_IW_tfp_TxtBox_TextChanged(object sender, EventArgs e)
        {
            String s = SBC_IW_tfp_TxtBox.Text;

            if (string.IsNullOrWhiteSpace(s))
            {
                if (SBC_IW_tfp_TxtBox.Text == "") SBC_IW_tfp_TxtBox.Text = "10";
            }

            double num = 0;
            bool result = double.TryParse(SBC_IW_tfp_TxtBox.Text, out num);
            if (result)
            {
                if (num < 0)
                {
                    MessageBox.Show("Please enter a valid number.", "Information",
                                                  MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SBC_IW_tfp_TxtBox.Text = "10";

                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.", "Information",
                                                  MessageBoxButtons.OK, MessageBoxIcon.Information);
                SBC_IW_tfp_TxtBox.Text = "10";
            }
            // After any correction the text is the input or "10", and that is what t1 receives.
            double t1 = 0.0;
            double.TryParse(SBC_IW_tfp_TxtBox.Text, out t1);
            SBCIWelded.t1 = t1;
            DrawPanel.Invalidate();
        }
        /// <summary>
        /// Same pattern for SBCIWelded.b1, with 180 as the default.
        /// </summary>
        private void SBC_IW_bfp_TxtBox_TextChanged(object sender, EventArgs e)
        {
            String s = SBC_IW_bfp_TxtBox.Text;

            if (string.IsNullOrWhiteSpace(s))
            {
                if (SBC_IW_bfp_TxtBox.Text == "") SBC_IW_bfp_TxtBox.Text = "180";
            }

            double num = 0;
            // Text that fails to parse, such as letters, shows the message and resets to "180".
            bool result = double.TryParse(SBC_IW_bfp_TxtBox.Text, out num);
            if (result)
            {
                if (num < 0)
                {
                    MessageBox.Show("Please enter a valid number.", "Information",
                                                  MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SBC_IW_bfp_TxtBox.Text = "180";

                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.", "Information",
                                                  MessageBoxButtons.OK, MessageBoxIcon.Information);
                SBC_IW_bfp_TxtBox.Text = "180";
            }
            double b1 = 0.0;
            double.TryParse(SBC_IW_bfp_TxtBox.Text, out b1);
            SBCIWelded.b1 = b1;

            DrawPanel.Invalidate();
        }
        /// <summary>
        /// Same pattern, writing the twp box to SBCIWelded.s1 with 10 as the default.
        /// </summary>
        private void SBC_IW_twp_TxtBox_TextChanged(object sender, EventArgs e)
        {
            String s = SBC_IW_twp_TxtBox.Text;

            if (string.IsNullOrWhiteSpace(s))
            {
                if (SBC_IW_twp_TxtBox.Text == "") SBC_IW_twp_TxtBox.Text = "10";
            }

            double num = 0;
            bool result = double.TryParse(SBC_IW_twp_TxtBox.Text, out num);
            if (result)
            {
                if (num < 0)
                {
                    MessageBox.Show("Please enter a valid number.", "Information",
                                                  MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SBC_IW_twp_TxtBox.Text = "10";

                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.", "Information",
                                                  MessageBoxButtons.OK, MessageBoxIcon.Information);
                SBC_IW_twp_TxtBox.Text = "10";
            }
            // s1 receives the accepted value; zero passes through unchanged.
            double s1 = 0.0;
            double.TryParse(SBC_IW_twp_TxtBox.Text, out s1);
            SBCIWelded.s1 = s1;
            DrawPanel.Invalidate();
        }
        /// <summary>
        /// Same pattern for SBCIWelded.h1, with 250 as the default.
        /// </summary>
        private void SBC_IW_hwp_TxtBox_TextChanged(object sender, EventArgs e)
        {
            String s = SBC_IW_hwp_TxtBox.Text;

            if (string.IsNullOrWhiteSpace(s))
            {
                if (SBC_IW_hwp_TxtBox.Text == "") SBC_IW_hwp_TxtBox.Text = "250";
            }

            double num = 0;
            bool result = double.TryParse(SBC_IW_hwp_TxtBox.Text, out num);
            // A parsed value of 0 is kept, since only negative numbers trigger the reset.
            if (result)
            {
                if (num < 0)
                {
                    MessageBox.Show("Please enter a valid number.", "Information",
                                                  MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SBC_IW_hwp_TxtBox.Text = "250";

                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.", "Information",
                                                  MessageBoxButtons.OK, MessageBoxIcon.Information);
                SBC_IW_hwp_TxtBox.Text = "250";
            }
            double h1 = 0.0;
            double.TryParse(SBC_IW_hwp_TxtBox.Text, out h1);
            SBCIWelded.h1 = h1;
            DrawPanel.Invalidate();
        }
        /// <summary>
        /// Same pattern for SBCIWelded.L, with 5000 as the default. It repaints DrawPanel1 rather
        /// than DrawPanel.
        /// </summary>
        private void SBC_IW_L_TxtBox_TextChanged(object sender, EventArgs e)
        {
            String s = SBC_IW_L_TxtBox.Text;

            if (string.IsNullOrWhiteSpace(s))
            {
                if (SBC_IW_L_TxtBox.Text == "") SBC_IW_L_TxtBox.Text = "5000";
            }

            double num = 0;
            bool result = double.TryParse(SBC_IW_L_TxtBox.Text, out num);
            if (result)
            {
                if (num < 0)
                {
                    MessageBox.Show("Please enter a valid number.", "Information",
                                                  MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SBC_IW_L_TxtBox.Text = "5000";
                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.", "Information",
                                                  MessageBoxButtons.OK, MessageBoxIcon.Information);
                SBC_IW_L_TxtBox.Text = "5000";
            }
            double L = 0.0;
            double.TryParse(SBC_IW_L_TxtBox.Text, out L);
            SBCIWelded.L = L;

            // Only DrawPanel1 is invalidated, so DrawPanel keeps its current picture until
            // something else repaints it.
            DrawPanel1.Invalidate();
        }
        /// <summary>
        /// Same pattern for SBCIWelded.La, with 1500 as the default, and also repaints DrawPanel1.
        /// </summary>
        private void SBC_IW_La_TxtBox_TextChanged(object sender, EventArgs e)
        {
            String s = SBC_IW_La_TxtBox.Text;

            if (string.IsNullOrWhiteSpace(s))
            {
                if (SBC_IW_La_TxtBox.Text == "") SBC_IW_La_TxtBox.Text = "1500";
            }

            double num = 0;
            bool result = double.TryParse(SBC_IW_La_TxtBox.Text, out num);
            if (result)
            {
                if (num < 0)
                {
                    MessageBox.Show("Please enter a valid number.", "Information",
                                                  MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SBC_IW_La_TxtBox.Text = "1500";
                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.", "Information",
                                                  MessageBoxButtons.OK, MessageBoxIcon.Information);
                SBC_IW_La_TxtBox.Text = "1500";
            }
            double La = 0.0;
            double.TryParse(SBC_IW_La_TxtBox.Text, out La);
            SBCIWelded.La = La;
            // Queues a repaint of DrawPanel1 only.
            DrawPanel1.Invalidate();
        }
        /// <summary>
        /// Same pattern for SBCIWelded.Pu, with 5000 as the default, and repaints DrawPanel.
        /// </summary>
        private void SBC_IW_Pu_TxtBox_TextChanged(object sender, EventArgs e)
        {
            String s = SBC_IW_Pu_TxtBox.Text;

            if (string.IsNullOrWhiteSpace(s))
            {
                if (SBC_IW_Pu_TxtBox.Text == "") SBC_IW_Pu_TxtBox.Text = "5000";
            }

            double num = 0;
            bool result = double.TryParse(SBC_IW_Pu_TxtBox.Text, out num);
            // An empty box never reaches this test with empty text, because the nested pass has
            // already replaced it with "5000".
            if (result)
            {
                if (num < 0)
                {
                    MessageBox.Show("Please enter a valid number.", "Information",
                                                  MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SBC_IW_Pu_TxtBox.Text = "5000";
                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.", "Information",
                                                  MessageBoxButtons.OK, MessageBoxIcon.Information);
                SBC_IW_Pu_TxtBox.Text = "5000";
            }
            double Pu = 0.0;
            double.TryParse(SBC_IW_Pu_TxtBox.Text, out Pu);
            SBCIWelded.Pu = Pu;

            DrawPanel.Invalidate();
        }
        /// <summary>
        /// Same pattern for SBCIWelded.W, with 1500 as the default.
        /// </summary>
        private void SBC_IW_W_TxtBox_TextChanged(object sender, EventArgs e)
        {
            String s = SBC_IW_W_TxtBox.Text;

            if (string.IsNullOrWhiteSpace(s))
            {
                if (SBC_IW_W_TxtBox.Text == "") SBC_IW_W_TxtBox.Text = "1500";
            }

            double num = 0;
            bool result = double.TryParse(SBC_IW_W_TxtBox.Text, out num);
            if (result)
            {
                if (num < 0)
                {
                    MessageBox.Show("Please enter a valid number.", "Information",
                                                  MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SBC_IW_W_TxtBox.Text = "1500";

                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.", "Information",
                                                  MessageBoxButtons.OK, MessageBoxIcon.Information);
                SBC_IW_W_TxtBox.Text = "1500";
            }
            // W receives the accepted input or "1500".
            double W = 0.0;
            double.TryParse(SBC_IW_W_TxtBox.Text, out W);
            SBCIWelded.W = W;

            DrawPanel.Invalidate();
        }
        /// <summary>
        /// Same pattern, but the value goes to Mat.PlateFy with 2400 as the default.
        /// </summary>
        private void SBC_IW_Fy_TxtBox_TextChanged(object sender, EventArgs e)
        {
            String s = SBC_IW_Fy_TxtBox.Text;

            if (string.IsNullOrWhiteSpace(s))
            {
                if (SBC_IW_Fy_TxtBox.Text == "") SBC_IW_Fy_TxtBox.Text = "2400";
            }

            double num = 0;
            bool result = double.TryParse(SBC_IW_Fy_TxtBox.Text, out num);
            if (result)
            {
                if (num < 0)
                {
                    MessageBox.Show("Please enter a valid number.", "Information",
                                                  MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SBC_IW_Fy_TxtBox.Text = "2400";
                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.", "Information",
                                                  MessageBoxButtons.OK, MessageBoxIcon.Information);
                SBC_IW_Fy_TxtBox.Text = "2400";
            }
            double Fy = 0.0;
            double.TryParse(SBC_IW_Fy_TxtBox.Text, out Fy);
            // No panel is invalidated here, so the change shows up only when something else reads
            // Mat.PlateFy.
            Mat.PlateFy = Fy;
        }
        /// <summary>
        /// Same pattern for Mat.PlateFu, with 3700 as the default. Like the Fy handler, it triggers
        /// no repaint.
        /// </summary>
        private void SBC_IW_Fu_TxtBox_TextChanged(object sender, EventArgs e)
        {
            String s = SBC_IW_Fu_TxtBox.Text;

            if (string.IsNullOrWhiteSpace(s))
            {
                if (SBC_IW_Fu_TxtBox.Text == "") SBC_IW_Fu_TxtBox.Text = "3700";
            }

            double num = 0;
            bool result = double.TryParse(SBC_IW_Fu_TxtBox.Text, out num);
            // Unparsable text falls to the else branch, shows the message and resets to "3700".
            if (result)
            {
                if (num < 0)
                {
                    MessageBox.Show("Please enter a valid number.", "Information",
                                                  MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SBC_IW_Fu_TxtBox.Text = "3700";

                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.", "Information",
                                                  MessageBoxButtons.OK, MessageBoxIcon.Information);
                SBC_IW_Fu_TxtBox.Text = "3700";
            }
            double Fu = 0.0;
            double.TryParse(SBC_IW_Fu_TxtBox.Text, out Fu);
            Mat.PlateFu = Fu;
        }
        /// <summary>
        /// Same pattern, writing this box to SBCIWelded.WeldPlateOnFlange with 5 as the default.
        /// </summary>
        private void SBC_IW_WeldFlange_TxtBox_TextChanged(object sender, EventArgs e)
        {
            String s = SBC_IW_WeldFlange_TxtBox.Text;

            if (string.IsNullOrWhiteSpace(s))
            {
                if (SBC_IW_WeldFlange_TxtBox.Text == "") SBC_IW_WeldFlange_TxtBox.Text = "5";
            }

            double num = 0;
            bool result = double.TryParse(SBC_IW_WeldFlange_TxtBox.Text, out num);
            if (result)
            {
                if (num < 0)
                {
                    MessageBox.Show("Please enter a valid number.", "Information",
                                                  MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SBC_IW_WeldFlange_TxtBox.Text = "5";

                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.", "Information",
                                                  MessageBoxButtons.OK, MessageBoxIcon.Information);
                SBC_IW_WeldFlange_TxtBox.Text = "5";
            }
            double WeldFlange = 0.0;
            double.TryParse(SBC_IW_WeldFlange_TxtBox.Text, out WeldFlange);
            // The field name differs from the box name; this is the only write to
            // WeldPlateOnFlange here.
            SBCIWelded.WeldPlateOnFlange = WeldFlange;

            DrawPanel.Invalidate();
        }
        /// <summary>
        /// Same pattern, writing this box to SBCIWelded.WeldPlateOnWeb with 5 as the default.
        /// </summary>
        private void SBC_IW_WeldWeb_TxtBox_TextChanged(object sender, EventArgs e)
        {
            String s = SBC_IW_WeldWeb_TxtBox.Text;

            if (string.IsNullOrWhiteSpace(s))
            {
                if (SBC_IW_WeldWeb_TxtBox.Text == "") SBC_IW_WeldWeb_TxtBox.Text = "5";
            }

            double num = 0;
            bool result = double.TryParse(SBC_IW_WeldWeb_TxtBox.Text, out num);
            if (result)
            {
                if (num < 0)
                {
                    MessageBox.Show("Please enter a valid number.", "Information",
                                                  MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SBC_IW_WeldWeb_TxtBox.Text = "5";

                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.", "Information",
                                                  MessageBoxButtons.OK, MessageBoxIcon.Information);
                SBC_IW_WeldWeb_TxtBox.Text = "5";
            }
            // WeldPlateOnWeb receives the accepted input or "5".
            double WeldWeb = 0.0;
            double.TryParse(SBC_IW_WeldWeb_TxtBox.Text, out WeldWeb);
            SBCIWelded.WeldPlateOnWeb = WeldWeb;

            DrawPanel.Invalidate();
        }
        /// <summary>
        /// Same pattern for SBCIWelded.Lf, with 400 as the default.
        /// </summary>
        private void SBC_IW_Lf_TxtBox_TextChanged(object sender, EventArgs e)
        {
            String s = SBC_IW_Lf_TxtBox.Text;

            if (string.IsNullOrWhiteSpace(s))
            {
                if (SBC_IW_Lf_TxtBox.Text == "") SBC_IW_Lf_TxtBox.Text = "400";
            }

            double num = 0;
            // On failure num is 0, but the else branch resets the text anyway, so that 0 is never
            // stored.
            bool result = double.TryParse(SBC_IW_Lf_TxtBox.Text, out num);
            if (result)
            {
                if (num < 0)
                {
                    MessageBox.Show("Please enter a valid number.", "Information",
                                                  MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SBC_IW_Lf_TxtBox.Text = "400";
                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.", "Information",
                                                  MessageBoxButtons.OK, MessageBoxIcon.Information);
                SBC_IW_Lf_TxtBox.Text = "400";
            }
            double Lf = 0.0;
            double.TryParse(SBC_IW_Lf_TxtBox.Text, out Lf);
            SBCIWelded.Lf = Lf;
            DrawPanel.Invalidate();
        }
        /// <summary>
        /// Same pattern for SBCIWelded.Lw, with 200 as the default.
        /// </summary>
        private void SBC_IW_Lw_TxtBox_TextChanged(object sender, EventArgs e)
        {
            String s = SBC_IW_Lw_TxtBox.Text;

            if (string.IsNullOrWhiteSpace(s))
            {
                if (SBC_IW_Lw_TxtBox.Text == "") SBC_IW_Lw_TxtBox.Text = "200";
            }

            double num = 0;
            bool result = double.TryParse(SBC_IW_Lw_TxtBox.Text, out num);
            if (result)
            {
                if (num < 0)
                {
                    MessageBox.Show("Please enter a valid number.", "Information",
                                                  MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SBC_IW_Lw_TxtBox.Text = "200";

                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.", "Information",
                                                  MessageBoxButtons.OK, MessageBoxIcon.Information);
                SBC_IW_Lw_TxtBox.Text = "200";
            }
            // The value is parsed from the possibly reset text and then stored before DrawPanel
            // repaints.
            double Lw = 0.0;
            double.TryParse(SBC_IW_Lw_TxtBox.Text, out Lw);
            SBCIWelded.Lw = Lw;
            DrawPanel.Invalidate();
        }
    }
}
