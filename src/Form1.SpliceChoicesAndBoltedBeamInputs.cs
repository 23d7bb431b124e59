/*
 * Connects the splice-type buttons and the bolted beam splice input boxes to the connection models
 * that the drawing panels and document exports read. Clicking a splice option shows its group box
 * and highlights its button. It also marks which connection's Word and CAD document indices are
 * active and reads every box of that option into a new connection object and a new Material.
 * Finally it selects that connection's draw flag and repaints DrawPanel. Each TextChanged handler
 * checks one box, puts back a default on empty or bad input, writes the value into SBCIBolted or
 * Mat, and often repaints DrawPanel or DrawPanel1. SBCIBolted must already exist before any SBC_IB
 * box handler runs, because they write to it without a check.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using Microsoft.Office.Interop.Word;
using ConnectionDesign.WeldedConnection;
using ConnectionDesign.BoltedConnection;
using Application = Microsoft.Office.Interop.Word.Application;
using Material = ConnectionDesign.WeldedConnection.Material;

namespace ConnectionDesign
{
    public partial class Form1 : Form
    {
        /// <summary>
        /// Switches the form to the welded beam splice and rebuilds SBCIWelded and Mat from the
        /// current SBC_IW box texts, discarding any earlier values held in those objects.
        /// </summary>
        private void SpliceBConWelded_Click(object sender, EventArgs e)
        {

            // Only the welded beam splice group stays visible, so the bolted beam and bolted
            // column inputs are hidden while this option is active.
            IBoltedGroupBox.Visible = false;
            IWeldedSBCGroupBox.Visible = true;
            IBoltedSCCGroupBox.Visible = false;

            // The selected button takes the group box's background and the other button gets the
            // light blue-grey, so colour alone marks the active choice.
            SpliceBConBoltedBtn.BackColor = Color.FromArgb(213, 224, 237);
            SpliceBConWelded.BackColor = Geometry_SBC_IB_GroupBox.BackColor;

            // These indices act as one-of-three selectors: the active connection gets 1 and the
            // other two get 0, which decides which connection the Word and CAD document actions
            // work on.
            WordDocIndex_SBCIBolted = 0;
            CadDocIndex_SBCIBolted = 0;

            WordDocIndex_SBCIWelded = 1;
            CadDocIndex_SBCIWelded = 1;
            WordDocIndex_SCCIBolted = 0;
            CadDocIndex_SCCIBolted = 0;

            // ViewDrawPanelBtn_Click is called directly with this handler's sender and arguments
            // before the view buttons and document menu items are enabled.
            ScaleUpBtn.Enabled = true;
            ScaleDownBtn.Enabled = true;
            ViewDrawPanelBtn_Click(sender, e);
            ViewDrawPanelBtn.Enabled = true;
            ViewDrawPanel1Btn.Enabled = true;
            wordDocToolStripMenuItem.Enabled = true;
            cadDocumentToolStripMenuItem.Enabled = true;

            ///Create new SBCIWelded Data
            SBC_IW_Electrod_ComboBox.SelectedIndex = 0;

            // double.TryParse leaves 0 in the out value when the text is empty or not a number, so
            // a blank box reaches the SBConIWelded constructor as 0 rather than raising an error.
            double tf = 0;
            double.TryParse(SBC_IW_tf_TxtBox.Text, out tf);

            double bf = 0;
            double.TryParse(SBC_IW_bf_TxtBox.Text, out bf);

            double tw = 0;
            double.TryParse(SBC_IW_tw_TxtBox.Text, out tw);

            double hw = 0;
            double.TryParse(SBC_IW_hw_TxtBox.Text, out hw);

            double tp = 0;
            double.TryParse(SBC_IW_tfp_TxtBox.Text, out tp);

            double bpf = 0;
            double.TryParse(SBC_IW_bfp_TxtBox.Text, out bpf);

            double tpw = 0;
            double.TryParse(SBC_IW_twp_TxtBox.Text, out tpw);

            double hpw = 0;
            double.TryParse(SBC_IW_hwp_TxtBox.Text, out hpw);

            double Lf = 0;
            double.TryParse(SBC_IW_Lf_TxtBox.Text, out Lf);

            double Lw = 0;
            double.TryParse(SBC_IW_Lw_TxtBox.Text, out Lw);

            double WeldFlange = 0;
            double.TryParse(SBC_IW_WeldFlange_TxtBox.Text, out WeldFlange);

            double WeldWeb = 0;
            double.TryParse(SBC_IW_WeldWeb_TxtBox.Text, out WeldWeb);

            // The combo box was just forced to index 0, so the electrode strength passed to the
            // constructor is always the one GetElectrod maps to index 0, whatever was chosen
            // before.
            ElectrodFu FWfu = GetElectrod(SBC_IW_Electrod_ComboBox.SelectedIndex);

            double L = 0;
            double.TryParse(SBC_IW_L_TxtBox.Text, out L);

            double La = 0;
            double.TryParse(SBC_IW_La_TxtBox.Text, out La);

            double W = 0;
            double.TryParse(SBC_IW_W_TxtBox.Text, out W);

            double Pu = 0;
            double.TryParse(SBC_IW_Pu_TxtBox.Text, out Pu);

            // The seventeen values are passed in the order read above; nothing here checks their
            // ranges, so zero or negative geometry reaches the model unchanged.
            SBCIWelded = new SBConIWelded(tf, bf, tw, hw, tp, bpf, tpw, hpw, Lf, Lw, WeldFlange, WeldWeb, FWfu, L, La, W, Pu);


            //Material
            Mat = new Material();

            // Mat is replaced rather than updated, so plate strengths entered earlier through the
            // Material region handlers are lost and replaced by the welded splice's own Fy, Fu and
            // Ry boxes.
            double Fy = 0;
            double.TryParse(SBC_IW_Fy_TxtBox.Text, out Fy);
            Mat.PlateFy = Fy;

            double Fu = 0;
            double.TryParse(SBC_IW_Fu_TxtBox.Text, out Fu);
            Mat.PlateFu = Fu;

            double Ry = 0;
            double.TryParse(SBC_IW_Ry_TxtBox.Text, out Ry);
            Mat.Ry = Ry;


            // Exactly one draw flag is set true, matching the document index chosen above, so the
            // paint code draws only the welded splice.
            Should_SBCIBolted_Draw = false;
            Should_SBCIWelded_Draw = true;
            Should_SCCIBolted_Draw = false;

            // Invalidate only queues a repaint; the drawing happens later in the panel's paint
            // handler, after all the state above is in place.
            DrawPanel.Invalidate();
        }

        /// <summary>
        /// Switches the form to the bolted column splice and builds a new SCCIBolted and Mat from
        /// the SCC_IB boxes. Some spacing values are derived here rather than read from boxes.
        /// </summary>
        private void SpliceCConIBoltetBtn_Click(object sender, EventArgs e)
        {
            // Showing only the column splice group hides both beam splice groups.
            IBoltedSCCGroupBox.Visible = true;
            IWeldedSBCGroupBox.Visible = false;
            IBoltedGroupBox.Visible = false;

            // Both other column splice buttons get the light colour and this button takes the
            // group box background, marking it as the selected option.
            SpliceCConIWelded.BackColor = Color.FromArgb(213, 224, 237);
            SpliceCConHSSWeldedBtn.BackColor = Color.FromArgb(213, 224, 237);
            SpliceCConIBoltetBtn.BackColor = Geometry_SBC_IB_GroupBox.BackColor;

            // Only the column splice indices become 1, so the Word and CAD document actions target
            // SCCIBolted.
            WordDocIndex_SBCIBolted = 0;
            CadDocIndex_SBCIBolted = 0;

            WordDocIndex_SBCIWelded = 0;
            CadDocIndex_SBCIWelded = 0;

            WordDocIndex_SCCIBolted = 1;
            CadDocIndex_SCCIBolted = 1;

            ScaleUpBtn.Enabled = true;
            ScaleDownBtn.Enabled = true;
            ViewDrawPanelBtn_Click(sender, e);
            ViewDrawPanelBtn.Enabled = true;
            ViewDrawPanel1Btn.Enabled = true;
            wordDocToolStripMenuItem.Enabled = true;
            cadDocumentToolStripMenuItem.Enabled = true;


            // The three combo boxes are reset before GetBoltDia and GetBoltTb read them below, so
            // each click starts from web bolt index 1, flange bolt index 2 and tb index 0.
            SCC_IB_WebBoltDia_ComboBox.SelectedIndex = 1;
            SCC_IB_FlangeBoltDia_ComboBox.SelectedIndex = 2;
            SCC_IB_Tb_ComboBox.SelectedIndex = 0;

            // Each TryParse yields 0 for empty or non-numeric text, so a missing entry becomes a
            // zero dimension in the model.
            double ColumnHeight = 0;
            double.TryParse(SCC_IB_ColHeight_TxtBox.Text, out ColumnHeight);

            double t = 0;
            double.TryParse(SCC_IB_tOne_TxtBox.Text, out t);

            double b = 0;
            double.TryParse(SCC_IB_bOne_TxtBox.Text, out b);

            double s = 0;
            double.TryParse(SCC_IB_sOne_TxtBox.Text, out s);

            double h = 0;
            double.TryParse(SCC_IB_hOne_TxtBox.Text, out h);

            double tTwo = 0;
            double.TryParse(SCC_IB_tTwo_TxtBox.Text, out tTwo);

            // The second section reuses the first section's width and height, so bTwo copies b and
            // hTwo copies h instead of reading their own boxes.
            double bTwo = b;

            double sTwo = 0;
            double.TryParse(SCC_IB_sTwo_TxtBox.Text, out sTwo);

            double hTwo = h;

            double tp = 0;
            double.TryParse(SCC_IB_t1_TxtBox.Text, out tp);

            double bp = 0;
            double.TryParse(SCC_IB_b1_TxtBox.Text, out bp);

            double sp = 0;
            double.TryParse(SCC_IB_s1_TxtBox.Text, out sp);

            double hp = 0;
            double.TryParse(SCC_IB_h1_TxtBox.Text, out hp);

            double tp1 = 0;
            double.TryParse(SCC_IB_t2_TxtBox.Text, out tp1);

            // The flange plate length comes from half the flange width outside the web, less 15,
            // rounded. For example, b = 150 and s = 10 give 140 / 2 - 15 = 55. Math.Round sends
            // exact halves to the even neighbour, so 54.5 becomes 54.
            double LFPlate = Math.Round((b - s) / 2 - 15);

            double BoltFu = 0;
            double.TryParse(SCC_IB_FuBolt_TxtBox.Text, out BoltFu);

            BoltDia webBoltDia = GetBoltDia(SCC_IB_WebBoltDia_ComboBox.SelectedIndex);

            BoltDia flangeBoltDia = GetBoltDia(SCC_IB_FlangeBoltDia_ComboBox.SelectedIndex);

            BoltTb tb = GetBoltTb(SCC_IB_Tb_ComboBox.SelectedIndex);

            // int.TryParse rejects text with a decimal point, so an entry like "4.0" gives a bolt
            // count of 0.
            int nf = 0;
            int.TryParse(SCC_IB_FBoltNAcross_TxtBox.Text, out nf);

            int nfAlong = 0;
            int.TryParse(SCC_IB_FBoltNAlong_TxtBox.Text, out nfAlong);

            int ny = 0;
            int.TryParse(SCC_IB_WBoltNAlong_TxtBox.Text, out ny);

            int nx = 0;
            int.TryParse(SCC_IB_WBoltNAcross_TxtBox.Text, out nx);

            double Fe1 = 0;
            double.TryParse(SCC_IB_fe1_TxtBox.Text, out Fe1);

            double Fe2 = 0;
            double.TryParse(SCC_IB_fe2_TxtBox.Text, out Fe2);

            double Fa1 = 0;

            // The divisor nf * 0.5 - 1 is zero when nf = 2 and negative below that, so Fa1 stays
            // 0 unless there are more than two flange bolts across.
            if (nf > 2)
            {
                // Worked case: LFPlate = 55, Fe1 = 35, bp = 180, b = 150 and nf = 4 give (bp - b)
                // / 2 = 15, then 55 - (35 - 15) * 2 = 15, divided by 4 * 0.5 - 1 = 1, so Fa1 = 15.
                Fa1 = (LFPlate - (Fe1 - (bp - b) / 2) * 2) / (nf * 0.5 - 1);
            }

            double Fa2 = 0;
            double.TryParse(SCC_IB_fa2_TxtBox.Text, out Fa2);

            double We1 = 0;
            double.TryParse(SCC_IB_we1_TxtBox.Text, out We1);

            double We2 = 0;
            double.TryParse(SCC_IB_we2_TxtBox.Text, out We2);

            // The web bolt pitch spreads the plate height, less both edge distances, over nx - 1
            // gaps. For example, hp = 250, We1 = 25 and nx = 3 give 200 / 2 = 100. With nx = 1 the
            // double division gives infinity (NaN if hp equals 2 * We1) instead of throwing.
            double Wa1 = (hp - 2 * We1) / (nx - 1);

            double Wa2 = 0;
            double.TryParse(SCC_IB_wa2_TxtBox.Text, out Wa2);

            double Vu_1 = 0;
            double.TryParse(SCC_IB_Vu_TxtBox.Text, out Vu_1);

            double Mux_1 = 0;
            double.TryParse(SCC_IB_Mux_TxtBox.Text, out Mux_1);

            double Pu = 0;
            double.TryParse(SCC_IB_Pu_TxtBox.Text, out Pu);

            // The argument order differs from the read order: bp comes before tp, and LFPlate sits
            // between sp and tp1, so any edit to this call must follow the constructor's parameter
            // order.
            SCCIBolted = new BoltedConnection.ColumnToColumn.SCConIBolted(t, b, s, h,
             tTwo, bTwo, sTwo, hTwo, bp, tp, hp, sp, LFPlate, tp1, BoltFu, webBoltDia, flangeBoltDia, tb,
            Fe1, nf, nfAlong, Fe2, Fa1, Fa2, We1, nx, ny, We2, Wa1, Wa2, ColumnHeight, Mux_1, Vu_1, Pu);


            //Material
            Mat = new Material();

            // As in the welded case, a new Material replaces the previous one and takes its
            // strengths from the column splice boxes.
            double Fy = 0;
            double.TryParse(SCC_IB_Fy_TxtBox.Text, out Fy);
            Mat.PlateFy = Fy;

            double Fu = 0;
            double.TryParse(SCC_IB_Fu_TxtBox.Text, out Fu);
            Mat.PlateFu = Fu;

            double Ry = 0;
            double.TryParse(SCC_IB_Ry_TxtBox.Text, out Ry);
            Mat.Ry = Ry;

            // Only the column splice draw flag is true, so the next repaint of DrawPanel shows
            // this connection alone.
            Should_SBCIBolted_Draw = false;
            Should_SBCIWelded_Draw = false;
            Should_SCCIBolted_Draw = true;

            DrawPanel.Invalidate();
        }

        /// <summary>
        /// Every validated handler below follows the same steps. Empty text is replaced by the
        /// box's default. Text that fails to parse, or parses below zero, shows a message and is
        /// replaced by the default. The box text is then parsed again and stored, so the stored
        /// value is always what the box finally shows.
        /// </summary>
        private void SBC_IB_tf_TxtBox_TextChanged(object sender, EventArgs e)
        {
            if (string.IsNullOrWhiteSpace(SBC_IB_tf_TxtBox.Text) == true)
            {
                // Text made only of spaces passes the outer test but not the inner one, so it
                // falls through to TryParse, which fails and resets the box to the default.
                if (SBC_IB_tf_TxtBox.Text == "") { SBC_IB_tf_TxtBox.Text = "15"; }
            }

            // Zero passes this check; only values below zero are rejected.
            bool a = double.TryParse(SBC_IB_tf_TxtBox.Text, out var f);
            if (a == true)
            {
                if (f < 0) { MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information); SBC_IB_tf_TxtBox.Text = "15"; }
            }
            else { MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information); SBC_IB_tf_TxtBox.Text = "15"; }

            // Assigning Text raises TextChanged again, so a reset re-enters this handler with the
            // default before this outer call reads the box a final time.
            double d = 0;
            double.TryParse(SBC_IB_tf_TxtBox.Text, out d);
            // The value is stored as SBCIBolted.t, so the model's field names differ from the box
            // names.
            SBCIBolted.t = d;

            DrawPanel.Invalidate();
        }

        private void SBC_IB_bf_TxtBox_TextChanged(object sender, EventArgs e)
        {
            if (string.IsNullOrWhiteSpace(SBC_IB_bf_TxtBox.Text) == true)
            {
                if (SBC_IB_bf_TxtBox.Text == "") { SBC_IB_bf_TxtBox.Text = "150"; }
            }

            bool a = double.TryParse(SBC_IB_bf_TxtBox.Text, out var f);
            if (a == true)
            {
                if (f < 0) { MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information); SBC_IB_bf_TxtBox.Text = "150"; }
            }
            else { MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information); SBC_IB_bf_TxtBox.Text = "150"; }

            double d = 0;
            double.TryParse(SBC_IB_bf_TxtBox.Text, out d);
            SBCIBolted.b = d;

            // b2f is derived as half the flange width outside the web, less 10. For example, b =
            // 150 and s = 10 give 60. Only the box text is set here; SBC_IB_b2f_TxtBox_TextChanged
            // is what parses that text into SBCIBolted.b2.
            SBC_IB_b2f_TxtBox.Text = (((SBCIBolted.b - SBCIBolted.s) / 2) - 10).ToString();

            DrawPanel.Invalidate();

        }

        private void SBC_IB_tw_TxtBox_TextChanged(object sender, EventArgs e)
        {
            if (string.IsNullOrWhiteSpace(SBC_IB_tw_TxtBox.Text) == true)
            {
                if (SBC_IB_tw_TxtBox.Text == "") { SBC_IB_tw_TxtBox.Text = "10"; }
            }

            bool a = double.TryParse(SBC_IB_tw_TxtBox.Text, out var f);
            if (a == true)
            {
                if (f < 0) { MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information); SBC_IB_tw_TxtBox.Text = "10"; }
            }
            else { MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information); SBC_IB_tw_TxtBox.Text = "10"; }

            double d = 0;
            double.TryParse(SBC_IB_tw_TxtBox.Text, out d);
            SBCIBolted.s = d;

            // Because b2f depends on s as well as b, the web thickness handler recomputes it with
            // the same formula.
            SBC_IB_b2f_TxtBox.Text = (((SBCIBolted.b - SBCIBolted.s) / 2) - 10).ToString();

            DrawPanel.Invalidate();

        }

        private void SBC_IB_hw_TxtBox_TextChanged(object sender, EventArgs e)
        {
            if (string.IsNullOrWhiteSpace(SBC_IB_hw_TxtBox.Text) == true)
            {
                if (SBC_IB_hw_TxtBox.Text == "") { SBC_IB_hw_TxtBox.Text = "10"; }
            }

            bool a = double.TryParse(SBC_IB_hw_TxtBox.Text, out var f);
            if (a == true)
            {
                if (f < 0) { MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information); SBC_IB_hw_TxtBox.Text = "10"; }
            }
            else { MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information); SBC_IB_hw_TxtBox.Text = "10"; }

            double d = 0;
            double.TryParse(SBC_IB_hw_TxtBox.Text, out d);
            SBCIBolted.h = d;

            DrawPanel.Invalidate();

        }

        private void SBC_IB_tfp_TxtBox_TextChanged(object sender, EventArgs e)
        {
            if (string.IsNullOrWhiteSpace(SBC_IB_tfp_TxtBox.Text) == true)
            {
                if (SBC_IB_tfp_TxtBox.Text == "") { SBC_IB_tfp_TxtBox.Text = "20"; }
            }

            bool a = double.TryParse(SBC_IB_tfp_TxtBox.Text, out var f);
            if (a == true)
            {
                if (f < 0) { MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information); SBC_IB_tfp_TxtBox.Text = "20"; }
            }
            else { MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information); SBC_IB_tfp_TxtBox.Text = "20"; }

            double d = 0;
            double.TryParse(SBC_IB_tfp_TxtBox.Text, out d);
            // The flange plate thickness box feeds SBCIBolted.t1, and the web plate thickness box
            // below feeds s1.
            SBCIBolted.t1 = d;

            DrawPanel.Invalidate();

        }

        private void SBC_IB_twp_TxtBox_TextChanged(object sender, EventArgs e)
        {
            if (string.IsNullOrWhiteSpace(SBC_IB_twp_TxtBox.Text) == true)
            {
                if (SBC_IB_twp_TxtBox.Text == "") { SBC_IB_twp_TxtBox.Text = "10"; }
            }

            bool a = double.TryParse(SBC_IB_twp_TxtBox.Text, out var f);
            if (a == true)
            {
                if (f < 0) { MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information); SBC_IB_twp_TxtBox.Text = "10"; }
            }
            else { MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information); SBC_IB_twp_TxtBox.Text = "10"; }

            double d = 0;
            double.TryParse(SBC_IB_twp_TxtBox.Text, out d);
            SBCIBolted.s1 = d;

            DrawPanel.Invalidate();

        }

        private void SBC_IB_bfp_TxtBox_TextChanged(object sender, EventArgs e)
        {
            if (string.IsNullOrWhiteSpace(SBC_IB_bfp_TxtBox.Text) == true)
            {
                if (SBC_IB_bfp_TxtBox.Text == "") { SBC_IB_bfp_TxtBox.Text = "180"; }
            }

            bool a = double.TryParse(SBC_IB_bfp_TxtBox.Text, out var f);
            if (a == true)
            {
                if (f < 0) { MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information); SBC_IB_bfp_TxtBox.Text = "180"; }
            }
            else { MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information); SBC_IB_bfp_TxtBox.Text = "180"; }

            double d = 0;
            double.TryParse(SBC_IB_bfp_TxtBox.Text, out d);
            SBCIBolted.b1 = d;

            // Fa1 is the plate width left between the two flange edge distances. For example, b1 =
            // 180 and Fe1 = 35 give 110. If the result is zero or less, the Fa1 box keeps its
            // previous text.
            if (SBCIBolted.b1 - 2 * SBCIBolted.Fe1 > 0)
                SBC_IB_Fa1_TxtBox.Text = (SBCIBolted.b1 - 2 * SBCIBolted.Fe1).ToString();

            DrawPanel.Invalidate();

        }

        private void SBC_IB_hwp_TxtBox_TextChanged(object sender, EventArgs e)
        {
            if (string.IsNullOrWhiteSpace(SBC_IB_hwp_TxtBox.Text) == true)
            {
                if (SBC_IB_hwp_TxtBox.Text == "") { SBC_IB_hwp_TxtBox.Text = "270"; }
            }

            bool a = double.TryParse(SBC_IB_hwp_TxtBox.Text, out var f);
            if (a == true)
            {
                if (f < 0) { MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information); SBC_IB_hwp_TxtBox.Text = "270"; }
            }
            else { MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information); SBC_IB_hwp_TxtBox.Text = "270"; }

            double d = 0;
            double.TryParse(SBC_IB_hwp_TxtBox.Text, out d);
            SBCIBolted.h1 = d;

            // This uses the same pitch rule as Wa1 in the column splice, with WBoltNy as the bolt
            // count. For example, h1 = 270, We1 = 35 and WBoltNy = 4 give ≈ 66.67. With fewer than
            // two rows Wa1 is left as is.
            if (SBCIBolted.WBoltNy > 1)
                SBC_IB_Wa1_TxtBox.Text = ((SBCIBolted.h1 - 2 * SBCIBolted.We1) / (SBCIBolted.WBoltNy - 1)).ToString();

            DrawPanel.Invalidate();

        }

        /// <summary>
        /// Validated like the others with a default of 10, then stored in SBCIBolted.t2.
        /// </summary>
        private void SBC_IB_t2f_TxtBox_TextChanged_1(object sender, EventArgs e)
        {
            if (string.IsNullOrWhiteSpace(SBC_IB_t2f_TxtBox.Text) == true)
            {
                if (SBC_IB_t2f_TxtBox.Text == "") { SBC_IB_t2f_TxtBox.Text = "10"; }
            }

            bool a = double.TryParse(SBC_IB_t2f_TxtBox.Text, out var f);
            if (a == true)
            {
                if (f < 0) { MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information); SBC_IB_t2f_TxtBox.Text = "10"; }
            }
            else { MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information); SBC_IB_t2f_TxtBox.Text = "10"; }

            double d = 0;
            double.TryParse(SBC_IB_t2f_TxtBox.Text, out d);
            SBCIBolted.t2 = d;

            DrawPanel.Invalidate();
        }

        /// <summary>
        /// This box has no default or message: unparsable text stores 0 in b2. The box is also
        /// filled by the bf and tw handlers.
        /// </summary>
        private void SBC_IB_b2f_TxtBox_TextChanged(object sender, EventArgs e)
        {
            double d = 0;
            double.TryParse(SBC_IB_b2f_TxtBox.Text, out d);
            SBCIBolted.b2 = d;

            DrawPanel.Invalidate();
        }

        private void SBC_IB_L_TxtBox_TextChanged(object sender, EventArgs e)
        {
            if (string.IsNullOrWhiteSpace(SBC_IB_L_TxtBox.Text) == true)
            {
                if (SBC_IB_L_TxtBox.Text == "") { SBC_IB_L_TxtBox.Text = "5000"; }
            }

            bool a = double.TryParse(SBC_IB_L_TxtBox.Text, out var f);
            if (a == true)
            {
                if (f < 0) { MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information); SBC_IB_L_TxtBox.Text = "5000"; }
            }
            else { MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information); SBC_IB_L_TxtBox.Text = "5000"; }

            double d = 0;
            double.TryParse(SBC_IB_L_TxtBox.Text, out d);
            SBCIBolted.L = d;

            // L and La belong to the member layout, so these handlers repaint DrawPanel1 instead
            // of DrawPanel.
            DrawPanel1.Invalidate();

        }

        private void SBC_IB_La_TxtBox_TextChanged(object sender, EventArgs e)
        {
            if (string.IsNullOrWhiteSpace(SBC_IB_La_TxtBox.Text) == true)
            {
                if (SBC_IB_La_TxtBox.Text == "") { SBC_IB_La_TxtBox.Text = "1500"; }
            }

            bool a = double.TryParse(SBC_IB_La_TxtBox.Text, out var f);
            if (a == true)
            {
                if (f < 0) { MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information); SBC_IB_La_TxtBox.Text = "1500"; }
            }
            else { MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information); SBC_IB_La_TxtBox.Text = "1500"; }

            double d = 0;
            double.TryParse(SBC_IB_La_TxtBox.Text, out d);

            // La must be under half of L. For example, L = 5000 and La = 2600 give 5000 - 5200 <
            // 0, so the box is set to 2490 and that value is stored instead.
            if ((SBCIBolted.L - 2 * d) <= 0)
            {
                MessageBox.Show("La should be less than " + SBCIBolted.L * 0.5, "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                // Setting the text re-runs this handler with the new value, which passes the
                // check; the outer call then reads the corrected text again into d.
                SBC_IB_La_TxtBox.Text = (SBCIBolted.L * 0.5 - 10).ToString();
                d = 0;
                double.TryParse(SBC_IB_La_TxtBox.Text, out d);
            }

            SBCIBolted.La = d;

            DrawPanel1.Invalidate();
        }

        private void SBC_IB_Pu_TxtBox_TextChanged(object sender, EventArgs e)
        {
            if (string.IsNullOrWhiteSpace(SBC_IB_Pu_TxtBox.Text) == true)
            {
                if (SBC_IB_Pu_TxtBox.Text == "") { SBC_IB_Pu_TxtBox.Text = "5000"; }
            }

            // Pu accepts negative values: only text that fails to parse shows the message and
            // falls back to 5000.
            bool a = double.TryParse(SBC_IB_Pu_TxtBox.Text, out var f);
            if (a == true)
            {
            }
            else { MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information); SBC_IB_Pu_TxtBox.Text = "5000"; }

            double d = 0;
            double.TryParse(SBC_IB_Pu_TxtBox.Text, out d);
            // No panel is invalidated, so a change in Pu alters the model without redrawing.
            SBCIBolted.Pu = d;

        }

        private void SBC_IB_W_TxtBox_TextChanged(object sender, EventArgs e)
        {
            if (string.IsNullOrWhiteSpace(SBC_IB_W_TxtBox.Text) == true)
            {
                if (SBC_IB_W_TxtBox.Text == "") { SBC_IB_W_TxtBox.Text = "1500"; }
            }

            bool a = double.TryParse(SBC_IB_W_TxtBox.Text, out var f);
            if (a == true)
            {
                if (f < 0) { MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information); SBC_IB_W_TxtBox.Text = "1500"; }
            }
            else { MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information); SBC_IB_W_TxtBox.Text = "1500"; }

            double d = 0;
            double.TryParse(SBC_IB_W_TxtBox.Text, out d);
            // W goes through the same non-negative check with a default of 1500 and updates the
            // model without a repaint.
            SBCIBolted.W = d;

        }

        #region Material
        /// <summary>
        /// These handlers write into whichever Material instance Mat holds at that moment; a later
        /// splice button click replaces Mat and drops these values.
        /// </summary>
        private void RyTxtBox_TextChanged(object sender, EventArgs e)
        {
            if (string.IsNullOrWhiteSpace(RyTxtBox.Text) == true)
            {
                if (RyTxtBox.Text == "") { RyTxtBox.Text = "1.2"; }
            }

            bool a = double.TryParse(RyTxtBox.Text, out var f);
            if (a == true)
            {
                if (f < 0) { MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information); RyTxtBox.Text = "1.2"; }
            }
            else { MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information); RyTxtBox.Text = "1.2"; }

            double d = 0;
            double.TryParse(RyTxtBox.Text, out d);
            // Ry falls back to 1.2 on empty, unparsable or negative input.
            Mat.Ry = d;
        }

        private void SBC_IB_ProfileFy_TxtBox_TextChanged(object sender, EventArgs e)
        {
            if (string.IsNullOrWhiteSpace(SBC_IB_ProfileFy_TxtBox.Text) == true)
            {
                if (SBC_IB_ProfileFy_TxtBox.Text == "") { SBC_IB_ProfileFy_TxtBox.Text = "2400"; }
            }

            bool a = double.TryParse(SBC_IB_ProfileFy_TxtBox.Text, out var f);
            if (a == true)
            {
                if (f < 0) { MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information); SBC_IB_ProfileFy_TxtBox.Text = "2400"; }
            }
            else { MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information); SBC_IB_ProfileFy_TxtBox.Text = "2400"; }

            double d = 0;
            double.TryParse(SBC_IB_ProfileFy_TxtBox.Text, out d);
            // The profile yield strength box writes Mat.PlateFy, the same field the splice click
            // handlers fill from their own Fy boxes.
            Mat.PlateFy = d;
        }

        private void SBC_IB_ProfileFu_TxtBox_TextChanged(object sender, EventArgs e)
        {
            if (string.IsNullOrWhiteSpace(SBC_IB_ProfileFu_TxtBox.Text) == true)
            {
                if (SBC_IB_ProfileFu_TxtBox.Text == "") { SBC_IB_ProfileFu_TxtBox.Text = "3700"; }
            }

            bool a = double.TryParse(SBC_IB_ProfileFu_TxtBox.Text, out var f);
            if (a == true)
            {
                if (f < 0) { MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information); SBC_IB_ProfileFu_TxtBox.Text = "3700"; }
            }
            else { MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information); SBC_IB_ProfileFu_TxtBox.Text = "3700"; }

            double d = 0;
            double.TryParse(SBC_IB_ProfileFu_TxtBox.Text, out d);
            // Defaults to 3700 on bad input and is stored as Mat.PlateFu.
            Mat.PlateFu = d;
        }

        private void SBC_IB_BoltFu_TxtBox_TextChanged(object sender, EventArgs e)
        {
            if (string.IsNullOrWhiteSpace(SBC_IB_BoltFu_TxtBox.Text) == true)
            {
                if (SBC_IB_BoltFu_TxtBox.Text == "") { SBC_IB_BoltFu_TxtBox.Text = "800"; }
            }

            bool a = double.TryParse(SBC_IB_BoltFu_TxtBox.Text, out var f);
            if (a == true)
            {
                if (f < 0) { MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information); SBC_IB_BoltFu_TxtBox.Text = "800"; }
            }
            else { MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information); SBC_IB_BoltFu_TxtBox.Text = "800"; }

            double d = 0;
            double.TryParse(SBC_IB_BoltFu_TxtBox.Text, out d);
            // Although it is in the Material region, bolt strength is stored on SBCIBolted, not on
            // Mat, so it survives a new Mat being created.
            SBCIBolted.BoltFu = d;
        }
        #endregion


    }
}
