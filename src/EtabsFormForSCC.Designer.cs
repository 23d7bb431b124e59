namespace ConnectionDesign
{
    partial class EtabsFormForSCC
    {
        private System.ComponentModel.IContainer components = null;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            this.FramesLabel = new System.Windows.Forms.Label();
            this.FramesListBox = new System.Windows.Forms.ListBox();
            this.CombosLabel = new System.Windows.Forms.Label();
            this.CombosListBox = new System.Windows.Forms.ListBox();
            this.ForcesLabel = new System.Windows.Forms.Label();
            this.SuspendLayout();
            // 
            // FramesLabel
            // 
            this.FramesLabel.AutoSize = true;
            this.FramesLabel.Location = new System.Drawing.Point(12, 9);
            this.FramesLabel.Name = "FramesLabel";
            this.FramesLabel.TabIndex = 0;
            this.FramesLabel.Text = "Column (frame)";
            // 
            // FramesListBox
            // 
            this.FramesListBox.Location = new System.Drawing.Point(12, 28);
            this.FramesListBox.Name = "FramesListBox";
            this.FramesListBox.Size = new System.Drawing.Size(150, 199);
            this.FramesListBox.TabIndex = 1;
            this.FramesListBox.SelectedIndexChanged += new System.EventHandler(this.ReadForces);
            // 
            // CombosLabel
            // 
            this.CombosLabel.AutoSize = true;
            this.CombosLabel.Location = new System.Drawing.Point(174, 9);
            this.CombosLabel.Name = "CombosLabel";
            this.CombosLabel.TabIndex = 2;
            this.CombosLabel.Text = "Load combination";
            // 
            // CombosListBox
            // 
            this.CombosListBox.Location = new System.Drawing.Point(174, 28);
            this.CombosListBox.Name = "CombosListBox";
            this.CombosListBox.Size = new System.Drawing.Size(150, 199);
            this.CombosListBox.TabIndex = 3;
            this.CombosListBox.SelectedIndexChanged += new System.EventHandler(this.ReadForces);
            // 
            // ForcesLabel
            // 
            this.ForcesLabel.Location = new System.Drawing.Point(12, 236);
            this.ForcesLabel.Name = "ForcesLabel";
            this.ForcesLabel.Size = new System.Drawing.Size(312, 30);
            this.ForcesLabel.TabIndex = 4;
            // 
            // EtabsFormForSCC
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(336, 275);
            this.Controls.Add(this.ForcesLabel);
            this.Controls.Add(this.CombosListBox);
            this.Controls.Add(this.CombosLabel);
            this.Controls.Add(this.FramesListBox);
            this.Controls.Add(this.FramesLabel);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "EtabsFormForSCC";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent;
            this.Text = "Acquire Forces From Etabs";
            this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.EtabsFormForSCC_FormClosing);
            this.Load += new System.EventHandler(this.EtabsFormForSCC_Load);
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        private System.Windows.Forms.Label FramesLabel;
        private System.Windows.Forms.ListBox FramesListBox;
        private System.Windows.Forms.Label CombosLabel;
        private System.Windows.Forms.ListBox CombosListBox;
        private System.Windows.Forms.Label ForcesLabel;
    }
}
