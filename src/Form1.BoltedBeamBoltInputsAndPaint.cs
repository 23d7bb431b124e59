/*
 * Handles the inputs and drawing for an I-section bolted connection held in SBCIBolted, plus a few
 * combo boxes for SBCIWelded and SCCIBolted. Each numeric TextChanged handler puts a default back
 * into an emptied box, swaps negative or unparsable text for a default after a message box, parses
 * the text again and stores it on SBCIBolted. It then calls DrawPanel.Invalidate, which runs
 * DrawPanel_Paint. Some handlers also write derived text into other boxes (Fa1 from Fe1, Wa1 from
 * We1 and WBoltNy), and those boxes' own handlers then store the value. The paint handlers call
 * DrawUCS first, which sets the shared Graphics field g, and then call the draw routines for
 * whichever Should_*_Draw flags are set, using the shared scale Sc.
 */
using System;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using System.Windows.Forms.DataVisualization.Charting;
using System.CodeDom;
using System.Xml.Serialization;
using System.Windows.Forms.VisualStyles;
using static System.Collections.Specialized.BitVector32;
using ETABSv1;
using System.Drawing.Drawing2D;
using ConnectionDesign.BoltedConnection;
using ConnectionDesign.BoltedConnection.BeamToBeam;
using ConnectionDesign.BoltedConnection.ColumnToColumn;
using ConnectionDesign.WeldedConnection;
using System.Drawing.Text;
using Microsoft.CSharp.RuntimeBinder;
using System.Runtime.Remoting.Messaging;
using static System.Windows.Forms.VisualStyles.VisualStyleElement.Window;



namespace ConnectionDesign
{
    public partial class Form1 : Form
    {
        // Textbox

