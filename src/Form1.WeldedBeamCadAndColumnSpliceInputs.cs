/*
 * Turns form input into model values and model values into an AutoCAD drawing.
 * CreateCadFileSBCIWelded runs only when an AutoCAD application and document are both open. It
 * reads the section and plate sizes from SBCIWelded and sends them through a fixed sequence of
 * DrawInCad_SBC_IWelded calls at two base points, then releases both COM references. Every other
 * method is a TextChanged handler for a bolted column-splice input. Each one puts a default in
 * place of empty, unparsable or negative text, stores the number in an SCCIBolted field,
 * recomputes dependent spacings such as b2, Fa1 or Wa1 where needed, and invalidates DrawPanel.
 * Several handlers also assign other text boxes' Text, which raises those boxes' TextChanged
 * events.
 */
using ConnectionDesign.BoltedConnection.ColumnToColumn;
using ConnectionDesign.WeldedConnection;
using ETABSv1;
using AutoCAD;
using System;
using System.Runtime.InteropServices;
using System.Windows.Forms;


namespace ConnectionDesign
{
    public partial class Form1 : Form
    {

        /// <summary>
        /// Draws two views of the welded connection into the open AutoCAD document, one after the
        /// other along X, and then shows a confirmation message. If either AcadApp or AcadDoc is
        /// null, nothing is drawn and no message appears.
        /// </summary>
        private void CreateCadFileSBCIWelded()
        {
            if (AcadApp != null && AcadDoc != null)
            {
                // Every size is copied into locals once, so all draw calls below see the same
                // values. b, t, h and s belong to the member, b1, t1, s1 and h1 to the plates, and
                // Lf and Lw are the lengths passed to the second group of calls.
                double FlangeWidth = SBCIWelded.b;
                double FlangeThickness = SBCIWelded.t;
                double WebDepth = SBCIWelded.h;
                double WebThickness = SBCIWelded.s;

                double FlangeWidth_Pl = SBCIWelded.b1;
                double FlangeThickness_Pl = SBCIWelded.t1;
                double WebThickness_Pl = SBCIWelded.s1;
                double WebDepth_Pl = SBCIWelded.h1;
                double BeamLength_Flange = SBCIWelded.Lf;
                double BeamLength_Web = SBCIWelded.Lw;
                double WeldPlateOnFlange = SBCIWelded.WeldPlateOnFlange;
                double WeldPlateOnWeb = SBCIWelded.WeldPlateOnWeb;

                //BasePoint
                double BasePointX = 400;
                // The first view is anchored at (400, 200) in drawing units. The Y coordinate
                // stays fixed for both views, and only X is advanced later.
                double BasePointY = 200;

                //AutoCad
                DrawInCad_SBC_IWelded.DrawIBeamCad(BasePointX, BasePointY, FlangeWidth, FlangeThickness, WebDepth, WebThickness, 1, AcadDoc);
                // The trailing integers passed to the draw calls (1, 2 and 4) are the layers: the
                // section, the plates and the dimensions each get their own.
                DrawInCad_SBC_IWelded.DrawPlateOnBeamCad(BasePointX, BasePointY, FlangeWidth_Pl, FlangeThickness_Pl, WebDepth_Pl, WebThickness_Pl, FlangeWidth, FlangeThickness, WebDepth, WebThickness, 2, AcadDoc);
                DrawInCad_SBC_IWelded.DrawDimCad(BasePointX, BasePointY, FlangeWidth_Pl, FlangeThickness_Pl, WebDepth_Pl, WebThickness_Pl, FlangeWidth, FlangeThickness, WebDepth, WebThickness, 4, AcadDoc);

                //Beam
                DrawInCad_SBC_IWelded.DrawIBeamCad2(BasePointX, BasePointY, FlangeWidth_Pl, FlangeThickness_Pl, WebDepth_Pl, WebThickness_Pl, FlangeWidth, FlangeThickness, WebDepth, WebThickness, BeamLength_Flange, 1, AcadDoc);
                // The "2" variants take BeamLength_Flange, and the plate and dimension variants
                // also take BeamLength_Web, on top of the section and plate sizes the first three
                // calls use.
                DrawInCad_SBC_IWelded.DrawPlateOnBeamCad2(BasePointX, BasePointY, FlangeWidth_Pl, FlangeThickness_Pl, WebDepth_Pl, WebThickness_Pl, FlangeWidth, FlangeThickness, WebDepth, WebThickness, BeamLength_Flange, BeamLength_Web, 2, AcadDoc);
                DrawInCad_SBC_IWelded.DrawDimCad2(BasePointX, BasePointY, FlangeWidth_Pl, FlangeThickness_Pl, WebDepth_Pl, WebThickness_Pl, FlangeWidth, FlangeThickness, WebDepth, WebThickness, BeamLength_Flange, BeamLength_Web, 4, AcadDoc);

                //BasePoint
                BasePointX = BasePointX + FlangeWidth + 150 + 50 + BeamLength_Flange + 50 + 150;
         
                //Column
                DrawInCad_SBC_IWelded.DrawIBeamCad(BasePointX, BasePointY, FlangeWidth, FlangeThickness, WebDepth, WebThickness, 1, AcadDoc);
                // Together with the section call above, this repeats the first cross-section at a
                // base X moved right by FlangeWidth + Lf + 400, the sum of the constants added on
                // the shift line. With FlangeWidth 300 and Lf 500, X goes from 400 to 1600. This
                // group draws no dimensions.
                DrawInCad_SBC_IWelded.DrawPlateOnBeamCad(BasePointX, BasePointY, FlangeWidth_Pl, FlangeThickness_Pl, WebDepth_Pl, WebThickness_Pl, FlangeWidth, FlangeThickness, WebDepth, WebThickness, 2, AcadDoc);
                // Only this call receives the weld sizes WeldPlateOnFlange and WeldPlateOnWeb,
                // which are read from SBCIWelded above.
                DrawInCad_SBC_IWelded.DrawWeldLabel(BasePointX, BasePointY, FlangeWidth_Pl, FlangeThickness_Pl, WebDepth_Pl, WebThickness_Pl, FlangeWidth, FlangeThickness, WebDepth, WebThickness, BeamLength_Flange, BeamLength_Web, WeldPlateOnFlange, WeldPlateOnWeb, 4, AcadDoc);

                // MessageBox.Show is modal, so the COM release below happens only after the user
                // closes this message.
                MessageBox.Show("The AutoCad drawing is finished", "Information",
                            MessageBoxButtons.OK, MessageBoxIcon.Information);

                // Release AutoCAD objects
                if (AcadApp != null && Marshal.IsComObject(AcadApp))
                    Marshal.ReleaseComObject(AcadApp);
                // Marshal.IsComObject guards each release, because ReleaseComObject throws when
                // given an object that is not a COM wrapper.
                if (AcadDoc != null && Marshal.IsComObject(AcadDoc))
                    Marshal.ReleaseComObject(AcadDoc);
            }
        }



