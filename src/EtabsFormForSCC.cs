using System;
using System.Windows.Forms;
using ETABSv1;

namespace ConnectionDesign
{
    /// <summary>
    /// Takes the design forces of the bolted column splice from the running ETABS: it lists the
    /// model's frames and load combinations, and reads the forces of the picked pair, in tonnes and
    /// metres, into ResFinal: P, the major-axis moment M3 at both ends, the major-axis shear V2 at both
    /// ends (first and last station). Closing returns Cancel, the result on which Form1 reads ResFinal,
    /// only once forces were read; otherwise it returns Abort and ResFinal stays zero.
    /// </summary>
    public partial class EtabsFormForSCC : Form
    {
        public double[] ResFinal = new double[5];
        cSapModel SapModel;
        bool Read;

        public EtabsFormForSCC()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Attaches to the running ETABS, sets the present units to tonnes and metres, and lists the
        /// frame objects and the load combinations.
        /// </summary>
        private void EtabsFormForSCC_Load(object sender, EventArgs e)
        {
            try
            {
                cHelper myHelper = new Helper();
                cOAPI myETABSObject = myHelper.GetObject("CSI.ETABS.API.ETABSObject");
                SapModel = myETABSObject.SapModel;
            }
            catch (Exception)
            {
                MessageBox.Show(
                    "ETABS instance not found. Please launch ETABS and open the model.",
                    "ETABS Not Running",
                    MessageBoxButtons.OK,
                    MessageBoxIcon.Warning
                );
                DialogResult = DialogResult.Abort;
                return;
            }
            SapModel.SetPresentUnits(eUnits.Ton_m_C);
            int NumberNames = 0;
            string[] MyName = null;
            SapModel.FrameObj.GetNameList(ref NumberNames, ref MyName);
            FramesListBox.Items.AddRange(MyName);
            SapModel.RespCombo.GetNameList(ref NumberNames, ref MyName);
            CombosListBox.Items.AddRange(MyName);
        }

        /// <summary>
        /// Once a frame and a combination are both picked, selects the combination alone for output
        /// and reads the frame's forces from its first and last station.
        /// </summary>
        private void ReadForces(object sender, EventArgs e)
        {
            if (FramesListBox.SelectedItem == null || CombosListBox.SelectedItem == null) return;
            int NumberResults = 0;
            string[] Obj = null, Elm = null, LoadCase = null, StepType = null;
            double[] ObjSta = null, ElmSta = null, StepNum = null, P = null, V2 = null, V3 = null, T = null, M2 = null, M3 = null;
            SapModel.Results.Setup.DeselectAllCasesAndCombosForOutput();
            SapModel.Results.Setup.SetComboSelectedForOutput(CombosListBox.SelectedItem.ToString(), true);
            if (SapModel.Results.FrameForce(FramesListBox.SelectedItem.ToString(), eItemTypeElm.ObjectElm, ref NumberResults,
                ref Obj, ref ObjSta, ref Elm, ref ElmSta, ref LoadCase, ref StepType, ref StepNum,
                ref P, ref V2, ref V3, ref T, ref M2, ref M3) != 0 || NumberResults == 0)
            {
                Read = false;
                ForcesLabel.Text = "";
                MessageBox.Show("ETABS has no forces of this frame for this combination. Please run the analysis.",
                    "No Results", MessageBoxButtons.OK, MessageBoxIcon.Information);
                return;
            }
            int Last = NumberResults - 1;
            ResFinal = new double[] { P[0], M3[0], M3[Last], V2[0], V2[Last] };
            Read = true;
            ForcesLabel.Text = "P=" + P[0] + " T   M3=" + M3[0] + ", " + M3[Last] + " T.m   V2=" + V2[0] + ", " + V2[Last] + " T";
        }

        /// <summary>
        /// Without forces read, says so (unless ETABS was not reached, which has been said) and
        /// returns Abort, so Form1 keeps its values.
        /// </summary>
        private void EtabsFormForSCC_FormClosing(object sender, FormClosingEventArgs e)
        {
            if (!Read)
            {
                if (SapModel != null)
                    MessageBox.Show("No frame and combination picked: no forces are taken from ETABS.",
                        "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
                DialogResult = DialogResult.Abort;
            }
        }
    }
}
