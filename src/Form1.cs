/*
 * Main window of a steel connection design tool. Two side menus slide open and shut, and picking a
 * connection type shows that type's input group box. The bolted beam-splice choice reads every
 * SBC_IB_ input into an SBConIBolted model and a Material, then asks DrawPanel to repaint. timer1
 * and timer2 drive the sliding: each tick moves its panel's height by 10 pixels, in the direction
 * set by that panel's Expand flag, and each menu button also starts the other timer when the other
 * menu is fully open. getAutoCadObject gets an AutoCAD COM application and its active document
 * through ref parameters, reports the outcome in message boxes and returns 0 or -1.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using ConnectionDesign.BoltedConnection;
using ConnectionDesign.BoltedConnection.BeamToBeam;
using ConnectionDesign.BoltedConnection.ColumnToColumn;
using ConnectionDesign.WeldedConnection;
using ETABSv1;

namespace ConnectionDesign
{
    public partial class Form1 : Form
    {
        /// <summary>
        /// True once the beam-splice menu panel (panel2) has finished growing to its MaximumSize
        /// height. timer1_Tick reads it to pick the direction and flips it only when an animation
        /// reaches its end, so it stays false while the panel is collapsed or still opening.
        /// </summary>
        bool SpliceBeamConnectionExpand = false;
        /// <summary>
        /// Same role for the column-splice menu panel (panel3) and timer2: true only after panel3
        /// has reached its MaximumSize height, false while collapsed or still opening.
        /// </summary>
        bool SpliceColConnectionExpand = false;
        Graphics g;
        Graphics g1;
        /// <summary>
        /// Model of the bolted beam splice. SpliceBConBoltedBtn_Click rebuilds it from scratch on
        /// every click, so values typed in afterwards reach the model only on the next click of
        /// that button.
        /// </summary>
        SBConIBolted SBCIBolted;
        SBConIWelded SBCIWelded;
        SCConIBolted SCCIBolted;
        /// <summary>
        /// Plate material for the current connection. SpliceBConBoltedBtn_Click replaces it with a
        /// new Material holding PlateFy, PlateFu and Ry read from the form.
        /// </summary>
        Material Mat;        
        /// <summary>
        /// The bolted beam handler sets its own flag true and the other two false, so exactly one
        /// of these three flags is true after it runs.
        /// </summary>
        bool Should_SBCIBolted_Draw = false;
        bool Should_SBCIWelded_Draw = false;
        bool Should_SCCIBolted_Draw = false;
        /// <summary>
        /// Word and CAD index pairs, one pair per connection type. The selection handler sets the
        /// chosen type's pair to 1 and the other four values to 0.
        /// </summary>
        int WordDocIndex_SBCIBolted = 0, CadDocIndex_SBCIBolted = 0;
        int WordDocIndex_SBCIWelded = 0, CadDocIndex_SBCIWelded = 0;
        int WordDocIndex_SCCIBolted = 0, CadDocIndex_SCCIBolted = 0;
        const string progID = "AutoCAD.Application.24.1";
        string Report;
        
        float Sc = 0.50f,Sc1 =0.10f;
        Microsoft.Office.Interop.Word.Application WordApp = null;
        Microsoft.Office.Interop.Word.Document WordDoc = null;

        /// <summary>
        /// getAutoCadObject loops once per entry of this array and stops early at the first
        /// non-null application.
        /// </summary>
        string[] ProgID = new string[]
        {
            "AutoCAD.Application.23", 
            "AutoCAD.Application.23.1", 
            "AutoCAD.Application.24", 
            "AutoCAD.Application.24.1", 
            "AutoCAD.Application.24.2", 
            "AutoCAD.Application.24.3", 
            "AutoCAD.Application.25"                 
        };

        /// <summary>
        /// Class-level AutoCAD handles. getAutoCadObject's ref parameters have the same names and
        /// hide these fields inside that method, so these fields change only when a caller passes
        /// them in as the arguments.
        /// </summary>
        AutoCAD.AcadApplication AcadApp = null;
        AutoCAD.AcadDocument AcadDoc = null;

        /// <summary>
        /// The control fields below are used by the handlers without null checks, so those handlers
        /// rely on the controls having been set up by the InitializeComponent call in the
        /// constructor. Of these controls, SpliceBConBoltedBtn_Click reads only the SBC_IB_ text
        /// and combo boxes, plus RyTxtBox.
        /// </summary>
        private System.ComponentModel.IContainer components = null;
        private System.Windows.Forms.MenuStrip menuStrip1;
        private System.Windows.Forms.ToolStripMenuItem fileToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem openToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem newToolStripMenuItem;
        private System.Windows.Forms.ToolStripSeparator toolStripMenuItem2;
        private System.Windows.Forms.ToolStripMenuItem saveToolStripMenuItem;
        private System.Windows.Forms.ToolStripSeparator rrToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem exitToolStripMenuItem;
        private System.Windows.Forms.Panel BottomBarPanel;
        private System.Windows.Forms.Button SpliceBeamConnectionBtn;
        private System.Windows.Forms.Panel panel2;
        private System.Windows.Forms.Button SpliceBConWelded;
        private System.Windows.Forms.Button SpliceBConBoltedBtn;
        private System.Windows.Forms.Timer timer1;
        private System.Windows.Forms.FlowLayoutPanel flowLayoutPanel1;
        private System.Windows.Forms.Panel panel3;
        private System.Windows.Forms.Button SpliceCConIWelded;
        private System.Windows.Forms.Button SpliceCConIBoltetBtn;
        private System.Windows.Forms.Button SpliceColConnectionBtn;
        private System.Windows.Forms.Button SpliceCConHSSWeldedBtn;
        private System.Windows.Forms.Timer timer2;
        private System.Windows.Forms.Panel panel1;
        private System.Windows.Forms.GroupBox IBoltedGroupBox;
        private System.Windows.Forms.GroupBox Geometry_SBC_IB_GroupBox;
        private System.Windows.Forms.TextBox SBC_IB_tf_TxtBox;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.TextBox SBC_IB_bf_TxtBox;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.TextBox SBC_IB_tw_TxtBox;
        private System.Windows.Forms.Label label4;
        private System.Windows.Forms.TextBox SBC_IB_hw_TxtBox;
        private System.Windows.Forms.GroupBox groupBox1;
        private System.Windows.Forms.TextBox SBC_IB_hwp_TxtBox;
        private System.Windows.Forms.Label label6;
        private System.Windows.Forms.TextBox SBC_IB_twp_TxtBox;
        private System.Windows.Forms.Label label7;
        private System.Windows.Forms.TextBox SBC_IB_bfp_TxtBox;
        private System.Windows.Forms.Label label8;
        private System.Windows.Forms.TextBox SBC_IB_tfp_TxtBox;
        private System.Windows.Forms.GroupBox Material_SBC_IB_GroupBox;
        private System.Windows.Forms.Label label10;
        private System.Windows.Forms.TextBox SBC_IB_ProfileFy_TxtBox;
        private System.Windows.Forms.Label label9;
        private System.Windows.Forms.Label label11;
        private System.Windows.Forms.TextBox SBC_IB_ProfileFu_TxtBox;
        private System.Windows.Forms.Label label12;
        private System.Windows.Forms.Label label15;
        private System.Windows.Forms.TextBox SBC_IB_BoltFu_TxtBox;
        private System.Windows.Forms.Label label16;
        private System.Windows.Forms.GroupBox groupBox2;
        private System.Windows.Forms.ComboBox SBC_IB_BoltTb_ComboBox;
        private System.Windows.Forms.Label label13;
        private System.Windows.Forms.Label label14;
        private System.Windows.Forms.ComboBox SBC_IB_WBoltDia_ComboBox;
        private System.Windows.Forms.Label label17;
        private System.Windows.Forms.ComboBox SBC_IB_FBoltDia_ComboBox;
        private System.Windows.Forms.Label label18;
        private System.Windows.Forms.Panel DrawPanel;
        private System.Windows.Forms.Label label23;
        private System.Windows.Forms.Label label22;
        private System.Windows.Forms.Label label21;
        private System.Windows.Forms.Label label20;
        private System.Windows.Forms.Label label5;
        private System.Windows.Forms.Label label28;
        private System.Windows.Forms.Label label29;
        private System.Windows.Forms.Label label30;
        private System.Windows.Forms.TextBox SBC_IB_Fe2_TxtBox;
        private System.Windows.Forms.Label label31;
        private System.Windows.Forms.TextBox SBC_IB_Fe1_TxtBox;
        private System.Windows.Forms.Label label26;
        private System.Windows.Forms.Label label27;
        private System.Windows.Forms.Label label24;
        private System.Windows.Forms.Label label25;
        private System.Windows.Forms.Panel panel4;
        private System.Windows.Forms.Label label32;
        private System.Windows.Forms.Label label37;
        private System.Windows.Forms.Label label38;
        private System.Windows.Forms.Label label39;
        private System.Windows.Forms.TextBox SBC_IB_Wa2_TxtBox;
        private System.Windows.Forms.Label label40;
        private System.Windows.Forms.TextBox SBC_IB_Wa1_TxtBox;
        private System.Windows.Forms.Label label41;
        private System.Windows.Forms.Label label42;
        private System.Windows.Forms.Label label43;
        private System.Windows.Forms.TextBox SBC_IB_We2_TxtBox;
        private System.Windows.Forms.Label label44;
        private System.Windows.Forms.TextBox SBC_IB_We1_TxtBox;
        private System.Windows.Forms.Label label33;
        private System.Windows.Forms.Label label34;
        private System.Windows.Forms.Label label35;
        private System.Windows.Forms.TextBox SBC_IB_Fa2_TxtBox;
        private System.Windows.Forms.Label label36;
        private System.Windows.Forms.TextBox SBC_IB_Fa1_TxtBox;
        private System.Windows.Forms.Label label45;
        private System.Windows.Forms.Label label46;
        private System.Windows.Forms.Label label47;
        private System.Windows.Forms.TextBox SBC_IB_b2f_TxtBox;
        private System.Windows.Forms.Label label48;
        private System.Windows.Forms.TextBox SBC_IB_t2f_TxtBox;
        private System.Windows.Forms.Label label50;
        private System.Windows.Forms.TextBox SBC_IB_WBoltNy_TxtBox;
        private System.Windows.Forms.Label label49;
        private System.Windows.Forms.TextBox SBC_IB_WBoltNx_TxtBox;
        private System.Windows.Forms.Label label19;
        private System.Windows.Forms.TextBox SBC_IB_FBoltN_TxtBox;
        private System.Windows.Forms.Button ScaleDownBtn;
        private System.Windows.Forms.Button ScaleUpBtn;
        private System.Windows.Forms.ToolStripMenuItem createPictureToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem createDocumentToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem wordDocToolStripMenuItem;
        private System.Windows.Forms.GroupBox groupBox3;
        private System.Windows.Forms.Label label51;
        private System.Windows.Forms.Label label52;
        private System.Windows.Forms.TextBox RyTxtBox;
        private System.Windows.Forms.Label label59;
        private System.Windows.Forms.Label label60;
        private System.Windows.Forms.TextBox SBC_IB_La_TxtBox;
        private System.Windows.Forms.Label label57;
        private System.Windows.Forms.Label label58;
        private System.Windows.Forms.TextBox SBC_IB_L_TxtBox;
        private System.Windows.Forms.Label label55;
        private System.Windows.Forms.Label label56;
        private System.Windows.Forms.TextBox SBC_IB_W_TxtBox;
        private System.Windows.Forms.GroupBox groupBox5;
        private System.Windows.Forms.Label label53;
        private System.Windows.Forms.Label label54;
        private System.Windows.Forms.TextBox SBC_IB_Pu_TxtBox;
        private System.Windows.Forms.GroupBox groupBox4;
        private System.Windows.Forms.Panel DrawPanel1;
        private System.Windows.Forms.Button ViewDrawPanel1Btn;
        private System.Windows.Forms.Button ViewDrawPanelBtn;
        private System.Windows.Forms.ToolStripMenuItem exportCADToolStripMenuItem;
        private System.Windows.Forms.ToolStripMenuItem cadDocumentToolStripMenuItem;
        private System.Windows.Forms.GroupBox IWeldedSBCGroupBox;
        private System.Windows.Forms.GroupBox groupBox7;
        private System.Windows.Forms.GroupBox groupBox8;
        private System.Windows.Forms.Label label65;
        private System.Windows.Forms.TextBox SBC_IW_Ry_TxtBox;
        private System.Windows.Forms.GroupBox groupBox9;
        private System.Windows.Forms.Label label88;
        private System.Windows.Forms.TextBox SBC_IW_Fu_TxtBox;
        private System.Windows.Forms.Label label89;
        private System.Windows.Forms.Label label90;
        private System.Windows.Forms.TextBox SBC_IW_Fy_TxtBox;
        private System.Windows.Forms.Label label91;
        private System.Windows.Forms.GroupBox groupBox10;
        private System.Windows.Forms.Label label92;
        private System.Windows.Forms.Label label93;
        private System.Windows.Forms.TextBox SBC_IW_La_TxtBox;
        private System.Windows.Forms.Label label94;
        private System.Windows.Forms.Label label95;
        private System.Windows.Forms.TextBox SBC_IW_L_TxtBox;
        private System.Windows.Forms.Label label96;
        private System.Windows.Forms.Label label97;
        private System.Windows.Forms.TextBox SBC_IW_W_TxtBox;
        private System.Windows.Forms.GroupBox groupBox11;
        private System.Windows.Forms.Label label98;
        private System.Windows.Forms.Label label99;
        private System.Windows.Forms.TextBox SBC_IW_Pu_TxtBox;
        private System.Windows.Forms.GroupBox groupBox12;
        private System.Windows.Forms.Label label104;
        private System.Windows.Forms.Label label105;
        private System.Windows.Forms.Label label106;
        private System.Windows.Forms.Label label107;
        private System.Windows.Forms.Label label108;
        private System.Windows.Forms.Label label109;
        private System.Windows.Forms.Label label110;
        private System.Windows.Forms.Label label111;
        private System.Windows.Forms.Label label112;
        private System.Windows.Forms.TextBox SBC_IW_hwp_TxtBox;
        private System.Windows.Forms.Label label113;
        private System.Windows.Forms.TextBox SBC_IW_twp_TxtBox;
        private System.Windows.Forms.Label label114;
        private System.Windows.Forms.TextBox SBC_IW_bfp_TxtBox;
        private System.Windows.Forms.Label label115;
        private System.Windows.Forms.TextBox SBC_IW_tfp_TxtBox;
        private System.Windows.Forms.GroupBox groupBox13;
        private System.Windows.Forms.Label label116;
        private System.Windows.Forms.TextBox SBC_IW_hw_TxtBox;
        private System.Windows.Forms.Label label117;
        private System.Windows.Forms.TextBox SBC_IW_tw_TxtBox;
        private System.Windows.Forms.Label label118;
        private System.Windows.Forms.TextBox SBC_IW_bf_TxtBox;
        private System.Windows.Forms.Label label119;
        private System.Windows.Forms.TextBox SBC_IW_tf_TxtBox;
        private System.Windows.Forms.ComboBox SBC_IW_Electrod_ComboBox;
        private System.Windows.Forms.Label label68;
        private System.Windows.Forms.Label label63;
        private System.Windows.Forms.TextBox SBC_IW_WeldWeb_TxtBox;
        private System.Windows.Forms.Label label64;
        private System.Windows.Forms.Label label61;
        private System.Windows.Forms.TextBox SBC_IW_WeldFlange_TxtBox;
        private System.Windows.Forms.Label label62;
        private System.Windows.Forms.Label label66;
        private System.Windows.Forms.Label label67;
        private System.Windows.Forms.Label label69;
        private System.Windows.Forms.TextBox SBC_IW_Lw_TxtBox;
        private System.Windows.Forms.Label label70;
        private System.Windows.Forms.TextBox SBC_IW_Lf_TxtBox;
        private System.Windows.Forms.Label label71;
        private System.Windows.Forms.Label label72;
        private System.Windows.Forms.GroupBox IBoltedSCCGroupBox;
        private System.Windows.Forms.GroupBox groupBox14;
        private System.Windows.Forms.Label label78;
        private System.Windows.Forms.TextBox SCC_IB_Ry_TxtBox;
        private System.Windows.Forms.Label label79;
        private System.Windows.Forms.TextBox SCC_IB_Fu_TxtBox;
        private System.Windows.Forms.Label label80;
        private System.Windows.Forms.Label label81;
        private System.Windows.Forms.TextBox SCC_IB_Fy_TxtBox;
        private System.Windows.Forms.Label label82;
        private System.Windows.Forms.GroupBox groupBox17;
        private System.Windows.Forms.Label label123;
        private System.Windows.Forms.Label label124;
        private System.Windows.Forms.Label label125;
        private System.Windows.Forms.Label label126;
        private System.Windows.Forms.Label label127;
        private System.Windows.Forms.Label label128;
        private System.Windows.Forms.Label label129;
        private System.Windows.Forms.Label label130;
        private System.Windows.Forms.Label label131;
        private System.Windows.Forms.TextBox SCC_IB_h1_TxtBox;
        private System.Windows.Forms.Label label132;
        private System.Windows.Forms.TextBox SCC_IB_s1_TxtBox;
        private System.Windows.Forms.Label label133;
        private System.Windows.Forms.TextBox SCC_IB_b1_TxtBox;
        private System.Windows.Forms.Label label134;
        private System.Windows.Forms.TextBox SCC_IB_t1_TxtBox;
        private System.Windows.Forms.GroupBox groupBox20;
        private System.Windows.Forms.Label label135;
        private System.Windows.Forms.TextBox SCC_IB_hOne_TxtBox;
        private System.Windows.Forms.Label label136;
        private System.Windows.Forms.TextBox SCC_IB_sOne_TxtBox;
        private System.Windows.Forms.Label label137;
        private System.Windows.Forms.TextBox SCC_IB_bOne_TxtBox;
        private System.Windows.Forms.Label label138;
        private System.Windows.Forms.TextBox SCC_IB_tOne_TxtBox;
        private System.Windows.Forms.Label label101;
        private System.Windows.Forms.TextBox SCC_IB_FBoltNAlong_TxtBox;
        private System.Windows.Forms.Label label84;
        private System.Windows.Forms.Label label85;
        private System.Windows.Forms.Label label86;
        private System.Windows.Forms.Label label100;
        private System.Windows.Forms.TextBox SCC_IB_fe2_TxtBox;
        private System.Windows.Forms.TextBox SCC_IB_FBoltNAcross_TxtBox;
        private System.Windows.Forms.Label label102;
        private System.Windows.Forms.TextBox SCC_IB_fe1_TxtBox;
        private System.Windows.Forms.GroupBox groupBox19;
        private System.Windows.Forms.Label label139;
        private System.Windows.Forms.Label label140;
        private System.Windows.Forms.Label label141;
        private System.Windows.Forms.Label label142;
        private System.Windows.Forms.GroupBox groupBox6;
        private System.Windows.Forms.Label label143;
        private System.Windows.Forms.TextBox SCC_IB_hTwo_TxtBox;
        private System.Windows.Forms.Label label144;
        private System.Windows.Forms.TextBox SCC_IB_sTwo_TxtBox;
        private System.Windows.Forms.Label label145;
        private System.Windows.Forms.TextBox SCC_IB_bTwo_TxtBox;
        private System.Windows.Forms.Label label146;
        private System.Windows.Forms.TextBox SCC_IB_tTwo_TxtBox;
        private System.Windows.Forms.Label label83;
        private System.Windows.Forms.TextBox SCC_IB_WBoltNAlong_TxtBox;
        private System.Windows.Forms.Label label87;
        private System.Windows.Forms.Label label147;
        private System.Windows.Forms.Label label148;
        private System.Windows.Forms.Label label149;
        private System.Windows.Forms.TextBox SCC_IB_we2_TxtBox;
        private System.Windows.Forms.TextBox SCC_IB_WBoltNAcross_TxtBox;
        private System.Windows.Forms.Label label150;
        private System.Windows.Forms.TextBox SCC_IB_we1_TxtBox;
        private System.Windows.Forms.GroupBox groupBox21;
        private System.Windows.Forms.Label label73;
        private System.Windows.Forms.TextBox SCC_IB_FuBolt_TxtBox;
        private System.Windows.Forms.Label label74;
        private System.Windows.Forms.ComboBox SCC_IB_Tb_ComboBox;
        private System.Windows.Forms.Label label75;
        private System.Windows.Forms.ComboBox SCC_IB_WebBoltDia_ComboBox;
        private System.Windows.Forms.ComboBox SCC_IB_FlangeBoltDia_ComboBox;
        private System.Windows.Forms.Label label77;
        private System.Windows.Forms.Label label76;
        private System.Windows.Forms.Label label103;
        private System.Windows.Forms.Label label120;
        private System.Windows.Forms.Label label121;
        private System.Windows.Forms.TextBox SCC_IB_b2_TxtBox;
        private System.Windows.Forms.Label label122;
        private System.Windows.Forms.TextBox SCC_IB_t2_TxtBox;
        private System.Windows.Forms.Label label153;
        private System.Windows.Forms.Label label154;
        private System.Windows.Forms.TextBox SCC_IB_wa2_TxtBox;
        private System.Windows.Forms.Label label151;
        private System.Windows.Forms.Label label152;
        private System.Windows.Forms.TextBox SCC_IB_fa2_TxtBox;
        private System.Windows.Forms.Label label157;
        private System.Windows.Forms.TextBox SCC_IB_Pu_TxtBox;
        private System.Windows.Forms.Label label158;
        private System.Windows.Forms.Label label156;
        private System.Windows.Forms.TextBox SCC_IB_Mux_TxtBox;
        private System.Windows.Forms.Label label155;
        private System.Windows.Forms.Button SCC_IB_ForceFromEtabs_Btn;
        private System.Windows.Forms.Label label159;
        private System.Windows.Forms.TextBox SCC_IB_Vu_TxtBox;
        private System.Windows.Forms.Label label160;
        private System.Windows.Forms.Label label161;
        private System.Windows.Forms.Label label162;
        private System.Windows.Forms.TextBox SCC_IB_ColHeight_TxtBox;

        /// <summary>
        /// InitializeComponent must run first, because Loading and every handler work on the
        /// control fields it sets up.
        /// </summary>
        public Form1()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Load runs after construction and before the form is first shown. Hiding the group boxes
        /// here means none of them appears until a connection type is picked.
        /// </summary>
        private void Form1_Load(object sender, EventArgs e)
        {
            // Turning off MaximizeBox removes the maximize button from the title bar.
            MaximizeBox = false;
            Loading();

        }

        
        /// <summary>
        /// Puts the form in its start state: no connection input group box is visible, and the Word
        /// document menu item stays disabled until SpliceBConBoltedBtn_Click enables it.
        /// </summary>
        private void Loading()
        {
            IBoltedGroupBox.Visible = false;
            IWeldedSBCGroupBox.Visible = false;
            IBoltedSCCGroupBox.Visible = false;
            wordDocToolStripMenuItem.Enabled = false;

        }

        /// <summary>
        /// Tries to get an AutoCAD application through COM and, when that application has at least
        /// one open document, its active document. Both are written back through the ref
        /// parameters. Returns 0 only when both ref values end up non-null and -1 otherwise. Each
        /// path through the method shows at least one modal message box, so the call does not
        /// return until the user dismisses it.
        /// </summary>
        public int getAutoCadObject(ref AutoCAD.AcadApplication AcadApp, ref AutoCAD.AcadDocument AcadDoc)
        {
            // Starts as failure, and only the check after the try/catch can change it to 0. An
            // exception still leaves rc at -1 unless both ref values were already non-null when
            // the exception was thrown.
            int rc = -1;

            try
            {
                // Step 1: Connect to running AutoCAD instance
                for (int i = 0; i < ProgID.Count(); i++)
                {
                    // CreateObject throws when no object is registered under the ProgID, so a
                    // missing AutoCAD normally ends up in a catch below rather than in the null
                    // check.
                    AcadApp = (AutoCAD.AcadApplication)Microsoft.VisualBasic.Interaction.CreateObject(progID);
                    // The break keeps the first non-null application. On a null result the loop
                    // calls again until every entry of the ProgID array has been used up.
                    if (AcadApp != null)
                    {
                        break;
                    }
                }

                // Step 2: Check if AutoCAD is running

                if (AcadApp != null)
                {
                    // Step 3: Check if a document is open
                    if (AcadApp.Documents.Count > 0)
                    {
                        // AcadDoc is assigned only on this path. When no document is open it keeps
                        // whatever value the caller passed in, and that value decides the return
                        // code together with AcadApp.
                        AcadDoc = AcadApp.ActiveDocument;
                        // Setting Visible shows the AutoCAD main window, so the user sees the
                        // application that was obtained.
                        AcadApp.Visible = true;
                        MessageBox.Show("AutoCad object is caught", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);

                    }
                }

                // Checked separately from the block above, so the user gets a warning instead of
                // silence when no application was obtained.
                if (AcadApp == null)
                {
                    // Step 5: Handle cases where AutoCAD is not running
                    MessageBox.Show(
                        "AutoCAD instance not found. Please launch AutoCAD.",
                        "AutoCAD Not Running",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Warning
                    );
                }
                if (AcadApp.Documents.Count == 0)
                {
                    // Reached when AutoCAD is running with no open drawing. AcadDoc is left
                    // untouched here, so the method returns -1 unless the caller passed in a
                    // non-null document.
                    MessageBox.Show(
                        "AutoCAD is running, but the specific file is not open. Please open the drawing file.",
                        "No Drawing Open",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Information
                    );
                }


            }
            catch (COMException ex)
            {
                // Handle specific COM exceptions
                MessageBox.Show(
                    $"Failed to connect to AutoCAD. COM Error: {ex.Message}",
                    "COM Error",
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Error
                );
            }
            catch (Exception ex)
            {
                // Handle unexpected errors
                MessageBox.Show(
                    $"Unexpected error: {ex.Message}",
                    "Error",
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Error
                );
            }
            // Success needs both handles, so an application with no open document still gives -1.
            // The return code does not tell the caller which message the user saw.
            if (AcadApp != null && AcadDoc != null) rc = 0;
            return rc;
        }

        /// <summary>
        /// Close raises the normal closing events, so any FormClosing handling runs just as it does
        /// for the title-bar close button.
        /// </summary>
        private void exitToolStripMenuItem_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        
        /// <summary>
        /// Each tick moves panel2 by 10 pixels: down toward the MinimumSize height while
        /// SpliceBeamConnectionExpand is true, up toward the MaximumSize height while it is false.
        /// Windows Forms clamps Height to set size limits, so as long as both limits are set, the
        /// equality tests are reached even when the distance is not a multiple of 10. For example,
        /// with a maximum of 300, a height of 295 plus 10 is clamped to 300 and the timer stops.
        /// </summary>
        private void timer1_Tick(object sender, EventArgs e)
        {
            if (SpliceBeamConnectionExpand)
            {
                panel2.Height -= 10;
                // The flag flips only here, at the end of the travel, so the direction stays fixed
                // for a whole animation.
                if (panel2.Height == panel2.MinimumSize.Height)
                {
                    SpliceBeamConnectionExpand = false;
                    timer1.Stop(); // Ensure the timer stops when the panel is fully collapsed
                }
            }
            else
            {
                panel2.Height += 10;
                if (panel2.Height == panel2.MaximumSize.Height)
                {
                    SpliceBeamConnectionExpand = true;
                    timer1.Stop(); // Ensure the timer stops when the panel is fully expanded
                }
            }

        }

        /// <summary>
        /// Toggles the beam menu by starting timer1, which opens or closes panel2 depending on
        /// SpliceBeamConnectionExpand. If the column menu is fully open, timer2 is started as well
        /// and closes it, because its flag is true. Starting a timer that is already running just
        /// keeps it running, so a second click during an animation does not reverse it.
        /// </summary>
        private void SpliceBeamConnectionBtn_Click(object sender, EventArgs e)
        {
            timer1.Start();
            if (SpliceColConnectionExpand)
                timer2.Start();
        }
        /// <summary>
        /// Mirror of SpliceBeamConnectionBtn_Click for the column menu: timer2 toggles panel3, and
        /// timer1 is started only to close the beam menu when that menu is fully open.
        /// </summary>
        private void SpliceColConnectionBtn_Click(object sender, EventArgs e)
        {
            timer2.Start();
            if (SpliceBeamConnectionExpand)
                timer1.Start();
        }

        /// <summary>
        /// Same stepping rule as timer1_Tick, applied to panel3 and SpliceColConnectionExpand, and
        /// relying in the same way on Height being clamped to the panel's size limits.
        /// </summary>
        private void timer2_Tick(object sender, EventArgs e)
        {
            if (SpliceColConnectionExpand)
            {
                panel3.Height -= 10;
                if (panel3.Height == panel3.MinimumSize.Height)
                {
                    SpliceColConnectionExpand = false;
                    timer2.Stop(); // Ensure the timer stops when the panel is fully collapsed
                }
            }
            else
            {
                panel3.Height += 10;
                if (panel3.Height == panel3.MaximumSize.Height)
                {
                    SpliceColConnectionExpand = true;
                    timer2.Stop(); // Ensure the timer stops when the panel is fully expanded
                }
            }
        }

        /// <summary>
        /// Selects the bolted beam splice. It shows that type's input group box and hides the other
        /// two, then marks this type as active in the Word and CAD index fields and the draw flags.
        /// Finally it builds a fresh SBConIBolted and Material from the current inputs and asks
        /// DrawPanel to repaint.
        /// </summary>
        private void SpliceBConBoltedBtn_Click(object sender, EventArgs e)
        {
            IBoltedGroupBox.Visible = true;
            IWeldedSBCGroupBox.Visible = false;
            IBoltedSCCGroupBox.Visible = false;
            // The welded button goes back to a fixed color while the bolted button takes the group
            // box background, so the two buttons show which one was picked.
            SpliceBConWelded.BackColor = Color.FromArgb(213, 224, 237);
            SpliceBConBoltedBtn.BackColor = Geometry_SBC_IB_GroupBox.BackColor;

            // The bolted beam-splice pair gets 1; the welded beam-splice and bolted column-splice
            // pairs get 0.
            WordDocIndex_SBCIBolted = 1;
            CadDocIndex_SBCIBolted = 1;
            WordDocIndex_SBCIWelded = 0;
            CadDocIndex_SBCIWelded = 0;
            WordDocIndex_SCCIBolted = 0;
            CadDocIndex_SCCIBolted = 0;
            // The scale buttons, the view buttons and the Word and CAD menu items are enabled
            // here, on first selection of this connection type.
            ScaleUpBtn.Enabled = true;
            ScaleDownBtn.Enabled = true;

            ViewDrawPanelBtn_Click(sender, e);
            ViewDrawPanelBtn.Enabled = true;
            ViewDrawPanel1Btn.Enabled = true;
            wordDocToolStripMenuItem.Enabled = true;
            cadDocumentToolStripMenuItem.Enabled = true;
            // These selections are set before the GetBoltDia and GetBoltTb calls below, so those
            // calls see indices 0, 1 and 0 rather than -1 for a box with nothing selected. Any
            // choice the user made earlier in these three boxes is reset on each click.
            SBC_IB_BoltTb_ComboBox.SelectedIndex = 0;
            SBC_IB_FBoltDia_ComboBox.SelectedIndex = 1;
            SBC_IB_WBoltDia_ComboBox.SelectedIndex = 0;


            // Each TryParse sets its output to 0 when the text is empty or is not a number in the
            // current culture, so a blank box becomes 0 instead of raising an error. For example,
            // "12.5" gives 12.5 while "abc" gives 0. The initial 0 assignments are overwritten
            // either way.
            double tf = 0;
            double.TryParse(SBC_IB_tf_TxtBox.Text, out tf);
            double bf = 0;
            double.TryParse(SBC_IB_bf_TxtBox.Text, out bf);
            double tw = 0;
            double.TryParse(SBC_IB_tw_TxtBox.Text, out tw);
            double hw = 0;
            double.TryParse(SBC_IB_hw_TxtBox.Text, out hw);

            double tfp = 0;
            double.TryParse(SBC_IB_tfp_TxtBox.Text, out tfp);
            double bfp = 0;
            double.TryParse(SBC_IB_bfp_TxtBox.Text, out bfp);
            double twp = 0;
            double.TryParse(SBC_IB_twp_TxtBox.Text, out twp);
            double hwp = 0;
            double.TryParse(SBC_IB_hwp_TxtBox.Text, out hwp);

            double t2f = 0;
            double.TryParse(SBC_IB_t2f_TxtBox.Text, out t2f);
            double b2f = 0;
            double.TryParse(SBC_IB_b2f_TxtBox.Text, out b2f);
            double FBoltFu = 0;
            double.TryParse(SBC_IB_BoltFu_TxtBox.Text, out FBoltFu);
            // The bolt diameters and the bolt Tb value come from the combo indices, so they
            // reflect the defaults set just above rather than any earlier user choice.
            BoltDia WBoltDia = GetBoltDia(SBC_IB_WBoltDia_ComboBox.SelectedIndex);
            BoltDia FBoltDia = GetBoltDia(SBC_IB_FBoltDia_ComboBox.SelectedIndex);
            BoltTb BoltTb = GetBoltTb(SBC_IB_BoltTb_ComboBox.SelectedIndex);

            double Fe1 = 0;
            double.TryParse(SBC_IB_Fe1_TxtBox.Text, out Fe1);
            double Fe2 = 0;
            double.TryParse(SBC_IB_Fe2_TxtBox.Text, out Fe2);
            double Fa1 = 0;
            double.TryParse(SBC_IB_Fa1_TxtBox.Text, out Fa1);
            double Fa2 = 0;
            double.TryParse(SBC_IB_Fa2_TxtBox.Text, out Fa2);
            double We1 = 0;
            double.TryParse(SBC_IB_We1_TxtBox.Text, out We1);
            double We2 = 0;
            double.TryParse(SBC_IB_We2_TxtBox.Text, out We2);
            double Wa1 = 0;
            double.TryParse(SBC_IB_Wa1_TxtBox.Text, out Wa1);
            double Wa2 = 0;
            double.TryParse(SBC_IB_Wa2_TxtBox.Text, out Wa2);
            // Bolt counts are parsed as int, so a decimal entry such as "2.5" fails to parse and
            // gives 0.
            int FBoltN = 0;
            int.TryParse(SBC_IB_FBoltN_TxtBox.Text, out FBoltN);
            int WBoltNx = 0;
            int.TryParse(SBC_IB_WBoltNx_TxtBox.Text, out WBoltNx);
            int WBoltNy = 0;
            int.TryParse(SBC_IB_WBoltNy_TxtBox.Text, out WBoltNy);



            double L = 0;
            double.TryParse(SBC_IB_L_TxtBox.Text, out L);

            double La = 0;
            double.TryParse(SBC_IB_La_TxtBox.Text, out La);
            double W = 0;
            double.TryParse(SBC_IB_W_TxtBox.Text, out W);
            double Pu = 0;
            double.TryParse(SBC_IB_Pu_TxtBox.Text, out Pu);

            // All the double arguments share one type, so swapping two of them still compiles; the
            // order must match the constructor exactly. That order is tf, bf, tw, hw, then tfp to
            // hwp, then t2f and b2f, then the bolt Fu, the web and flange bolt diameters and Tb,
            // then the eight Fe/Fa/We/Wa values and the three bolt counts.
            SBCIBolted = new SBConIBolted(tf, bf, tw, hw, tfp, bfp, twp, hwp, t2f, b2f, FBoltFu, WBoltDia, FBoltDia,
                BoltTb, Fe1, Fe2, Fa1, Fa2, We1, We2, Wa1, Wa2, FBoltN, WBoltNx, WBoltNy);
            // L, La, W and Pu are not constructor arguments. They are assigned afterwards on the
            // same object, so the model holds them only after these lines run.
            SBCIBolted.L = L;
            SBCIBolted.La = La;
            SBCIBolted.W = W;
            SBCIBolted.Pu = Pu;

            // A new Material replaces the previous one on every click, so no plate values carry
            // over from an earlier selection.
            Mat = new Material();
            double PlateFy = 0;
            // Plate strengths and Ry go to Mat rather than to SBCIBolted. As with the other boxes,
            // a blank or invalid entry becomes 0.
            double.TryParse(SBC_IB_ProfileFy_TxtBox.Text, out PlateFy);
            Mat.PlateFy = PlateFy;

            double PlateFu = 0;
            double.TryParse(SBC_IB_ProfileFu_TxtBox.Text, out PlateFu);
            Mat.PlateFu = PlateFu;

            double Ry = 0;
            double.TryParse(RyTxtBox.Text, out Ry);
            Mat.Ry = Ry;




            // The draw flags are set before Invalidate, so they are already in place when the
            // queued repaint of DrawPanel runs. Invalidate only marks the panel for repaint and
            // returns at once.
            Should_SBCIBolted_Draw = true;
            Should_SBCIWelded_Draw = false;
            Should_SCCIBolted_Draw = false;
            DrawPanel.Invalidate();








        }
    }
}