        /// <summary>
        /// Keeps SCCIBolted.ColHeight in step with its text box, with a default of 3200. Unlike the
        /// other handlers here, it does not invalidate DrawPanel.
        /// </summary>
        private void SCC_IB_ColHeight_TxtBox_TextChanged(object sender, EventArgs e)
        {




            // Check if the text is empty or only contains whitespace


            if (string.IsNullOrWhiteSpace(SCC_IB_ColHeight_TxtBox.Text))
            {
                // Apply default if it is empty
                if (SCC_IB_ColHeight_TxtBox.Text == "")
                    SCC_IB_ColHeight_TxtBox.Text = "3200";
            }


            // Only the exact empty string gets the default above. Whitespace-only text falls
            // through to this parse, fails, and takes the message path. Parsing uses the current
            // culture, so the decimal separator follows the system settings. Zero passes the sign
            // test and is accepted.
            double result = 0;
            if (Double.TryParse(SCC_IB_ColHeight_TxtBox.Text, out result))
            {
                // Check if result is negative
                if (result < 0)
                {
                    MessageBox.Show("Please enter a valid number.",
                                "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                    // Assigning Text inside the handler raises TextChanged again. With this
                    // handler attached, a nested run stores the default before this run continues.
                    SCC_IB_ColHeight_TxtBox.Text = "3200";
                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.",
                            "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                SCC_IB_ColHeight_TxtBox.Text = "3200";
            }

            double ColHeight = 0;
            // The text is parsed a second time because it may have been replaced above. By now it
            // holds either a non-negative number the user typed or the default, and that value is
            // what gets stored.
            Double.TryParse(SCC_IB_ColHeight_TxtBox.Text, out ColHeight);

            SCCIBolted.ColHeight = ColHeight;

        }

        /// <summary>
        /// Stores SCCIBolted.t_one, with a default of 15, and queues a repaint of DrawPanel. It
        /// validates in the same way as the column-height handler.
        /// </summary>
        private void SCC_IB_tOne_TxtBox_TextChanged(object sender, EventArgs e)
        {




            // Check if the text is empty or only contains whitespace


            if (string.IsNullOrWhiteSpace(SCC_IB_tOne_TxtBox.Text))
            {
                // Apply default if it is empty
                if (SCC_IB_tOne_TxtBox.Text == "")
                    SCC_IB_tOne_TxtBox.Text = "15";
            }


            double result = 0;
            if (Double.TryParse(SCC_IB_tOne_TxtBox.Text, out result))
            {
                // Check if result is negative
                if (result < 0)
                {
                    MessageBox.Show("Please enter a valid number.",
                                "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SCC_IB_tOne_TxtBox.Text = "15";
                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.",
                            "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                SCC_IB_tOne_TxtBox.Text = "15";
            }

            double t_one = 0;
            Double.TryParse(SCC_IB_tOne_TxtBox.Text, out t_one);

            SCCIBolted.t_one = t_one;
            // Invalidate only schedules a repaint, so the panel redraws after this handler
            // returns.
            DrawPanel.Invalidate();

        }

        /// <summary>
        /// Stores the width b_one, default 300, and updates everything that depends on it: b_two,
        /// b2, Fa1, the b2 text box, and b1 when b1 has fallen below the new width.
        /// </summary>
        private void SCC_IB_bOne_TxtBox_TextChanged(object sender, EventArgs e)
        {




            // Check if the text is empty or only contains whitespace
         

            if (string.IsNullOrWhiteSpace(SCC_IB_bOne_TxtBox.Text))
            {
                // Apply default if it is empty
                if (SCC_IB_bOne_TxtBox.Text == "")
                    SCC_IB_bOne_TxtBox.Text = "300";
            }


            double result = 0;
            if (Double.TryParse(SCC_IB_bOne_TxtBox.Text, out result))
            {
                // Check if result is negative
                if (result < 0)
                {
                    MessageBox.Show("Please enter a valid number.",
                                "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SCC_IB_bOne_TxtBox.Text = "300";
                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.",
                            "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                SCC_IB_bOne_TxtBox.Text = "300";
            }

            double b_one = 0;
            Double.TryParse(SCC_IB_bOne_TxtBox.Text, out b_one);

            // b_two is set equal to b_one on every edit here.
            SCCIBolted.b_one = b_one;
            SCCIBolted.b_two = b_one;

            // b2 is half of (b_one − s_one), less 15, rounded with Math.Round's default to-even
            // rule at midpoints. Example: b_one 300 and s_one 15 give 285/2 − 15 = 127.5, which
            // rounds to 128.
            SCCIBolted.b2 = Math.Round((SCCIBolted.b_one - SCCIBolted.s_one) / 2 - 15);
            // Fa1 = (b2 − 2·(Fe1 − (b1 − b_one)/2)) / (FBoltN_Accross/2 − 1). Example: b2 128, Fe1
            // 50, b1 = b_one = 300 and 4 bolts give (128 − 100)/1 = 28. The > 2 guard skips counts
            // of 2 or fewer, where the divisor would be zero or negative, and Fa1 then keeps its
            // earlier value. This line uses b1 before any raise below.
            if (SCCIBolted.FBoltN_Accross > 2) SCCIBolted.Fa1 = (SCCIBolted.b2 - (SCCIBolted.Fe1 - (SCCIBolted.b1 - SCCIBolted.b_one) / 2) * 2) / (SCCIBolted.FBoltN_Accross / 2 - 1);
            // Writing the rounded b2 into its box raises that box's TextChanged event.
            SCC_IB_b2_TxtBox.Text = (Math.Round((SCCIBolted.b_one - SCCIBolted.s_one) / 2 - 15)).ToString();


            // Keeps b1 at least as wide as b_one. The field is set before the text box, so a
            // handler raised by the Text assignment already reads the raised width.
            if (SCCIBolted.b1 < b_one){

                SCCIBolted.b1 = b_one;
                SCC_IB_b1_TxtBox.Text = (b_one).ToString();

            }
            DrawPanel.Invalidate();
        }

        /// <summary>
        /// Stores s_one, default 15. Because b2 depends on s_one, b2, Fa1 and the b2 text box are
        /// recomputed here as well.
        /// </summary>
        private void SCC_IB_sOne_TxtBox_TextChanged(object sender, EventArgs e)
        {




            // Check if the text is empty or only contains whitespace


            if (string.IsNullOrWhiteSpace(SCC_IB_sOne_TxtBox.Text))
            {
                // Apply default if it is empty
                if (SCC_IB_sOne_TxtBox.Text == "")
                    SCC_IB_sOne_TxtBox.Text = "15";
            }


            double result = 0;
            if (Double.TryParse(SCC_IB_sOne_TxtBox.Text, out result))
            {
                // Check if result is negative
                if (result < 0)
                {
                    MessageBox.Show("Please enter a valid number.",
                                "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SCC_IB_sOne_TxtBox.Text = "15";
                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.",
                            "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                SCC_IB_sOne_TxtBox.Text = "15";
            }

            double s_one = 0;
            Double.TryParse(SCC_IB_sOne_TxtBox.Text, out s_one);

            SCCIBolted.s_one = s_one;

            // Example: b_one 300 and s_one 20 give 280/2 − 15 = 125, with no rounding needed.
            SCCIBolted.b2 = Math.Round((SCCIBolted.b_one - SCCIBolted.s_one) / 2 - 15);
            if (SCCIBolted.FBoltN_Accross > 2) SCCIBolted.Fa1 = (SCCIBolted.b2 - (SCCIBolted.Fe1 - (SCCIBolted.b1 - SCCIBolted.b_one) / 2) * 2) / (SCCIBolted.FBoltN_Accross / 2 - 1);
            SCC_IB_b2_TxtBox.Text = (Math.Round((SCCIBolted.b_one - SCCIBolted.s_one) / 2 - 15)).ToString();

            DrawPanel.Invalidate();
        }

        /// <summary>
        /// Stores h_one, default 300. h_two and the hTwo text box are set to the same value.
        /// </summary>
        private void SCC_IB_hOne_TxtBox_TextChanged(object sender, EventArgs e)
        {




            // Check if the text is empty or only contains whitespace


            if (string.IsNullOrWhiteSpace(SCC_IB_hOne_TxtBox.Text))
            {
                // Apply default if it is empty
                if (SCC_IB_hOne_TxtBox.Text == "")
                    SCC_IB_hOne_TxtBox.Text = "300";
            }


            double result = 0;
            if (Double.TryParse(SCC_IB_hOne_TxtBox.Text, out result))
            {
                // Check if result is negative
                if (result < 0)
                {
                    MessageBox.Show("Please enter a valid number.",
                                "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SCC_IB_hOne_TxtBox.Text = "300";
                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.",
                            "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                SCC_IB_hOne_TxtBox.Text = "300";
            }

            double h_one = 0;
            Double.TryParse(SCC_IB_hOne_TxtBox.Text, out h_one);

            SCCIBolted.h_one = h_one;
            SCCIBolted.h_two = h_one;
            // Assigning the hTwo box's Text raises its TextChanged event.
            SCC_IB_hTwo_TxtBox.Text = (h_one).ToString();
            DrawPanel.Invalidate();

        }

        /// <summary>
        /// Stores SCCIBolted.t_two, default 12, and queues a repaint. Validation matches the other
        /// handlers.
        /// </summary>
        private void SCC_IB_tTwo_TxtBox_TextChanged(object sender, EventArgs e)
        {




            // Check if the text is empty or only contains whitespace


            if (string.IsNullOrWhiteSpace(SCC_IB_tTwo_TxtBox.Text))
            {
                // Apply default if it is empty
                if (SCC_IB_tTwo_TxtBox.Text == "")
                    SCC_IB_tTwo_TxtBox.Text = "12";
            }


            double result = 0;
            if (Double.TryParse(SCC_IB_tTwo_TxtBox.Text, out result))
            {
                // Check if result is negative
                if (result < 0)
                {
                    MessageBox.Show("Please enter a valid number.",
                                "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SCC_IB_tTwo_TxtBox.Text = "12";
                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.",
                            "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                SCC_IB_tTwo_TxtBox.Text = "12";
            }

            double t_two = 0;
            Double.TryParse(SCC_IB_tTwo_TxtBox.Text, out t_two);

            SCCIBolted.t_two = t_two;
            DrawPanel.Invalidate();
        }

        /// <summary>
        /// Stores SCCIBolted.s_two, default 12, and queues a repaint.
        /// </summary>
        private void SCC_IB_sTwo_TxtBox_TextChanged(object sender, EventArgs e)
        {




            // Check if the text is empty or only contains whitespace


            if (string.IsNullOrWhiteSpace(SCC_IB_sTwo_TxtBox.Text))
            {
                // Apply default if it is empty
                if (SCC_IB_sTwo_TxtBox.Text == "")
                    SCC_IB_sTwo_TxtBox.Text = "12";
            }


            double result = 0;
            if (Double.TryParse(SCC_IB_sTwo_TxtBox.Text, out result))
            {
                // Check if result is negative
                if (result < 0)
                {
                    MessageBox.Show("Please enter a valid number.",
                                "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SCC_IB_sTwo_TxtBox.Text = "12";
                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.",
                            "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                SCC_IB_sTwo_TxtBox.Text = "12";
            }


            double s_two = 0;
            Double.TryParse(SCC_IB_sTwo_TxtBox.Text, out s_two);

            SCCIBolted.s_two = s_two;
            DrawPanel.Invalidate();
        }

        /// <summary>
        /// Stores SCCIBolted.t1, default 20, and queues a repaint.
        /// </summary>
        private void SCC_IB_t1_TxtBox_TextChanged(object sender, EventArgs e)
        {




            // Check if the text is empty or only contains whitespace


            if (string.IsNullOrWhiteSpace(SCC_IB_t1_TxtBox.Text))
            {
                // Apply default if it is empty
                if (SCC_IB_t1_TxtBox.Text == "")
                    SCC_IB_t1_TxtBox.Text = "20";
            }


            double result = 0;
            if (Double.TryParse(SCC_IB_t1_TxtBox.Text, out result))
            {
                // Check if result is negative
                if (result < 0)
                {
                    MessageBox.Show("Please enter a valid number.",
                                "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SCC_IB_t1_TxtBox.Text = "20";
                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.",
                            "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                SCC_IB_t1_TxtBox.Text = "20";
            }


            double t1 = 0;
            Double.TryParse(SCC_IB_t1_TxtBox.Text, out t1);

            SCCIBolted.t1 = t1;
            DrawPanel.Invalidate();
        }

        /// <summary>
        /// Stores b1, default 300, raised to at least b_one, then recomputes Fa1 because b1 enters
        /// its offset term.
        /// </summary>
        private void SCC_IB_b1_TxtBox_TextChanged(object sender, EventArgs e)
        {




            // Check if the text is empty or only contains whitespace


            if (string.IsNullOrWhiteSpace(SCC_IB_b1_TxtBox.Text))
            {
                // Apply default if it is empty
                if (SCC_IB_b1_TxtBox.Text == "")
                    SCC_IB_b1_TxtBox.Text = "300";
            }


            double result = 0;
            if (Double.TryParse(SCC_IB_b1_TxtBox.Text, out result))
            {
                // Check if result is negative
                if (result < 0)
                {
                    MessageBox.Show("Please enter a valid number.",
                                "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SCC_IB_b1_TxtBox.Text = "300";
                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.",
                            "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                SCC_IB_b1_TxtBox.Text = "300";
            }

            double b1 = 0;
            Double.TryParse(SCC_IB_b1_TxtBox.Text, out b1);

            // The clamp changes only the stored value and leaves the text box as typed. Typing 250
            // while b_one is 300 stores 300 but still shows 250.
            if (b1 < SCCIBolted.b_one)
            {
                b1 = SCCIBolted.b_one;
            }

            SCCIBolted.b1 = b1;

            // b1 shifts the edge term by (b1 − b_one)/2. Example: b1 320, b_one 300, Fe1 50, b2
            // 128 and 4 bolts give (128 − 2·(50 − 10))/1 = 48.
            if (SCCIBolted.FBoltN_Accross > 2) SCCIBolted.Fa1 = (SCCIBolted.b2 - (SCCIBolted.Fe1 - (SCCIBolted.b1 - SCCIBolted.b_one) / 2) * 2) / (SCCIBolted.FBoltN_Accross / 2 - 1);

            DrawPanel.Invalidate();
        }

        private void SCC_IB_s1_TxtBox_TextChanged(object sender, EventArgs e)
        {




            // Check if the text is empty or only contains whitespace


            if (string.IsNullOrWhiteSpace(SCC_IB_s1_TxtBox.Text))
            {
                // Apply default if it is empty
                if (SCC_IB_s1_TxtBox.Text == "")
                    SCC_IB_s1_TxtBox.Text = "20";
            }


            double result = 0;
            if (Double.TryParse(SCC_IB_s1_TxtBox.Text, out result))
            {
                // Check if result is negative
                if (result < 0)
                {
                    MessageBox.Show("Please enter a valid number.",
                                "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SCC_IB_s1_TxtBox.Text = "20";
                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.",
                            "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                SCC_IB_s1_TxtBox.Text = "20";
            }

            double s1 = 0;
            Double.TryParse(SCC_IB_s1_TxtBox.Text, out s1);

            SCCIBolted.s1 = s1;
            DrawPanel.Invalidate();
        }

        /// <summary>
        /// Stores h1, default 250, and recomputes the web spacing Wa1 from it.
        /// </summary>
        private void SCC_IB_h1_TxtBox_TextChanged(object sender, EventArgs e)
        {




            // Check if the text is empty or only contains whitespace


            if (string.IsNullOrWhiteSpace(SCC_IB_h1_TxtBox.Text))
            {
                // Apply default if it is empty
                if (SCC_IB_h1_TxtBox.Text == "")
                    SCC_IB_h1_TxtBox.Text = "250";
            }


            double result = 0;
            if (Double.TryParse(SCC_IB_h1_TxtBox.Text, out result))
            {
                // Check if result is negative
                if (result < 0)
                {
                    MessageBox.Show("Please enter a valid number.",
                                "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SCC_IB_h1_TxtBox.Text = "250";
                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.",
                            "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                SCC_IB_h1_TxtBox.Text = "250";
            }

            double h1 = 0;
            Double.TryParse(SCC_IB_h1_TxtBox.Text, out h1);

            SCCIBolted.h1 = h1;
            // Wa1 = (h1 − 2·We1) / (WBoltN_Accross − 1). Example: h1 250, We1 35 and 3 bolts give
            // 180/2 = 90. This line has no count guard. With a count of 1, double division gives
            // infinity or NaN instead of throwing.
            SCCIBolted.Wa1 = (SCCIBolted.h1 - 2 * SCCIBolted.We1) / (SCCIBolted.WBoltN_Accross - 1);
            DrawPanel.Invalidate();
        }

        /// <summary>
        /// Stores SCCIBolted.t2, default 10, and queues a repaint.
        /// </summary>
        private void SCC_IB_t2_TxtBox_TextChanged(object sender, EventArgs e)
        {




            // Check if the text is empty or only contains whitespace


            if (string.IsNullOrWhiteSpace(SCC_IB_t2_TxtBox.Text))
            {
                // Apply default if it is empty
                if (SCC_IB_t2_TxtBox.Text == "")
                    SCC_IB_t2_TxtBox.Text = "10";
            }


            double result = 0;
            if (Double.TryParse(SCC_IB_t2_TxtBox.Text, out result))
            {
                // Check if result is negative
                if (result < 0)
                {
                    MessageBox.Show("Please enter a valid number.",
                                "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SCC_IB_t2_TxtBox.Text = "10";
                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.",
                            "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                SCC_IB_t2_TxtBox.Text = "10";
            }

            double t2 = 0;
            Double.TryParse(SCC_IB_t2_TxtBox.Text, out t2);

            SCCIBolted.t2 = t2;
            DrawPanel.Invalidate();
        }

        /// <summary>
        /// Stores Fe1, default 50, and recomputes Fa1 under the same &gt; 2 bolt-count guard used
        /// elsewhere.
        /// </summary>
        private void SCC_IB_fe1_TxtBox_TextChanged(object sender, EventArgs e)
        {




            // Check if the text is empty or only contains whitespace


            if (string.IsNullOrWhiteSpace(SCC_IB_fe1_TxtBox.Text))
            {
                // Apply default if it is empty
                if (SCC_IB_fe1_TxtBox.Text == "")
                    SCC_IB_fe1_TxtBox.Text = "50";
            }


            double result = 0;
            if (Double.TryParse(SCC_IB_fe1_TxtBox.Text, out result))
            {
                // Check if result is negative
                if (result < 0)
                {
                    MessageBox.Show("Please enter a valid number.",
                                "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SCC_IB_fe1_TxtBox.Text = "50";
                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.",
                            "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                SCC_IB_fe1_TxtBox.Text = "50";
            }

            double Fe1 = 0;
            Double.TryParse(SCC_IB_fe1_TxtBox.Text, out Fe1);

            SCCIBolted.Fe1 = Fe1;
            // The local Fe1 is used here, and it equals the field just assigned.
            if (SCCIBolted.FBoltN_Accross > 2) SCCIBolted.Fa1 = (SCCIBolted.b2 - (Fe1 - (SCCIBolted.b1 - SCCIBolted.b_one) / 2) * 2) / (SCCIBolted.FBoltN_Accross / 2 - 1);
            DrawPanel.Invalidate();
        }

        /// <summary>
        /// Stores SCCIBolted.Fe2, default 45. No other value is recomputed.
        /// </summary>
        private void SCC_IB_fe2_TxtBox_TextChanged(object sender, EventArgs e)
        {




            // Check if the text is empty or only contains whitespace


            if (string.IsNullOrWhiteSpace(SCC_IB_fe2_TxtBox.Text))
            {
                // Apply default if it is empty
                if (SCC_IB_fe2_TxtBox.Text == "")
                    SCC_IB_fe2_TxtBox.Text = "45";
            }


            double result = 0;
            if (Double.TryParse(SCC_IB_fe2_TxtBox.Text, out result))
            {
                // Check if result is negative
                if (result < 0)
                {
                    MessageBox.Show("Please enter a valid number.",
                                "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SCC_IB_fe2_TxtBox.Text = "45";
                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.",
                            "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                SCC_IB_fe2_TxtBox.Text = "45";
            }

            double Fe2 = 0;
            Double.TryParse(SCC_IB_fe2_TxtBox.Text, out Fe2);

            SCCIBolted.Fe2 = Fe2;
            DrawPanel.Invalidate();
        }

        /// <summary>
        /// Stores SCCIBolted.Fa2, default 60, taken directly as entered. Fa1, by contrast, is
        /// derived.
        /// </summary>
        private void SCC_IB_fa2_TxtBox_TextChanged(object sender, EventArgs e)
        {




            // Check if the text is empty or only contains whitespace


            if (string.IsNullOrWhiteSpace(SCC_IB_fa2_TxtBox.Text))
            {
                // Apply default if it is empty
                if (SCC_IB_fa2_TxtBox.Text == "")
                    SCC_IB_fa2_TxtBox.Text = "60";
            }


            double result = 0;
            if (Double.TryParse(SCC_IB_fa2_TxtBox.Text, out result))
            {
                // Check if result is negative
                if (result < 0)
                {
                    MessageBox.Show("Please enter a valid number.",
                                "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SCC_IB_fa2_TxtBox.Text = "60";
                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.",
                            "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                SCC_IB_fa2_TxtBox.Text = "60";
            }

            double Fa2 = 0;
            Double.TryParse(SCC_IB_fa2_TxtBox.Text, out Fa2);

            SCCIBolted.Fa2 = Fa2;
            DrawPanel.Invalidate();
        }

        /// <summary>
        /// Stores the number of flange bolts across the width, default 4. The value must be even,
        /// and Fa1 is then recomputed from it.
        /// </summary>
        private void SCC_IB_FBoltNAcross_TxtBox_TextChanged(object sender, EventArgs e)
        {




            // Check if the text is empty or only contains whitespace


            if (string.IsNullOrWhiteSpace(SCC_IB_FBoltNAcross_TxtBox.Text))
            {
                // Apply default if it is empty
                if (SCC_IB_FBoltNAcross_TxtBox.Text == "")
                    SCC_IB_FBoltNAcross_TxtBox.Text = "4";
            }


            double result = 0;
            if (Double.TryParse(SCC_IB_FBoltNAcross_TxtBox.Text, out result))
            {
                // Check if result is negative
                if (result < 0)
                {
                    MessageBox.Show("Please enter a valid number.",
                                "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SCC_IB_FBoltNAcross_TxtBox.Text = "4";
                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.",
                            "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                SCC_IB_FBoltNAcross_TxtBox.Text = "4";
            }

            double FBoltN_Accross = 0;
            Double.TryParse(SCC_IB_FBoltNAcross_TxtBox.Text, out FBoltN_Accross);

            // Check if number is even
            if (FBoltN_Accross % 2 != 0)
            {

                // This warning appears when the count is not a multiple of 2. Odd numbers fail,
                // and so do fractions, since 3.5 % 2 is 1.5.
                MessageBox.Show("تعداد پیچ ها در عرض بال مضربی از 2 باشد.",
                        "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);

                // On rejection, the text is reset to 4 and the handler returns before storing, so
                // FBoltN_Accross keeps its previous value unless the raised TextChanged stores the
                // 4.
                SCC_IB_FBoltNAcross_TxtBox.Text = "4";
                return;
            };

            SCCIBolted.FBoltN_Accross = FBoltN_Accross;

            // A count of exactly 2 passes the parity check but fails this guard, so Fa1 is left at
            // whatever value it had before.
            if (SCCIBolted.FBoltN_Accross > 2) SCCIBolted.Fa1 = (SCCIBolted.b2 - (SCCIBolted.Fe1 - (SCCIBolted.b1 - SCCIBolted.b_one) / 2) * 2) / (SCCIBolted.FBoltN_Accross / 2 - 1);
          
            DrawPanel.Invalidate();
        }

        /// <summary>
        /// Stores SCCIBolted.FBoltN_Along, default 6. Unlike the across count, there is no parity
        /// check, and fractional values are accepted.
        /// </summary>
        private void SCC_IB_FBoltNAlong_TxtBox_TextChanged(object sender, EventArgs e)
        {




            // Check if the text is empty or only contains whitespace


            if (string.IsNullOrWhiteSpace(SCC_IB_FBoltNAlong_TxtBox.Text))
            {
                // Apply default if it is empty
                if (SCC_IB_FBoltNAlong_TxtBox.Text == "")
                    SCC_IB_FBoltNAlong_TxtBox.Text = "6";
            }


            double result = 0;
            if (Double.TryParse(SCC_IB_FBoltNAlong_TxtBox.Text, out result))
            {
                // Check if result is negative
                if (result < 0)
                {
                    MessageBox.Show("Please enter a valid number.",
                                "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SCC_IB_FBoltNAlong_TxtBox.Text = "6";
                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.",
                            "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                SCC_IB_FBoltNAlong_TxtBox.Text = "6";
            }

            double FBoltN_Along = 0;
            Double.TryParse(SCC_IB_FBoltNAlong_TxtBox.Text, out FBoltN_Along);

            SCCIBolted.FBoltN_Along = FBoltN_Along;
            DrawPanel.Invalidate();
        }

        /// <summary>
        /// Stores We1, default 35, and recomputes Wa1 because the edge distance takes 2·We1 out of
        /// h1.
        /// </summary>
        private void SCC_IB_we1_TxtBox_TextChanged(object sender, EventArgs e)
        {




            // Check if the text is empty or only contains whitespace


            if (string.IsNullOrWhiteSpace(SCC_IB_we1_TxtBox.Text))
            {
                // Apply default if it is empty
                if (SCC_IB_we1_TxtBox.Text == "")
                    SCC_IB_we1_TxtBox.Text = "35";
            }


            double result = 0;
            if (Double.TryParse(SCC_IB_we1_TxtBox.Text, out result))
            {
                // Check if result is negative
                if (result < 0)
                {
                    MessageBox.Show("Please enter a valid number.",
                                "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SCC_IB_we1_TxtBox.Text = "35";
                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.",
                            "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                SCC_IB_we1_TxtBox.Text = "35";
            }

            double We1 = 0;
            Double.TryParse(SCC_IB_we1_TxtBox.Text, out We1);

            SCCIBolted.We1 = We1;
            // Example: h1 250, We1 40 and 3 bolts give (250 − 80)/2 = 85. As in the h1 handler,
            // there is no guard on the bolt count.
            SCCIBolted.Wa1 = (SCCIBolted.h1 - 2 * We1) / (SCCIBolted.WBoltN_Accross - 1);
            DrawPanel.Invalidate();
        }

        /// <summary>
        /// Stores SCCIBolted.We2, default 35, and queues a repaint. No spacing is recomputed.
        /// </summary>
        private void SCC_IB_we2_TxtBox_TextChanged(object sender, EventArgs e)
        {




            // Check if the text is empty or only contains whitespace


            if (string.IsNullOrWhiteSpace(SCC_IB_we2_TxtBox.Text))
            {
                // Apply default if it is empty
                if (SCC_IB_we2_TxtBox.Text == "")
                    SCC_IB_we2_TxtBox.Text = "35";
            }


            double result = 0;
            if (Double.TryParse(SCC_IB_we2_TxtBox.Text, out result))
            {
                // Check if result is negative
                if (result < 0)
                {
                    MessageBox.Show("Please enter a valid number.",
                                "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SCC_IB_we2_TxtBox.Text = "35";
                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.",
                            "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                SCC_IB_we2_TxtBox.Text = "35";
            }

            double We2 = 0;
            Double.TryParse(SCC_IB_we2_TxtBox.Text, out We2);

            SCCIBolted.We2 = We2;
            DrawPanel.Invalidate();
        }

        /// <summary>
        /// Stores SCCIBolted.Wa2, default 55, as entered, then queues a repaint of DrawPanel.
        /// </summary>
        private void SCC_IB_wa2_TxtBox_TextChanged(object sender, EventArgs e)
        {




            // Check if the text is empty or only contains whitespace


            if (string.IsNullOrWhiteSpace(SCC_IB_wa2_TxtBox.Text))
            {
                // Apply default if it is empty
                if (SCC_IB_wa2_TxtBox.Text == "")
                    SCC_IB_wa2_TxtBox.Text = "55";
            }


            double result = 0;
            if (Double.TryParse(SCC_IB_wa2_TxtBox.Text, out result))
            {
                // Check if result is negative
                if (result < 0)
                {
                    MessageBox.Show("Please enter a valid number.",
                                "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SCC_IB_wa2_TxtBox.Text = "55";
                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.",
                            "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                SCC_IB_wa2_TxtBox.Text = "55";
            }



            double Wa2 = 0;
            Double.TryParse(SCC_IB_wa2_TxtBox.Text, out Wa2);

            SCCIBolted.Wa2 = Wa2;
            DrawPanel.Invalidate();
        }
    }
}