        private void SBC_IB_Fe1_TxtBox_TextChanged(object sender, EventArgs e)
        {
            // بررسی اولیه برای جلوگیری از خطا در زمان پاک کردن ورودی
            if (string.IsNullOrWhiteSpace(SBC_IB_Fe1_TxtBox.Text))
            {
                // Only a truly empty box gets the default here; text made only of spaces skips
                // this reset, fails the parse below and is replaced after the message box.
                if (SBC_IB_Fe1_TxtBox.Text == "")
                    SBC_IB_Fe1_TxtBox.Text = "45";
            }

            // Setting Text from inside this handler raises TextChanged again, so the default runs
            // through this same handler once more before the outer call goes on.
            if (double.TryParse(SBC_IB_Fe1_TxtBox.Text, out double result1))
            {
                // Zero passes this check, so only values below zero are replaced.
                if (result1 < 0)
                {
                    MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SBC_IB_Fe1_TxtBox.Text = "45";
                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                SBC_IB_Fe1_TxtBox.Text = "45";
            }

            // At this point the text is either the user's non-negative number or a default, so the
            // return value of this second parse is ignored.
            double.TryParse(SBC_IB_Fe1_TxtBox.Text, out double Result);
            SBCIBolted.Fe1 = Result;
            // Fa1 is what is left of b1 after both edge distances, e.g. b1 = 200 and Fe1 = 45 give
            // 200 - 90 = 110; writing it as text lets the Fa1 box's handler store it on
            // SBCIBolted.
            SBC_IB_Fa1_TxtBox.Text =  (SBCIBolted.b1 - (2 * Result)).ToString();

            // Re-drawing
            DrawPanel.Invalidate();
        }

        /// <summary>
        /// Same validate, store and redraw pattern as Fe1, with 50 as the default, but it derives
        /// no other box.
        /// </summary>
        private void SBC_IB_Fe2_TxtBox_TextChanged(object sender, EventArgs e) 
        {
            // بررسی اولیه برای جلوگیری از خطا در زمان پاک کردن ورودی
            if (string.IsNullOrWhiteSpace(SBC_IB_Fe2_TxtBox.Text))
            {
                if (SBC_IB_Fe2_TxtBox.Text == "")
                    SBC_IB_Fe2_TxtBox.Text = "50";
            }

            if (double.TryParse(SBC_IB_Fe2_TxtBox.Text, out double result1))
            {
                if (result1 < 0)
                {
                    MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SBC_IB_Fe2_TxtBox.Text = "50";
                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                SBC_IB_Fe2_TxtBox.Text = "50";
            }

            double.TryParse(SBC_IB_Fe2_TxtBox.Text, out double Result);
            // Fe2 is only stored; no other box is recomputed from it here.
            SBCIBolted.Fe2 = Result;

            // Re-drawing
            DrawPanel.Invalidate();
        }


        /// <summary>
        /// Fa1 is normally filled in by the Fe1 handler but can also be typed; when the b1 - 2 *
        /// Fe1 value written there is negative, the check below replaces it with 90.
        /// </summary>
        private void SBC_IB_Fa1_TxtBox_TextChanged(object sender, EventArgs e)
        {
            // بررسی اولیه برای جلوگیری از خطا در زمان پاک کردن ورودی
            if (string.IsNullOrWhiteSpace(SBC_IB_Fa1_TxtBox.Text))
            {
                if (SBC_IB_Fa1_TxtBox.Text == "")
                    SBC_IB_Fa1_TxtBox.Text = "90";
            }

            if (double.TryParse(SBC_IB_Fa1_TxtBox.Text, out double result1))
            {
                if (result1 < 0)
                {
                    MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SBC_IB_Fa1_TxtBox.Text = "90";
                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                SBC_IB_Fa1_TxtBox.Text = "90";
            }

            double.TryParse(SBC_IB_Fa1_TxtBox.Text, out double Result);
            // Fa1 is stored as typed or derived, with no check that it still equals b1 - 2 * Fe1.
            SBCIBolted.Fa1 = Result;

            // Re-drawing
            DrawPanel.Invalidate();
        }


        /// <summary>
        /// Same pattern for Fa2, with 60 as the default for an empty or negative entry.
        /// </summary>
        private void SBC_IB_Fa2_TxtBox_TextChanged(object sender, EventArgs e) 
        {
            // بررسی اولیه برای جلوگیری از خطا در زمان پاک کردن ورودی
            if (string.IsNullOrWhiteSpace(SBC_IB_Fa2_TxtBox.Text))
            {
                if (SBC_IB_Fa2_TxtBox.Text == "")
                    SBC_IB_Fa2_TxtBox.Text = "60";
            }

            if (double.TryParse(SBC_IB_Fa2_TxtBox.Text, out double result1))
            {
                if (result1 < 0)
                {
                    MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SBC_IB_Fa2_TxtBox.Text = "60";
                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                SBC_IB_Fa2_TxtBox.Text = "30";
            }

            double.TryParse(SBC_IB_Fa2_TxtBox.Text, out double Result);
            // Fa2 also feeds the panel layout expression in DrawPanel_Paint, together with FBoltN
            // and Fe1.
            SBCIBolted.Fa2 = Result;

            // Re-drawing
            DrawPanel.Invalidate();
        }


        /// <summary>
        /// Same pattern for We1, which also drives the derived Wa1 spacing.
        /// </summary>
        private void SBC_IB_We1_TxtBox_TextChanged(object sender, EventArgs e)
        {
            // بررسی اولیه برای جلوگیری از خطا در زمان پاک کردن ورودی
            if (string.IsNullOrWhiteSpace(SBC_IB_We1_TxtBox.Text))
            {
                if (SBC_IB_We1_TxtBox.Text == "")
                    SBC_IB_We1_TxtBox.Text = "30";
            }

            if (double.TryParse(SBC_IB_We1_TxtBox.Text, out double result1))
            {
                if (result1 < 0)
                {
                    MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SBC_IB_We1_TxtBox.Text = "30";
                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                SBC_IB_We1_TxtBox.Text = "60";
            }

            double.TryParse(SBC_IB_We1_TxtBox.Text, out double Result);
            // We1 has to be stored before the Wa1 expression below, because that expression reads
            // SBCIBolted.We1 and not the local value.
            SBCIBolted.We1 = Result;
            // Wa1 spreads the web depth left after both edge distances evenly over the gaps
            // between WBoltNy rows, e.g. h1 = 300, We1 = 30, WBoltNy = 4 gives (300 - 60) / 3 =
            // 80. With fewer than two rows there is no gap between rows, so Wa1 is left as is.
            if (SBCIBolted.WBoltNy > 1)
                SBC_IB_Wa1_TxtBox.Text = ((SBCIBolted.h1 - (2 * SBCIBolted.We1)) / (SBCIBolted.WBoltNy - 1)).ToString();

            // Re-drawing
            DrawPanel.Invalidate();
        }


        /// <summary>
        /// Same pattern for We2, with 50 as the default; nothing else is derived from it.
        /// </summary>
        private void SBC_IB_We2_TxtBox_TextChanged(object sender, EventArgs e) 
        {
            // بررسی اولیه برای جلوگیری از خطا در زمان پاک کردن ورودی
            if (string.IsNullOrWhiteSpace(SBC_IB_We2_TxtBox.Text))
            {
                if (SBC_IB_We2_TxtBox.Text == "")
                    SBC_IB_We2_TxtBox.Text = "50";
            }

            if (double.TryParse(SBC_IB_We2_TxtBox.Text, out double result1))
            {
                if (result1 < 0)
                {
                    MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SBC_IB_We2_TxtBox.Text = "50";
                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                SBC_IB_We2_TxtBox.Text = "50";
            }

            double.TryParse(SBC_IB_We2_TxtBox.Text, out double Result);
            SBCIBolted.We2 = Result;

            // Re-drawing
            DrawPanel.Invalidate();
        }

        /// <summary>
        /// Wa1 skips the empty and negative checks; text that does not parse leaves out1 at 0, so 0
        /// is stored.
        /// </summary>
        private void SBC_IB_Wa1_TxtBox_TextChanged(object sender, EventArgs e)
        {
            double.TryParse(SBC_IB_Wa1_TxtBox.Text, out double out1);
            // This handler also runs when the We1 and WBoltNy handlers write their computed
            // spacing into this box.
            SBCIBolted.Wa1 = out1;

            // Re-drawing
            DrawPanel.Invalidate();
        }

        /// <summary>
        /// Same pattern for Wa2, with 60 as the default for every rejected case.
        /// </summary>
        private void SBC_IB_Wa2_TxtBox_TextChanged(object sender, EventArgs e)
        {
            // بررسی اولیه برای جلوگیری از خطا در زمان پاک کردن ورودی
            if (string.IsNullOrWhiteSpace(SBC_IB_Wa2_TxtBox.Text))
            {
                if (SBC_IB_Wa2_TxtBox.Text == "")
                    SBC_IB_Wa2_TxtBox.Text = "60";
            }

            if (double.TryParse(SBC_IB_Wa2_TxtBox.Text, out double result1))
            {
                if (result1 < 0)
                {
                    MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SBC_IB_Wa2_TxtBox.Text = "60";
                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                SBC_IB_Wa2_TxtBox.Text = "60";
            }

            double.TryParse(SBC_IB_Wa2_TxtBox.Text, out double Result);
            SBCIBolted.Wa2 = Result;

            // Re-drawing
            DrawPanel.Invalidate();
        }

        /// <summary>
        /// Counts use int.TryParse, so decimal text such as "4.5" fails the parse and is replaced
        /// by the default 4.
        /// </summary>
        private void SBC_IB_FBoltN_TxtBox_TextChanged(object sender, EventArgs e)
        {
            // بررسی اولیه برای جلوگیری از خطا در زمان پاک کردن ورودی
            if (string.IsNullOrWhiteSpace(SBC_IB_FBoltN_TxtBox.Text))
            {
                if (SBC_IB_FBoltN_TxtBox.Text == "")
                    SBC_IB_FBoltN_TxtBox.Text = "4";
            }

            // A count of zero passes, since only negative values are rejected.
            if (int.TryParse(SBC_IB_FBoltN_TxtBox.Text, out int result1))
            {
                if (result1 < 0)
                {
                    MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SBC_IB_FBoltN_TxtBox.Text = "4";
                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                SBC_IB_FBoltN_TxtBox.Text = "4";
            }

            int.TryParse(SBC_IB_FBoltN_TxtBox.Text, out int Result);
            SBCIBolted.FBoltN = Result;

            // Re-drawing
            DrawPanel.Invalidate();
        }

        /// <summary>
        /// Same integer pattern for WBoltNx, with 3 as the default.
        /// </summary>
        private void SBC_IB_WBoltNx_TxtBox_TextChanged(object sender, EventArgs e)
        {
            // بررسی اولیه برای جلوگیری از خطا در زمان پاک کردن ورودی
            if (string.IsNullOrWhiteSpace(SBC_IB_WBoltNx_TxtBox.Text))
            {
                if (SBC_IB_WBoltNx_TxtBox.Text == "")
                    SBC_IB_WBoltNx_TxtBox.Text = "3";
            }

            if (int.TryParse(SBC_IB_WBoltNx_TxtBox.Text, out int result1))
            {
                if (result1 < 0)
                {
                    MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SBC_IB_WBoltNx_TxtBox.Text = "3";
                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                SBC_IB_WBoltNx_TxtBox.Text = "3";
            }

            int.TryParse(SBC_IB_WBoltNx_TxtBox.Text, out int Result);
            SBCIBolted.WBoltNx = Result;

            // Re-drawing
            DrawPanel.Invalidate();
        }

        /// <summary>
        /// Same integer pattern for WBoltNy, with 4 as the default; this value also sets the
        /// divisor in the Wa1 spacing.
        /// </summary>
        private void SBC_IB_WBoltNy_TxtBox_TextChanged(object sender, EventArgs e)
        {
            // بررسی اولیه برای جلوگیری از خطا در زمان پاک کردن ورودی
            if (string.IsNullOrWhiteSpace(SBC_IB_WBoltNy_TxtBox.Text))
            {
                if (SBC_IB_WBoltNy_TxtBox.Text == "")
                    SBC_IB_WBoltNy_TxtBox.Text = "4";
            }

            if (int.TryParse(SBC_IB_WBoltNy_TxtBox.Text, out int result1))
            {
                if (result1 < 0)
                {
                    MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SBC_IB_WBoltNy_TxtBox.Text = "4";
                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                SBC_IB_WBoltNy_TxtBox.Text = "4";
            }

            int.TryParse(SBC_IB_WBoltNy_TxtBox.Text, out int Result);
            // The row count is stored before Wa1 is recomputed, because the expression below reads
            // it from SBCIBolted.
            SBCIBolted.WBoltNy = Result;
            // Same formula as in the We1 handler, e.g. h1 = 400, We1 = 50 and WBoltNy = 5 give 300
            // / 4 = 75; zero or one row skips it and avoids dividing by zero or a negative count.
            if (SBCIBolted.WBoltNy > 1)
                SBC_IB_Wa1_TxtBox.Text = ((SBCIBolted.h1 - (2 * SBCIBolted.We1)) / (SBCIBolted.WBoltNy - 1)).ToString();

            // Re-drawing
            DrawPanel.Invalidate();
        }

        


        // ComboxBox
        private void SBC_IB_WBoltDia_ComboBox_SelectedIndexChanged(object sender, EventArgs e)
        {
            // When SBCIBolted is null, the selection is ignored and no redraw is requested.
            if (SBCIBolted != null)
            {
                // The selected index maps to a diameter through GetBoltDia, so the list order must
                // match its index table.
                SBCIBolted.WebBoltDia = GetBoltDia(SBC_IB_WBoltDia_ComboBox.SelectedIndex);

                // Re-drawing
                DrawPanel.Invalidate();
            }
        }

        /// <summary>
        /// Same as the web bolt box, but it sets the flange bolt diameter.
        /// </summary>
        private void SBC_IB_FBoltDia_ComboBox_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (SBCIBolted != null)
            {
                SBCIBolted.FlangeBoltDia = GetBoltDia(SBC_IB_FBoltDia_ComboBox.SelectedIndex);

                // Re-drawing
                DrawPanel.Invalidate();
            }
        }
        /// <summary>
        /// The bolt grade is stored without a redraw, unlike the two diameter boxes.
        /// </summary>
        private void SBC_IB_BoltTb_ComboBox_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (SBCIBolted != null)
                SBCIBolted.Tb = GetBoltTb(SBC_IB_BoltTb_ComboBox.SelectedIndex);
        }
        /// <summary>
        /// Guards on SBCIWelded instead of SBCIBolted, since the electrode belongs to the welded
        /// connection.
        /// </summary>
        private void SBC_IW_Electrod_ComboBox_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (SBCIWelded != null)
                SBCIWelded.Elec = GetElectrod(SBC_IW_Electrod_ComboBox.SelectedIndex);
        }
        /// <summary>
        /// Sets the grade on SCCIBolted, using the same index table as the SBC bolt grade box.
        /// </summary>
        private void SCC_IB_Tb_ComboBox_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (SCCIBolted != null)
                SCCIBolted.Tb = GetBoltTb(SCC_IB_Tb_ComboBox.SelectedIndex);
        }
        // Function
        // GetBoltDia
        private BoltDia GetBoltDia(int index)
        {
            // M12 is the starting value, so any index outside 0 to 7, including -1 when nothing is
            // selected, returns M12.
            BoltDia B = BoltDia.M12;
            // The index runs in the order M12, M16, M20, M22, M24, M27, M30, M36, e.g. index 4
            // gives M24.
            if (index == 0)
                B = BoltDia.M12;
            if (index == 1)
                B = BoltDia.M16;
            if (index == 2)
                B = BoltDia.M20;
            if (index == 3)
                B = BoltDia.M22;
            if (index == 4)
                B = BoltDia.M24;
            if (index == 5)
                B = BoltDia.M27;
            if (index == 6)
                B = BoltDia.M30;
            if (index == 7)
                B = BoltDia.M36;

            return B;
        }

        // BoltTb
        private BoltTb GetBoltTb(int Index)
        {
            // Index 1 gives A490; every other index, including -1, keeps A325.
            BoltTb Boltd = BoltTb.A325;
            if (Index == 0)
            {
                Boltd = BoltTb.A325;
            }
            if (Index == 1)
            {
                Boltd = BoltTb.A490;
            }
            return Boltd;
        }

        // Electord
        private ElectrodFu GetElectrod(int Index)
        {
            // Indexes 0 to 3 map to E60, E70, E80 and E90 in that order; any other index keeps
            // E60.
            ElectrodFu Electrod = ElectrodFu.E60;

            if (Index == 0)
            {
                Electrod = ElectrodFu.E60;
            }
            if (Index == 1)
            {
                Electrod = ElectrodFu.E70;
            }
            if (Index == 2)
            {
                Electrod = ElectrodFu.E80;
            }
            if (Index == 3)
            {
                Electrod = ElectrodFu.E90;
            }
            return Electrod;

        }



        /// <summary>
        /// Redraws the main panel; every layout whose flag is set is drawn in turn, so flags that
        /// are on together overlay their drawings.
        /// </summary>
        private void DrawPanel_Paint(object sender, PaintEventArgs e)
        {
            // DrawUCS also stores e.Graphics in g, which the DrawInApp helper classes below
            // receive as their last argument, so it has to run first.
            DrawUCS(e);
            if (Should_SBCIBolted_Draw)
            {
                float Pwidth = DrawPanel.Width;
                float Pheight = DrawPanel.Height;
                double Yscale = (SBCIBolted.t * 2) + SBCIBolted.h  + (2 * SBCIBolted.t1) + (SBCIBolted.b * 3);
                double Xscale = (Math.Max(SBCIBolted.b, SBCIBolted.b1)) + ((2 * SBCIBolted.Fe1) + (SBCIBolted.FBoltN * SBCIBolted.Fa2)) * 2 + 100 + (SBCIBolted.b * 2);
                float	Yscaling = (float)Xscale / Pheight;
                float Xscaling = (float)Yscale / Pwidth;

                // Each routine gets the same scale Sc and origin (100, 100), and later calls paint
                // over earlier ones, so the order sets what appears on top.
                DrawISection(e, Sc, 100, 100);
                DrawPlatesOnISection(e, Sc, 100, 100);
                DrawDimOnISection(e, Sc, 100, 100);
                DrawVerDimOnTopAndBotPlate(e, Sc, 100, 100);
                DrawHorDimOnTopAndBotPlate(e,Sc, 100, 100);
                DrawFlangeBolt(e, Sc, 100, 100);
                DrawFlangeBoltDim(e, Sc, 100, 100);
                DrawWebBolt(e, Sc, 100, 100);
                DrawWebBoltDim(e, Sc, 100, 100);
                DrawIsection2(e, Sc, 100, 100);
                DrawPlatesOnISection2(e, Sc, 100, 100);
                DrawFlangeBolt2(e, Sc, 100, 100);
                DrawWebBolt2(e, Sc, 100, 100);
                DrawDimFlangeBolt2(e, Sc, 100, 100);
                DrawFlangePlate(e, Sc, 100, 100);
                DrawDimFlangePlate(e, Sc, 100, 100);
                DrawWebPlate(e, Sc, 100, 100);
                DrawDimWebPlate(e, Sc, 100, 100);
            }
            if (Should_SBCIWelded_Draw)
            {

                // The welded layout is drawn by a helper class that receives SBCIWelded and g
                // directly instead of reading form fields.
                DrawInApp_SBC_IWelded.DrawISection(e, Sc, 100, 100, SBCIWelded, g);
                DrawInApp_SBC_IWelded.DrawPlatesOnISection(e, Sc, 100, 100, SBCIWelded, g);
                DrawInApp_SBC_IWelded.DrawDimOnISection(e, Sc, 100, 100, SBCIWelded, g);
                DrawInApp_SBC_IWelded.DrawVerDimOnTopAndBotPlate(e, Sc, 100, 100, SBCIWelded, g);
                DrawInApp_SBC_IWelded.DrawHorDimOnTopAndBotPlate(e, Sc, 100, 100, SBCIWelded, g);
                DrawInApp_SBC_IWelded.DrawVerDimOnWebtPlate(e, Sc, 100, 100, SBCIWelded, g);
                DrawInApp_SBC_IWelded.DrawIsection2(e, Sc, 100, 100, SBCIWelded, g);
                DrawInApp_SBC_IWelded.DrawPlatesOnISection2(e, Sc, 100, 100, SBCIWelded, g);
                DrawInApp_SBC_IWelded.DrawDimPlateOnFlange2(e, Sc, 100, 100, SBCIWelded, g);
                DrawInApp_SBC_IWelded.DrawDimPlateOnWeb2(e, Sc, 100, 100, SBCIWelded, g);
            }

            // Koteit : SCC-IBolted
            if (Should_SCCIBolted_Draw)
            {
                // The SCC drawings use 0.8 times the shared scale, so they come out 20 percent
                // smaller than the SBC drawings at the same Sc.
                DrawInApp_SCC_IBolted.DrawISectionOne(e, Sc * 0.8f, 100, 100, SCCIBolted, g);
                DrawInApp_SCC_IBolted.DrawPlatesOnISectionOne(e, Sc * 0.8f, 100, 100, SCCIBolted, g);
                DrawInApp_SCC_IBolted.DrawBoltsOnFlangeISectionOne(e, Sc * 0.8f, 100, 100, SCCIBolted, g);
                DrawInApp_SCC_IBolted.DrawBoltOnWebISectionOne(e, Sc * 0.8f, 100, 100, SCCIBolted, g);
                DrawInApp_SCC_IBolted.DrawISectionTwo(e, Sc * 0.8f, 100, 100, SCCIBolted, g);
                DrawInApp_SCC_IBolted.DrawPlatesOnISectionTwo(e, Sc * 0.8f, 100, 100, SCCIBolted, g);
                DrawInApp_SCC_IBolted.DrawBoltsOnFlangeISectionTwo(e, Sc * 0.8f, 100, 100, SCCIBolted, g);
                DrawInApp_SCC_IBolted.DrawBoltOnWebISectionTwo(e, Sc * 0.8f, 100, 100, SCCIBolted, g);
                DrawInApp_SCC_IBolted.DrawDimOnISectionOne(e, Sc * 0.8f, 100, 100, SCCIBolted, g);
                DrawInApp_SCC_IBolted.DrawVerDimOnTopAndBotPlateISectionOne(e, Sc * 0.8f, 100, 100, SCCIBolted, g);
                DrawInApp_SCC_IBolted.DrawHorDimOnTopAndBotPlateISectionOne(e, Sc * 0.8f, 100, 100, SCCIBolted, g);
                DrawInApp_SCC_IBolted.DrawHorDimOnBoltFlangeISectionOne(e, Sc * 0.8f, 100, 100, SCCIBolted, g);
                DrawInApp_SCC_IBolted.DrawVerDimOnWebtPlateISectionOne(e, Sc * 0.8f, 100, 100, SCCIBolted, g);
                DrawInApp_SCC_IBolted.DrawVerDimOnWebBoltISectionOne(e, Sc * 0.8f, 100, 100, SCCIBolted, g);
                DrawInApp_SCC_IBolted.DrawDimOnISectionTwo(e, Sc * 0.8f, 100, 100, SCCIBolted, g);
                DrawInApp_SCC_IBolted.DrawHorDimOnISectionTwo(e, Sc * 0.8f, 100, 100, SCCIBolted, g);
                DrawInApp_SCC_IBolted.DrawLongI(e, Sc * 0.8f, 100, 100, SCCIBolted, g);
                DrawInApp_SCC_IBolted.DrawPlatesOnLongI(e, Sc * 0.8f, 100, 100, SCCIBolted, g);
                DrawInApp_SCC_IBolted.DrawFlangeBoltOnLongI(e, Sc * 0.8f, 100, 100, SCCIBolted, g);
                DrawInApp_SCC_IBolted.DrawWebBoltOnLingI(e, Sc * 0.8f, 100, 100, SCCIBolted, g);
                DrawInApp_SCC_IBolted.DrawDimFlangeBoltOnLongI(e, Sc * 0.8f, 100, 100, SCCIBolted, g);
                DrawInApp_SCC_IBolted.DrawDimWebBoltOnLongI(e, Sc * 0.8f, 100, 100, SCCIBolted, g);
            }

        }
        // Drawing
        // Draw Panel 1, Beam
        private void DrawPanel1_Paint(object sender, PaintEventArgs e)
        {
            // Panel 1 uses origin (50, 50) instead of the (100, 100) used for the main panel.
            DrawUCS(e);
            // Koteit : SBC-I Bolted
            if (Should_SBCIBolted_Draw)
            {
                // The bolted beam is drawn through DrawBeamSBCIBolted and not through the routines
                // used on the main panel.
                DrawBeamSBCIBolted(e,Sc, 50, 50);
            }

            // Koteit : SBC-I Welded
            if (Should_SBCIWelded_Draw)
            {
                DrawBeamSBCIWelded(e, Sc, 50, 50);
            }

            // Koteit : SCC-I Bolted
            if (Should_SCCIBolted_Draw)
            { }

            return;
        }

        //  Draw UCS
        private void DrawUCS(PaintEventArgs e)
        {
            // Writing to the shared field g here means any later routine that draws through g uses
            // the Graphics of the paint event in progress.
            g = e.Graphics;
            g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias;
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
            double W = DrawPanel.Width;
            double H = DrawPanel.Height;
            // The axis symbol uses fixed pixel positions that ignore Sc and the panel size, so it
            // stays at the same spot at any scale.
            Pen pwx = new Pen(Color.FromArgb(41, 57, 85));
            pwx.Width = 1;

            // Vertical shaft from y = 550 up to y = 520; the closed triangle that follows puts its
            // arrow tip at (20, 513).
            PointF LOX1 = new PointF(20, 550);
            PointF LOX2 = new PointF(20, 520);

            g.DrawLines(pwx, new PointF[] { LOX1, LOX2 });

            LOX1 = new PointF(20, 520);
            LOX2 = new PointF(15, 520);
            PointF LOX3 = new PointF(20, 513);
            PointF LOX4 = new PointF(25, 520);

            g.DrawLines(pwx, new PointF[] { LOX1, LOX2, LOX3, LOX4, LOX1 });


            // Horizontal shaft from x = 20 to x = 50, with a triangular head pointing right to x =
            // 57, sharing the corner (20, 550) with the vertical shaft.
            LOX1 = new PointF(20, 550);
            LOX2 = new PointF(50, 550);

            g.DrawLines(pwx, new PointF[] { LOX1, LOX2 });

            LOX1 = new PointF(50, 550);
            LOX2 = new PointF(50, 545);
            LOX3 = new PointF(57, 550);
            LOX4 = new PointF(50, 555);

            g.DrawLines(pwx, new PointF[] { LOX1, LOX2, LOX3, LOX4, LOX1 });

            Font f = new Font("Segoe UI", 11);
            Brush bw1 = new SolidBrush(Color.FromArgb(180, 180, 180));

            // The label "X" goes beside the vertical arrow and "Y" beside the horizontal one, each
            // drawn from the given top-left point.
            LOX1 = new PointF(25, 502);
            g.DrawString("X", f, bw1, LOX1);

            LOX1 = new PointF(55, (float)533.5);
            g.DrawString("Y", f, bw1, LOX1);
        }

        /// <summary>
        /// Draws the I-section outline with its top-left corner at (x1, y1) and every SBCIBolted
        /// dimension multiplied by Sc; the total drawn height is 2t + h, since h is used as the web
        /// length between flanges.
        /// </summary>
        private void DrawISection(PaintEventArgs e, float Sc, float x1, float y1) 
        {
            g = e.Graphics;
            g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias;
            g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;

            Pen pw = new Pen(Color.FromArgb(166, 202, 219));
            pw.Width = 1;

            // With Sc = 0.5, a flange width of 200 becomes 100 pixels, and t, s and h are scaled
            // the same way.
            float b = (float)SBCIBolted.b * Sc;
            float t = (float)SBCIBolted.t* Sc;
            float s = (float)SBCIBolted.s * Sc;
            float h = (float)SBCIBolted.h * Sc;

            // Top Flange
            PointF LOY1 = new PointF(x1, y1);
            // The top flange is a closed rectangle b wide and t high, so the five points go back
            // to the first corner.
            PointF LOY2 = new PointF(x1 + b, y1);
            PointF LOY3 = new PointF(x1 + b, y1 + t );
            PointF LOY4 = new PointF(x1, y1 + t);

            g.DrawLines(pw, new PointF[] { LOY1, LOY2, LOY3, LOY4, LOY1 });

            // Web
            LOY1 = new PointF(x1 + b * 0.5f - 0.5f * s, y1 + t);
            // The web is two separate vertical lines s apart, centred on x1 + b / 2, e.g. b = 200,
            // s = 6, x1 = 100 at Sc = 1 put them at x = 197 and x = 203.
            LOY2 = new PointF(x1 + b * 0.5f - 0.5f * s, y1 + t + h);

            g.DrawLines(pw, new PointF[] { LOY1, LOY2 });

            LOY1 = new PointF(x1 + b * 0.5f + 0.5f * s, y1 + t);
            LOY2 = new PointF(x1 + b * 0.5f + 0.5f * s, y1 + t + h);
            g.DrawLines(pw, new PointF[] { LOY1, LOY2 });

            // Bottom Flange
            LOY1 = new PointF(x1, y1 + t + h);
            // The bottom flange starts where the web lines end, at y1 + t + h, and mirrors the top
            // flange, so with y1 = 100, t = 10, h = 280 it spans y = 390 to 400.
            LOY2 = new PointF(x1 + b, y1 + t + h);
            LOY3 = new PointF(x1 + b, y1 + t + h + t);
            LOY4 = new PointF(x1, y1 + t + h + t);

            g.DrawLines(pw, new PointF[] { LOY1, LOY2, LOY3, LOY4, LOY1 });


        }
    }
}
