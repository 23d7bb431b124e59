/*
 * Keeps the bolted splice model SCCIBolted and the shared material object Mat in step with the
 * form's text boxes and combo boxes. It also turns that model into CAD geometry and a PNG sketch.
 * Each TextChanged handler parses its box and writes a fixed default back when the text is empty
 * or rejected. It then parses the box again and stores the number on the model. Handlers that
 * change geometry also invalidate DrawPanel. The force-import button fills three boxes, so those
 * values reach the model through their handlers, and the two drawing methods only read what the
 * handlers last stored.
 */
using ConnectionDesign.BoltedConnection;
using ConnectionDesign.BoltedConnection.ColumnToColumn;
using ConnectionDesign.WeldedConnection;
using System;
using System.Drawing;
using System.Windows.Forms;

namespace ConnectionDesign
{
    public partial class Form1 : Form
    {

        /// <summary>
        /// Handles edits to the across-web bolt count. Empty text falls back to 4; zero, negative,
        /// unparsable or 1 is rejected with a message and reset to 4. Writing Text inside this
        /// handler raises TextChanged again, so the handler re-enters with the default value before
        /// the outer call finishes.
        /// </summary>
        void SCC_IB_WBoltNAcross_TxtBox_TextChanged(object sender, EventArgs e)
        {
            // Only a truly empty string is replaced here. Whitespace-only text skips the inner
            // test, fails TryParse below and is reset through the message branch instead.
            if (string.IsNullOrWhiteSpace(SCC_IB_WBoltNAcross_TxtBox.Text))
            {
                if (SCC_IB_WBoltNAcross_TxtBox.Text == "")
                    SCC_IB_WBoltNAcross_TxtBox.Text = "4";
            }
            if (Double.TryParse(SCC_IB_WBoltNAcross_TxtBox.Text, out double result1))
            {
                if (result1 <= 0)
                {
                    MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SCC_IB_WBoltNAcross_TxtBox.Text = "4";
                }
                // One bolt across would make the divisor (Result - 1) in the Wa1 formula below
                // zero, so 1 is reset to 4 like non-positive input.
                if (result1 == 1)
                {
                    MessageBox.Show("تعداد پیچ ها بیشتر از 1 باشد", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SCC_IB_WBoltNAcross_TxtBox.Text = "4";
                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                SCC_IB_WBoltNAcross_TxtBox.Text = "4";
            }

            // Parses the box again rather than reusing result1, because the text may have been
            // replaced by the default above. After a reset this reads 4.
            double.TryParse(SCC_IB_WBoltNAcross_TxtBox.Text, out double Result);
            SCCIBolted.WBoltN_Accross = Result;
            // Spreads the web bolts over the plate height minus one edge distance at each end.
            // Example: h1 = 300, We1 = 50 and 4 bolts give (300 - 100) / 3 = 66.67 between bolts.
            SCCIBolted.Wa1 = (SCCIBolted.h1 - 2 * SCCIBolted.We1) / (Result - 1);
            // Marks the preview panel for repaint so it redraws with the updated count and
            // spacing.
            DrawPanel.Invalidate();
        }
        /// <summary>
        /// Handles the along-web bolt count. Empty text becomes 4, negative or unparsable input is
        /// reset to 4 with a message, and zero is accepted. Unlike the across handler it derives no
        /// spacing; it only stores the count and repaints.
        /// </summary>
        void SCC_IB_WBoltNAlong_TxtBox_TextChanged(object sender, EventArgs e)
        {
            if (string.IsNullOrWhiteSpace(SCC_IB_WBoltNAlong_TxtBox.Text))
            {
                if (SCC_IB_WBoltNAlong_TxtBox.Text == "")
                    SCC_IB_WBoltNAlong_TxtBox.Text = "4";
            }
            if (Double.TryParse(SCC_IB_WBoltNAlong_TxtBox.Text, out double result1))
            {
                if (result1 < 0)
                {
                    MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SCC_IB_WBoltNAlong_TxtBox.Text = "4";
                }

            }
            else
            {
                MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                SCC_IB_WBoltNAlong_TxtBox.Text = "4";
            }

            double.TryParse(SCC_IB_WBoltNAlong_TxtBox.Text, out double Result);
            SCCIBolted.WBoltN_Along = Result;
            DrawPanel.Invalidate();
        }



        /// <summary>
        /// Plate yield input. Empty, negative or unparsable text falls back to 2400, and zero
        /// passes the check. The value goes to the shared Mat object rather than to SCCIBolted, and
        /// no repaint is requested.
        /// </summary>
        void SCC_IB_Fy_TxtBox_TextChanged(object sender, EventArgs e)
        {
            if (string.IsNullOrWhiteSpace(SCC_IB_Fy_TxtBox.Text))
            {
                if (SCC_IB_Fy_TxtBox.Text == "")
                    SCC_IB_Fy_TxtBox.Text = "2400";
            }
            if (Double.TryParse(SCC_IB_Fy_TxtBox.Text, out double result1))
            {
                if (result1 < 0)
                {
                    MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SCC_IB_Fy_TxtBox.Text = "2400";
                }
                
            }
            else
            {
                MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                SCC_IB_Fy_TxtBox.Text = "2400";
            }

            double.TryParse(SCC_IB_Fy_TxtBox.Text, out double Result);
            Mat.PlateFy = Result;
        }
        /// <summary>
        /// Same rules as the yield handler, with 3700 as the default. The result is stored on
        /// Mat.PlateFu.
        /// </summary>
        void SCC_IB_Fu_TxtBox_TextChanged(object sender, EventArgs e)
        {
            if (string.IsNullOrWhiteSpace(SCC_IB_Fu_TxtBox.Text))
            {
                if (SCC_IB_Fu_TxtBox.Text == "")
                    SCC_IB_Fu_TxtBox.Text = "3700";
            }
            if (Double.TryParse(SCC_IB_Fu_TxtBox.Text, out double result1))
            {
                if (result1 < 0)
                {
                    MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SCC_IB_Fu_TxtBox.Text = "3700";
                }

            }
            else
            {
                MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                SCC_IB_Fu_TxtBox.Text = "3700";
            }

            double.TryParse(SCC_IB_Fu_TxtBox.Text, out double Result);
            Mat.PlateFu = Result;
        }
        /// <summary>
        /// Bolt strength input with the default 800. It is stored on the model rather than on Mat.
        /// </summary>
        void SCC_IB_FuBolt_TxtBox_TextChanged(object sender, EventArgs e)
        {
            if (string.IsNullOrWhiteSpace(SCC_IB_FuBolt_TxtBox.Text))
            {
                if (SCC_IB_FuBolt_TxtBox.Text == "")
                    SCC_IB_FuBolt_TxtBox.Text = "800";
            }
            if (Double.TryParse(SCC_IB_FuBolt_TxtBox.Text, out double result1))
            {
                if (result1 < 0)
                {
                    MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SCC_IB_FuBolt_TxtBox.Text = "800";
                }

            }
            else
            {
                MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                SCC_IB_FuBolt_TxtBox.Text = "800";
            }

            double.TryParse(SCC_IB_FuBolt_TxtBox.Text, out double Result);
            SCCIBolted.BoltFu = Result;
        }
        /// <summary>
        /// Ry input with the default 1.2. Double.TryParse without a culture argument uses the
        /// current culture, so the accepted decimal separator follows the system settings.
        /// </summary>
        void SCC_IB_Ry_TxtBox_TextChanged(object sender, EventArgs e)
        {
            if (string.IsNullOrWhiteSpace(SCC_IB_Ry_TxtBox.Text))
            {
                if (SCC_IB_Ry_TxtBox.Text == "")
                    SCC_IB_Ry_TxtBox.Text = "1.2";
            }
            if (Double.TryParse(SCC_IB_Ry_TxtBox.Text, out double result1))
            {
                if (result1 < 0)
                {
                    MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                    SCC_IB_Ry_TxtBox.Text = "1.2";
                }

            }
            else
            {
                MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                SCC_IB_Ry_TxtBox.Text = "1.2";
            }

            double.TryParse(SCC_IB_Ry_TxtBox.Text, out double Result);
            Mat.Ry = Result;
        }
        /// <summary>
        /// Moment demand input. Only empty or unparsable text resets to 15; negative values parse
        /// and are stored as entered.
        /// </summary>
        void SCC_IB_Mux_TxtBox_TextChanged(object sender, EventArgs e)
        {
            if (string.IsNullOrWhiteSpace(SCC_IB_Mux_TxtBox.Text))
            {
                if (SCC_IB_Mux_TxtBox.Text == "")
                    SCC_IB_Mux_TxtBox.Text = "15";
            }
            if (Double.TryParse(SCC_IB_Mux_TxtBox.Text, out double result1))
            {
                if (result1 < 0)
                {

                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                SCC_IB_Mux_TxtBox.Text = "15";
            }

            double.TryParse(SCC_IB_Mux_TxtBox.Text, out double Result);
            SCCIBolted.Mux = Result;
        }
        /// <summary>
        /// Shear demand input, with the same rules as the moment box: default 15, and negatives are
        /// kept.
        /// </summary>
        void SCC_IB_Vu_TxtBox_TextChanged(object sender, EventArgs e)
        {
            if (string.IsNullOrWhiteSpace(SCC_IB_Vu_TxtBox.Text))
            {
                if (SCC_IB_Vu_TxtBox.Text == "")
                    SCC_IB_Vu_TxtBox.Text = "15";
            }
            if (Double.TryParse(SCC_IB_Vu_TxtBox.Text, out double result1))
            {
                if (result1 < 0)
                {

                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                SCC_IB_Vu_TxtBox.Text = "15";
            }

            double.TryParse(SCC_IB_Vu_TxtBox.Text, out double Result);
            SCCIBolted.Vu = Result;
        }
        /// <summary>
        /// Axial demand input, with the same rules: default 15, and negatives are kept. The force
        /// import writes this box with a signed value.
        /// </summary>
        void SCC_IB_Pu_TxtBox_TextChanged(object sender, EventArgs e)
        {
            if (string.IsNullOrWhiteSpace(SCC_IB_Pu_TxtBox.Text))
            {
                if (SCC_IB_Pu_TxtBox.Text == "")
                    SCC_IB_Pu_TxtBox.Text = "15";
            }
            if (Double.TryParse(SCC_IB_Pu_TxtBox.Text, out double result1))
            {
                if (result1 < 0)
                {

                }
            }
            else
            {
                MessageBox.Show("Please enter a valid number.", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                SCC_IB_Pu_TxtBox.Text = "15";
            }

            double.TryParse(SCC_IB_Pu_TxtBox.Text, out double Result);
            SCCIBolted.Pu = Result;
        }
        void SCC_IB_FlangeBoltDia_ComboBox_SelectedIndexChanged(object sender, EventArgs e)
        {
            // The null check skips the update when the event fires before SCCIBolted has been
            // assigned.
            if (SCCIBolted != null)
            {
                // The selected index, not the item text, is passed to GetBoltDia. The flange
                // diameter later selects the hole size read from Bolt.GetBoltProp in the
                // block-shear sketch.
                SCCIBolted.FlangeBoltDia = GetBoltDia(SCC_IB_FlangeBoltDia_ComboBox.SelectedIndex);
                DrawPanel.Invalidate();
            }
        }
        void SCC_IB_WebBoltDia_ComboBox_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (SCCIBolted != null)
            {
                // Same pattern for the web bolts, whose diameter is stored separately from the
                // flange bolt diameter.
                SCCIBolted.WebBoltDia = GetBoltDia(SCC_IB_WebBoltDia_ComboBox.SelectedIndex);
                DrawPanel.Invalidate();
            }
        }
        void SCC_IB_ForceFromEtabs_Btn_Click(object sender, EventArgs e)
        {
     
                // The dialog runs modally, and its results are read only when it closes with
                // DialogResult.Cancel.
                EtabsFormForSCC etabsFormForSCC = new EtabsFormForSCC();
            etabsFormForSCC.ShowDialog();
            if (etabsFormForSCC.DialogResult == DialogResult.Cancel)
            {
                // Takes the larger magnitude of ResFinal[1] and ResFinal[2], so the sign is
                // dropped. Example: 12 and -18 give 18. Assigning Text runs the moment box
                // handler, which stores the value on the model.
                SCC_IB_Mux_TxtBox.Text = (Math.Max(Math.Abs(etabsFormForSCC.ResFinal[1]), Math.Abs(etabsFormForSCC.ResFinal[2]))).ToString();
                // Shear uses the larger magnitude of ResFinal[3] and ResFinal[4] in the same way.
                SCC_IB_Vu_TxtBox.Text = (Math.Max(Math.Abs(etabsFormForSCC.ResFinal[3]), Math.Abs(etabsFormForSCC.ResFinal[4]))).ToString();
                // Axial force keeps its sign from ResFinal[0], unlike the two values above.
                SCC_IB_Pu_TxtBox.Text = etabsFormForSCC.ResFinal[0].ToString();
            }
        }



        /// <summary>
        /// Draws the splice into the open CAD document. This covers section views of both members
        /// with plates, bolts and dimensions, an along view, the separate plates and fillers with
        /// their dimensions, and a labelled copy of the first section. Nothing happens unless both
        /// AcadApp and AcadDoc are set.
        /// </summary>
        void CreateCadFileSCCIBolted()
        {


            if (AcadApp != null && AcadDoc != null)
            {
                // Copies the model's section and plate values into locals; several of them feed
                // the offsets computed below.
                double b_one = SCCIBolted.b_one;
                double t_one = SCCIBolted.t_one;
                double h_one = SCCIBolted.h_one;
                double s_one = SCCIBolted.s_one;

                double b_two = SCCIBolted.b_two;
                double t_two = SCCIBolted.t_two;
                double h_two = SCCIBolted.h_two;
                double s_two = SCCIBolted.s_two;


                double b1 = SCCIBolted.b1;
                double t1 = SCCIBolted.t1;
                double s1 = SCCIBolted.s1;
                double h1 = SCCIBolted.h1;
                double t2 = SCCIBolted.t2;
                double b2 = SCCIBolted.b2;
                double Fe1 = SCCIBolted.Fe1;
                double Fe2 = SCCIBolted.Fe2;
                double Fa1 = SCCIBolted.Fa1;
                double Fa2 = SCCIBolted.Fa2;
                double We1 = SCCIBolted.We1;
                double We2 = SCCIBolted.We2;
                double Wa1 = SCCIBolted.Wa1;
                double Wa2 = SCCIBolted.Wa2;
                float N_F_Across;
                // Cast to float for the offset arithmetic further down.
                N_F_Across = (float)SCCIBolted.FBoltN_Accross;


                // Origin of the first view; every later position is derived from it.
                double initialX = 400;
                double initialY = 200;


                // The trailing integer is the same for each kind of entity: 1 for member outlines,
                // 2 for plates, 3 for bolts and 4 for dimensions and labels.
                ConnectionDesign.BoltedConnection.DrawInCad_SCC_IBolted.DrawIBeamOneCadOne(initialX, initialY, b_one, t_one, h_one, s_one, 1, AcadDoc);
                ConnectionDesign.BoltedConnection.DrawInCad_SCC_IBolted.DrawPlateOnBeamCadOne(initialX, initialY, b1, t1, h1, s1, b2, t2, b_one, t_one, h_one, s_one, 2, AcadDoc);
                ConnectionDesign.BoltedConnection.DrawInCad_SCC_IBolted.DrawBoltOnFlangeBeamCadOne(initialX, initialY, SCCIBolted, 3, AcadDoc);
                ConnectionDesign.BoltedConnection.DrawInCad_SCC_IBolted.DrawBoltOnWebBeamCadOne(initialX, initialY, SCCIBolted, 3, AcadDoc);
                ConnectionDesign.BoltedConnection.DrawInCad_SCC_IBolted.DrawDimCadOne(initialX, initialY, SCCIBolted, 4, AcadDoc);

                // Shifts the second section two plate widths to the right. Example: b1 = 250 moves
                // X from 400 to 900.
                initialX = initialX + b1 * 2;

                ConnectionDesign.BoltedConnection.DrawInCad_SCC_IBolted.DrawIBeamOneCadTwo(initialX, initialY, b_two, t_two, h_two, s_two, 1, AcadDoc);
                ConnectionDesign.BoltedConnection.DrawInCad_SCC_IBolted.DrawPlateOnBeamCadTwo(initialX, initialY, b1, t1, h1, s1, b2, t2, b_two, t_two, h_two, s_two, 2, SCCIBolted, AcadDoc);
                ConnectionDesign.BoltedConnection.DrawInCad_SCC_IBolted.DrawBoltOnFlangeBeamCadTwo(initialX, initialY, SCCIBolted, 3, AcadDoc);
                ConnectionDesign.BoltedConnection.DrawInCad_SCC_IBolted.DrawBoltOnWebBeamCadTwo(initialX, initialY, SCCIBolted, 3, AcadDoc);
                ConnectionDesign.BoltedConnection.DrawInCad_SCC_IBolted.DrawDimCadTwo(initialX, initialY, SCCIBolted, 4, AcadDoc);

                // The along view is passed the same shifted origin as the second section.
                ConnectionDesign.BoltedConnection.DrawInCad_SCC_IBolted.DrawIBeamAlong(initialX, initialY, SCCIBolted, 1, AcadDoc);
                ConnectionDesign.BoltedConnection.DrawInCad_SCC_IBolted.DrawPlateOnBeamAlong(initialX, initialY, SCCIBolted, 2, AcadDoc);
                ConnectionDesign.BoltedConnection.DrawInCad_SCC_IBolted.DrawBoltOnFlangeBeamAlong(initialX, initialY, SCCIBolted, 3, AcadDoc);
                ConnectionDesign.BoltedConnection.DrawInCad_SCC_IBolted.DrawBoltOnWebBeamAlong(initialX, initialY, SCCIBolted, 3, AcadDoc);
                ConnectionDesign.BoltedConnection.DrawInCad_SCC_IBolted.DrawDimBeamAlong(initialX, initialY, SCCIBolted, 4, AcadDoc);

                // Resets X to 400 before drawing the separate plates and fillers, each followed by
                // its dimensions.
                initialX = 400;
                ConnectionDesign.BoltedConnection.DrawInCad_SCC_IBolted.DrawP1(initialX, initialY, SCCIBolted, 2, AcadDoc);
                ConnectionDesign.BoltedConnection.DrawInCad_SCC_IBolted.DrawP1Dim(initialX, initialY, SCCIBolted, 4, AcadDoc);
                ConnectionDesign.BoltedConnection.DrawInCad_SCC_IBolted.DrawP2(initialX, initialY, SCCIBolted, 2, AcadDoc);
                ConnectionDesign.BoltedConnection.DrawInCad_SCC_IBolted.DrawP2Dim(initialX, initialY, SCCIBolted, 4, AcadDoc);
                ConnectionDesign.BoltedConnection.DrawInCad_SCC_IBolted.DrawP3(initialX, initialY, SCCIBolted, 2, AcadDoc);
                ConnectionDesign.BoltedConnection.DrawInCad_SCC_IBolted.DrawP3Dim(initialX, initialY, SCCIBolted, 4, AcadDoc);
                ConnectionDesign.BoltedConnection.DrawInCad_SCC_IBolted.DrawFlangeFiller(initialX, initialY, SCCIBolted, 2, AcadDoc);
                ConnectionDesign.BoltedConnection.DrawInCad_SCC_IBolted.DrawFlangeFillerDim(initialX, initialY, SCCIBolted, 4, AcadDoc);
                ConnectionDesign.BoltedConnection.DrawInCad_SCC_IBolted.DrawWebFiller(initialX, initialY, SCCIBolted, 2, AcadDoc);
                ConnectionDesign.BoltedConnection.DrawInCad_SCC_IBolted.DrawWebFillerDim(initialX, initialY, SCCIBolted, 4, AcadDoc);


                // Moves right past b_one, a 150 gap, four times (50 + 2·Fe2 + (N_F_Across - 1)·Fa2
                // + 10), and another 150. Example: b_one = 200, Fe2 = 40, Fa2 = 70 and 4 bolts
                // give 350 × 4 = 1400, so X = 400 + 200 + 150 + 1400 + 150 = 2300.
                initialX = initialX + b_one + 150 + ((50 + Fe2 + (N_F_Across - 1) * Fa2 + Fe2 + 10) * 4) + 150;
                ConnectionDesign.BoltedConnection.DrawInCad_SCC_IBolted.DrawIBeamOneCadOne(initialX, initialY + 0, b_one, t_one, h_one, s_one, 1, AcadDoc);

                ConnectionDesign.BoltedConnection.DrawInCad_SCC_IBolted.DrawPlateOnBeamCadOne(initialX, initialY + 0, b1, t1, h1, s1, b2, t2, b_one, t_one, h_one, s_one, 2, AcadDoc);

                ConnectionDesign.BoltedConnection.DrawInCad_SCC_IBolted.DrawBoltOnFlangeBeamCadOne(initialX, initialY + 0, SCCIBolted, 3, AcadDoc);
                ConnectionDesign.BoltedConnection.DrawInCad_SCC_IBolted.DrawBoltOnWebBeamCadOne(initialX, initialY + 0, SCCIBolted, 3, AcadDoc);
                // This copy of the first section gets labels instead of dimensions.
                ConnectionDesign.BoltedConnection.DrawInCad_SCC_IBolted.DrawLabelCad(initialX, initialY + 0, SCCIBolted, 4, AcadDoc);


                // The message is shown before the COM references are released.
                MessageBox.Show("The AutoCad drawing is finished", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                // Each release is guarded, so a null or non-COM object is skipped.
                if (AcadApp != null && System.Runtime.InteropServices.Marshal.IsComObject(AcadApp)) System.Runtime.InteropServices.Marshal.ReleaseComObject(AcadApp);
                if (AcadDoc != null && System.Runtime.InteropServices.Marshal.IsComObject(AcadDoc)) System.Runtime.InteropServices.Marshal.ReleaseComObject(AcadDoc);
            }
        }


        /// <summary>
        /// Renders block-shear sketches of the two flange plates to a PNG at ImagePath. Sc scales
        /// every model length into pixels, and (x1, y1) is the top-left corner of the first plate.
        /// The second plate is drawn 50·Sc below the first. Drawing goes through the shared g1
        /// field, which is left holding this bitmap's Graphics.
        /// </summary>
        void DrawBlochShearP1P2_SCCIBolted(float Sc, float x1, float y1 , string ImagePath)
        {
            float B_F = (float)SCCIBolted.b_one * Sc;
            float T_F = (float)SCCIBolted.t_one * Sc;
            float H_F = (float)SCCIBolted.h_one * Sc;


            float b1 = (float)SCCIBolted.b1 * Sc;
            float t1 = (float)SCCIBolted.t1 * Sc;
            float s1 = (float)SCCIBolted.s1 * Sc;
            float h1 = (float)SCCIBolted.h1 * Sc;
            float t2 = (float)SCCIBolted.t2 * Sc;
            float b2 = (float)SCCIBolted.b2 * Sc;

            float Fe1 = (float)SCCIBolted.Fe1 * Sc;
            float Fe2 = (float)SCCIBolted.Fe2 * Sc;
            float Fa1 = (float)SCCIBolted.Fa1 * Sc;
            float Fa2 = (float)SCCIBolted.Fa2 * Sc;
            float We1 = (float)SCCIBolted.We1 * Sc;
            float We2 = (float)SCCIBolted.We2 * Sc;
            float Wa1 = (float)SCCIBolted.Wa1 * Sc;
            float Wa2 = (float)SCCIBolted.Wa2 * Sc;

            // Index 0 of the bolt property array is used as the drawn hole diameter.
            float bf1 = (float)BoltedConnection.Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[0] * Sc;
            float bf2 = (float)BoltedConnection.Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[1] * Sc;
            float bf3 = (float)BoltedConnection.Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[2] * Sc;
            float bf4 = (float)BoltedConnection.Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[3] * Sc;
            float bf5 = (float)BoltedConnection.Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[4] * Sc;
            float bf6 = (float)BoltedConnection.Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[5] * Sc;


            // Counts are truncated to int for the loops, so a count of 3.7 becomes 3.
            int N_F_Accross = (int)SCCIBolted.FBoltN_Accross;
            int N_F_Along = (int)SCCIBolted.FBoltN_Along;

            // Width is twice one plate length plus a 50·Sc margin on each side. Example: Sc = 1,
            // Fe2 = 40, Fa2 = 70 and 4 bolts along give 2 × (50 + 40 + 210 + 40 + 50) = 780 px.
            int workingWidth = 2 * Convert.ToInt32((50 * Sc) + Fe2 + ((N_F_Along - 1) * Fa2) + Fe2 + (50 * Sc));
            // Height stacks both plate widths with three 50·Sc margins; x1 and y1 do not enter the
            // size.
            int workingHeight = Convert.ToInt32(50 * Sc + b1 + 50 * Sc + b2 + 50 * Sc);
            Bitmap bmp = new Bitmap(workingWidth, workingHeight);
            // Assigns the shared g1 field rather than a local.
            g1 = Graphics.FromImage(bmp);
            // set the resizing quality modes to high quality  
            g1.Clear(Color.White);
            g1.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias;
            g1.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;

            Pen F_DrawPen = new Pen(Color.FromArgb(255, 170, 42), 1);
            Font boldFont2 = new Font("Arial", 15 * Sc);
            Brush brush2 = new SolidBrush(Color.FromArgb(180, 180, 180));
            Pen dottedpen = new Pen(Color.YellowGreen, 1);
            dottedpen.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash;
            PointF pointA, pointB, pointC, pointD;

            // Saves the top edge so y1 can move for the mirrored rows and be restored afterwards.
            float y1g = y1;

            // Block Shear p1 p2
            pointA = new PointF(x1, y1);
            // Plate outline is Fe2 + (N_F_Along - 1)·Fa2 + Fe2 long and b1 high.
            pointB = new PointF(x1 + Fe2 + (N_F_Along - 1) * Fa2 + Fe2, y1);
            pointC = new PointF(x1 + Fe2 + (N_F_Along - 1) * Fa2 + Fe2, y1 + b1);
            pointD = new PointF(x1, y1 + b1);
            g1.DrawLines(F_DrawPen, new PointF[] { pointA, pointB, pointC, pointD, pointA });

            int jj5 = 1;
            // Half of the across count is drawn from the top edge, with row j at Fe1 + (j -
            // 1)·Fa1. Integer division means a count of 5 draws 2 rows here.
            while (jj5 <= N_F_Accross / 2)
            {
                int jj3 = 0;
                while (jj3 <= (N_F_Along - 1))
                {
                    g1.DrawEllipse(F_DrawPen, (x1 + Fe2 + jj3 * Fa2) - bf1 * 0.5f, (y1 + Fe1 + (jj5 - 1) * Fa1) - bf1 * 0.5f, bf1, bf1);
                    jj3++;
                }
                jj5++;
            }

            // The other half is mirrored from the bottom edge, measuring Fe1 and Fa1 upward.
            y1 += b1;
            int jj51 = 1;
            while (jj51 <= N_F_Accross / 2)
            {
                int jj31 = 0;
                while (jj31 <= (N_F_Along - 1))
                {
                    g1.DrawEllipse(F_DrawPen, (x1 + Fe2 + jj31 * Fa2) - bf1 * 0.5f, (y1 - Fe1 - (jj51 - 1) * Fa1) - bf1 * 0.5f, bf1, bf1);
                    jj31++;
                }
                jj51++;
            }

            y1 = y1g;

            // The dashed path runs down the last bolt column from the top edge to one edge
            // distance above the bottom edge, then back to the left end.
            pointA = new PointF(x1 + Fe2 + (N_F_Along - 1) * Fa2, y1);
            pointB = new PointF(x1 + Fe2 + (N_F_Along - 1) * Fa2, y1 + b1 - Fe1);
            pointC = new PointF(x1, y1 + b1 - Fe1);
            g1.DrawLines(dottedpen, new PointF[] { pointA, pointB, pointC });

            // Labels sit 15·Sc outside the plate edge.
            pointD = new PointF(x1 + Fe2 + (N_F_Along - 1) * Fa2, y1 - 15 * Sc);
            g1.DrawString("Ant", boldFont2, brush2, pointD);

            pointD = new PointF(x1 - 15 * Sc, y1 + b1 - Fe1);
            g1.DrawString("Anv", boldFont2, brush2, pointD);

            pointD = new PointF(x1 + Fe2 + (N_F_Along - 1) * Fa2 + (1.5f * Fe2), y1);
            g1.DrawString("ورق 1 ", boldFont2, brush2, pointD);


            // The second plate starts 50·Sc below the first.
            y1 = y1 + b1 + 50 * Sc;

            pointA = new PointF(x1, y1);
            pointB = new PointF(x1 + Fe2 + (N_F_Along - 1) * Fa2 + Fe2, y1);
            pointC = new PointF(x1 + Fe2 + (N_F_Along - 1) * Fa2 + Fe2, y1 + b2);
            pointD = new PointF(x1, y1 + b2);
            g1.DrawLines(F_DrawPen, new PointF[] { pointA, pointB, pointC, pointD, pointA });


            // Reduces the edge distance by half the width difference between plate 1 and the
            // member width b_one. Example: b1 = 250, B_F = 200 and Fe1 = 60 give 60 - 25 = 35.
            Fe1 -= (0.5f * (b1 - B_F));
            int jj54 = 1;
            // Only the top half of the rows is drawn on the second plate; there is no mirrored
            // set.
            while (jj54 <= N_F_Accross / 2)
            {
                int jj34 = 0;
                while (jj34 <= (N_F_Along - 1))
                {
                    g1.DrawEllipse(F_DrawPen, (x1 + Fe2 + jj34 * Fa2) - bf1 * 0.5f, (y1 + Fe1 + (jj54 - 1) * Fa1) - bf1 * 0.5f, bf1, bf1);
                    jj34++;
                }
                jj54++;
            }

            // The dashed path uses the adjusted Fe1, so its horizontal leg sits b2 - Fe1 below the
            // second plate's top.
            pointA = new PointF(x1 + Fe2 + (N_F_Along - 1) * Fa2, y1);
            pointB = new PointF(x1 + Fe2 + (N_F_Along - 1) * Fa2, y1 + b2 - Fe1);
            pointC = new PointF(x1, y1 + b2 - Fe1);
            g1.DrawLines(dottedpen, new PointF[] { pointA, pointB, pointC });

            pointD = new PointF(x1 + Fe2 + (N_F_Along - 1) * Fa2, y1 - 15 * Sc);
            g1.DrawString("Ant", boldFont2, brush2, pointD);

            pointD = new PointF(x1 - 15 * Sc, y1 + b2 - Fe1);
            g1.DrawString("Anv", boldFont2, brush2, pointD);

            pointD = new PointF(x1 + Fe2 + (N_F_Along - 1) * Fa2 + (1.5f * Fe2), y1);
            g1.DrawString("ورق 2 ", boldFont2, brush2, pointD);

            // Encoding is PNG whatever extension ImagePath carries.
            bmp.Save(ImagePath, System.Drawing.Imaging.ImageFormat.Png);
        }

    }
}
