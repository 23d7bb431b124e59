/*
 * Handles menu commands that produce connection-design reports and CAD drawings, switches between
 * two drawing panels, and disposes the form's components. Each output flag equal to 1 selects one
 * splice type, so one click may open several report windows or run several drawing routines.
 * Reports go through the shared Report field, which is read right after each builder call.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using Word=Microsoft.Office.Interop.Word;
using ETABSv1;
using AutoCAD;

using System.Diagnostics;


namespace ConnectionDesign
{
    public partial class Form1 : Form
    {

        private void wordDocToolStripMenuItem_Click(object sender, EventArgs e)
        {
            if (WordDocIndex_SCCIBolted == 1)
            {
                createReportForSCCIBolted();
                // An empty Report means nothing is shown for this splice type; the same check
                // follows each builder call.
                if (Report != "")
                {
                    ReportForm frmReport = new ReportForm("وصله پیچی ستون ", Report);
                    frmReport.Show();
                }
                
            }


            // Only the two beam reports are inside this try, so their exceptions end in an error
            // box and stop any later report in the block.
            try
            {
                if (WordDocIndex_SBCIBolted == 1)
                {
                    createReportForSBCIBolted();
                    if (Report != "")
                    {
                        ReportForm frmReport = new ReportForm("وصله پیچی تیر ", Report);
                        frmReport.Show();
                    }

                }

                if (WordDocIndex_SBCIWelded == 1)
                {
                    createReportForSBCIWelded();
                    if (Report != "")
                    {
                        ReportForm frmReport = new ReportForm("وصله جوشی تیر ", Report);
                        frmReport.Show();
                    }
                }

            }
            catch(Exception s)
            {
                MessageBox.Show(s.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }

        }

        private void cadDocumentToolStripMenuItem_Click(object sender, EventArgs e)
        {
            // Runs first so AcadApp and AcadDoc are filled in by reference before any drawing
            // routine is called.
            getAutoCadObject(ref AcadApp, ref AcadDoc);
            if (CadDocIndex_SBCIBolted == 1) CreateCadFileSbCIBolted();
            if (CadDocIndex_SBCIWelded == 1) CreateCadFileSBCIWelded();
            if (CadDocIndex_SCCIBolted == 1) CreateCadFileSCCIBolted();
        }

        #region panels



        private void ViewDrawPanelBtn_Click(object sender, EventArgs e)
        {
            // The clicked button turns white and the other takes panel4's color, so the highlight
            // always matches the one visible panel.
            ViewDrawPanelBtn.BackColor = Color.White;
            ViewDrawPanel1Btn.BackColor = panel4.BackColor;
            DrawPanel.Visible = true;
            DrawPanel1.Visible = false;
        }


        private void label71_Click(object sender, EventArgs e)
        {
            System.Diagnostics.Process.Start("https://t.me/example_channel");
        }

        private void groupBox17_Enter(object sender, EventArgs e)
        {

        }

        private void ViewDrawPanel1Btn_Click(object sender, EventArgs e)
        {
            ViewDrawPanel1Btn.BackColor = Color.White;
            ViewDrawPanelBtn.BackColor = panel4.BackColor;
            DrawPanel1.Visible = true;
            DrawPanel.Visible = false;
        }
        #endregion

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            // components is null when the designer created no container, so it is disposed only
            // when present.
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }
    }
}
