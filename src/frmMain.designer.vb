Namespace ConnectionDesign
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.rdoLRFD = New System.Windows.Forms.RadioButton
        Me.rdoASD = New System.Windows.Forms.RadioButton
        Me.GroupBox16 = New System.Windows.Forms.GroupBox
        Me.Button5 = New System.Windows.Forms.Button
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.lblAssumed = New System.Windows.Forms.Label
        Me.btnAssumed = New System.Windows.Forms.Button
        Me.ChkHaveAssumedPar = New System.Windows.Forms.CheckBox
        Me.lnkAssumed = New System.Windows.Forms.LinkLabel
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbphi = New System.Windows.Forms.ComboBox
        Me.txtFe = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtFy = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtM = New System.Windows.Forms.TextBox
        Me.txtV = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.ChkIsSeismic = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.ChkIsDoubleD = New System.Windows.Forms.CheckBox
        Me.txtLG = New System.Windows.Forms.TextBox
        Me.lblLG = New System.Windows.Forms.Label
        Me.rdoIsDiagDoubler = New System.Windows.Forms.RadioButton
        Me.rdoIsVertDoubler = New System.Windows.Forms.RadioButton
        Me.txtDG = New System.Windows.Forms.TextBox
        Me.lblDG = New System.Windows.Forms.Label
        Me.txttd = New System.Windows.Forms.TextBox
        Me.lbltd = New System.Windows.Forms.Label
        Me.txtBd = New System.Windows.Forms.TextBox
        Me.lblBd = New System.Windows.Forms.Label
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.txtDF = New System.Windows.Forms.TextBox
        Me.lblDF = New System.Windows.Forms.Label
        Me.txttc = New System.Windows.Forms.TextBox
        Me.lbltc = New System.Windows.Forms.Label
        Me.txtBc = New System.Windows.Forms.TextBox
        Me.lblBc = New System.Windows.Forms.Label
        Me.txtLC = New System.Windows.Forms.TextBox
        Me.lblLC = New System.Windows.Forms.Label
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.txtLp = New System.Windows.Forms.TextBox
        Me.lblLp = New System.Windows.Forms.Label
        Me.txtDE = New System.Windows.Forms.TextBox
        Me.lblDE = New System.Windows.Forms.Label
        Me.txtDD = New System.Windows.Forms.TextBox
        Me.lblDD = New System.Windows.Forms.Label
        Me.txtL7 = New System.Windows.Forms.TextBox
        Me.lblL7 = New System.Windows.Forms.Label
        Me.txtt4 = New System.Windows.Forms.TextBox
        Me.lblt3 = New System.Windows.Forms.Label
        Me.txtL6 = New System.Windows.Forms.TextBox
        Me.lblL6 = New System.Windows.Forms.Label
        Me.chkHaveGavi = New System.Windows.Forms.CheckBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.Num_F_BetaTop = New System.Windows.Forms.NumericUpDown
        Me.lbl_F_Betat = New System.Windows.Forms.Label
        Me.lblL3 = New System.Windows.Forms.Label
        Me.txtL3 = New System.Windows.Forms.TextBox
        Me.txtDC = New System.Windows.Forms.TextBox
        Me.lblDC = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmbFL = New System.Windows.Forms.ComboBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.txtt3 = New System.Windows.Forms.TextBox
        Me.lblt4 = New System.Windows.Forms.Label
        Me.NumNSTF = New System.Windows.Forms.NumericUpDown
        Me.lblNSTF = New System.Windows.Forms.Label
        Me.txtt2 = New System.Windows.Forms.TextBox
        Me.lblL5 = New System.Windows.Forms.Label
        Me.txtL4 = New System.Windows.Forms.TextBox
        Me.lblL4 = New System.Windows.Forms.Label
        Me.txtL5 = New System.Windows.Forms.TextBox
        Me.lblt2 = New System.Windows.Forms.Label
        Me.rdoIsTriSTF = New System.Windows.Forms.RadioButton
        Me.rdoIvertSTF = New System.Windows.Forms.RadioButton
        Me.rdoIsFstf = New System.Windows.Forms.RadioButton
        Me.rdoIsFL = New System.Windows.Forms.RadioButton
        Me.chkHaveFCon = New System.Windows.Forms.CheckBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.txtDB = New System.Windows.Forms.TextBox
        Me.lblDB = New System.Windows.Forms.Label
        Me.txtDA = New System.Windows.Forms.TextBox
        Me.lblDA = New System.Windows.Forms.Label
        Me.txtL2 = New System.Windows.Forms.TextBox
        Me.lblL2 = New System.Windows.Forms.Label
        Me.txtt1 = New System.Windows.Forms.TextBox
        Me.lblt1 = New System.Windows.Forms.Label
        Me.txtL1 = New System.Windows.Forms.TextBox
        Me.lblL1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbWL = New System.Windows.Forms.ComboBox
        Me.Num_W_BetaTop = New System.Windows.Forms.NumericUpDown
        Me.lblWBetat = New System.Windows.Forms.Label
        Me.Num_W_BetaBot = New System.Windows.Forms.NumericUpDown
        Me.lblWBetab = New System.Windows.Forms.Label
        Me.ChkIsDoubleW = New System.Windows.Forms.CheckBox
        Me.rdoIsWPL = New System.Windows.Forms.RadioButton
        Me.rdoIsWL = New System.Windows.Forms.RadioButton
        Me.ChkHaveWCon = New System.Windows.Forms.CheckBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.BtnCol = New System.Windows.Forms.Button
        Me.BtnBeam = New System.Windows.Forms.Button
        Me.txte = New System.Windows.Forms.TextBox
        Me.lble = New System.Windows.Forms.Label
        Me.lblColType = New System.Windows.Forms.Label
        Me.lblBeamType = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.PicDesignIsGood2 = New System.Windows.Forms.PictureBox
        Me.PicDesignIsGood1 = New System.Windows.Forms.PictureBox
        Me.Pic_DblPlate_td = New System.Windows.Forms.PictureBox
        Me.Pic_DblPlate_DG = New System.Windows.Forms.PictureBox
        Me.lnkDoublerRatioAvg = New System.Windows.Forms.LinkLabel
        Me.Label13 = New System.Windows.Forms.Label
        Me.Pic_ContinuetyPlate_DF = New System.Windows.Forms.PictureBox
        Me.Pic_ContinuetyPlate = New System.Windows.Forms.PictureBox
        Me.lnkContinutyRatioAvg = New System.Windows.Forms.LinkLabel
        Me.Label12 = New System.Windows.Forms.Label
        Me.Pic_EndPl_DE = New System.Windows.Forms.PictureBox
        Me.Pic_EndPl_PlTop = New System.Windows.Forms.PictureBox
        Me.Pic_EndPl_DD = New System.Windows.Forms.PictureBox
        Me.Pic_EndPl_Lp = New System.Windows.Forms.PictureBox
        Me.Pic_EndPl_L7 = New System.Windows.Forms.PictureBox
        Me.Pic_EndPl_PlBot = New System.Windows.Forms.PictureBox
        Me.Pic_EndPl_L6 = New System.Windows.Forms.PictureBox
        Me.lnkEndPlRatioAvg = New System.Windows.Forms.LinkLabel
        Me.Label11 = New System.Windows.Forms.Label
        Me.Pic_stf_vert_DC = New System.Windows.Forms.PictureBox
        Me.Pic_stf_Vert_L3 = New System.Windows.Forms.PictureBox
        Me.Pic_stf_Vert_L5 = New System.Windows.Forms.PictureBox
        Me.Pic_stfVert = New System.Windows.Forms.PictureBox
        Me.PicF_ang_Dc = New System.Windows.Forms.PictureBox
        Me.PicF_ang_bend = New System.Windows.Forms.PictureBox
        Me.lnkFRatioAvg = New System.Windows.Forms.LinkLabel
        Me.Label9 = New System.Windows.Forms.Label
        Me.lnkWRatioAvg = New System.Windows.Forms.LinkLabel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.PicW_B_err = New System.Windows.Forms.PictureBox
        Me.PicW_A_err = New System.Windows.Forms.PictureBox
        Me.PicW_Pl_err = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.PicDXF = New System.Windows.Forms.PictureBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.بToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.تحلیلخطاهاToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.یToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.نمایشگزارشToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ذخیرهنقشهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.راهنماToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.یادداشتهایفنیToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.راهنماینرمافزارToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.وبسایتنرمافزارToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.دربارهToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.دربارهنرمافزارToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.راهنماToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.یادداشتهایفنیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.راهنماینرمافزارToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.دربارهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.دربارهنرمافزارToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Label14 = New System.Windows.Forms.Label
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        CType(Me.Num_F_BetaTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.NumNSTF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.Num_W_BetaTop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Num_W_BetaBot, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PicDesignIsGood2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicDesignIsGood1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_DblPlate_td, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_DblPlate_DG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_ContinuetyPlate_DF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_ContinuetyPlate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_EndPl_DE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_EndPl_PlTop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_EndPl_DD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_EndPl_Lp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_EndPl_L7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_EndPl_PlBot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_EndPl_L6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_stf_vert_DC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_stf_Vert_L3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_stf_Vert_L5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_stfVert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicF_ang_Dc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicF_ang_bend, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicW_B_err, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicW_A_err, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicW_Pl_err, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.PicDXF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(7, 27)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeftLayout = True
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(948, 578)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox15)
        Me.TabPage1.Controls.Add(Me.GroupBox16)
        Me.TabPage1.Controls.Add(Me.GroupBox13)
        Me.TabPage1.Controls.Add(Me.GroupBox12)
        Me.TabPage1.Controls.Add(Me.GroupBox11)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(940, 552)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "طراحی اتصال"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox15
        '
        Me.GroupBox15.BackColor = System.Drawing.Color.White
        Me.GroupBox15.Controls.Add(Me.rdoLRFD)
        Me.GroupBox15.Controls.Add(Me.rdoASD)
        Me.GroupBox15.Font = New System.Drawing.Font("Tahoma", 7.0!)
        Me.GroupBox15.Location = New System.Drawing.Point(64, 466)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(52, 78)
        Me.GroupBox15.TabIndex = 31
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "طراحی"
        '
        'rdoLRFD
        '
        Me.rdoLRFD.AutoSize = True
        Me.rdoLRFD.Location = New System.Drawing.Point(1, 48)
        Me.rdoLRFD.Name = "rdoLRFD"
        Me.rdoLRFD.Size = New System.Drawing.Size(47, 16)
        Me.rdoLRFD.TabIndex = 33
        Me.rdoLRFD.Text = "LRFD"
        Me.rdoLRFD.UseVisualStyleBackColor = True
        '
        'rdoASD
        '
        Me.rdoASD.AutoSize = True
        Me.rdoASD.Checked = True
        Me.rdoASD.Location = New System.Drawing.Point(5, 26)
        Me.rdoASD.Name = "rdoASD"
        Me.rdoASD.Size = New System.Drawing.Size(43, 16)
        Me.rdoASD.TabIndex = 32
        Me.rdoASD.TabStop = True
        Me.rdoASD.Text = "ASD"
        Me.rdoASD.UseVisualStyleBackColor = True
        '
        'GroupBox16
        '
        Me.GroupBox16.BackColor = System.Drawing.Color.White
        Me.GroupBox16.Controls.Add(Me.Button5)
        Me.GroupBox16.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.GroupBox16.Location = New System.Drawing.Point(6, 466)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(52, 78)
        Me.GroupBox16.TabIndex = 30
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "تحلیل"
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button5.ForeColor = System.Drawing.Color.DimGray
        Me.Button5.Location = New System.Drawing.Point(6, 22)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(40, 48)
        Me.Button5.TabIndex = 29
        Me.Button5.Text = "..."
        Me.Button5.UseVisualStyleBackColor = False
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.lblAssumed)
        Me.GroupBox13.Controls.Add(Me.btnAssumed)
        Me.GroupBox13.Controls.Add(Me.ChkHaveAssumedPar)
        Me.GroupBox13.Controls.Add(Me.lnkAssumed)
        Me.GroupBox13.Location = New System.Drawing.Point(121, 465)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(109, 79)
        Me.GroupBox13.TabIndex = 5
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "فرضیات"
        '
        'lblAssumed
        '
        Me.lblAssumed.AutoSize = True
        Me.lblAssumed.Enabled = False
        Me.lblAssumed.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAssumed.Location = New System.Drawing.Point(57, 53)
        Me.lblAssumed.Name = "lblAssumed"
        Me.lblAssumed.Size = New System.Drawing.Size(42, 13)
        Me.lblAssumed.TabIndex = 27
        Me.lblAssumed.Text = "فرضیات"
        '
        'btnAssumed
        '
        Me.btnAssumed.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnAssumed.Enabled = False
        Me.btnAssumed.ForeColor = System.Drawing.Color.DimGray
        Me.btnAssumed.Location = New System.Drawing.Point(21, 50)
        Me.btnAssumed.Name = "btnAssumed"
        Me.btnAssumed.Size = New System.Drawing.Size(30, 20)
        Me.btnAssumed.TabIndex = 26
        Me.btnAssumed.Text = "..."
        Me.btnAssumed.UseVisualStyleBackColor = False
        '
        'ChkHaveAssumedPar
        '
        Me.ChkHaveAssumedPar.AutoSize = True
        Me.ChkHaveAssumedPar.Checked = True
        Me.ChkHaveAssumedPar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkHaveAssumedPar.Location = New System.Drawing.Point(8, 17)
        Me.ChkHaveAssumedPar.Name = "ChkHaveAssumedPar"
        Me.ChkHaveAssumedPar.Size = New System.Drawing.Size(93, 17)
        Me.ChkHaveAssumedPar.TabIndex = 25
        Me.ChkHaveAssumedPar.Text = "پیش فرض دارد"
        Me.ChkHaveAssumedPar.UseVisualStyleBackColor = True
        '
        'lnkAssumed
        '
        Me.lnkAssumed.AutoSize = True
        Me.lnkAssumed.Location = New System.Drawing.Point(19, 32)
        Me.lnkAssumed.Name = "lnkAssumed"
        Me.lnkAssumed.Size = New System.Drawing.Size(85, 13)
        Me.lnkAssumed.TabIndex = 24
        Me.lnkAssumed.TabStop = True
        Me.lnkAssumed.Text = "مقادیر پیش فرض"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.Label2)
        Me.GroupBox12.Controls.Add(Me.cmbphi)
        Me.GroupBox12.Controls.Add(Me.txtFe)
        Me.GroupBox12.Controls.Add(Me.Label6)
        Me.GroupBox12.Controls.Add(Me.txtFy)
        Me.GroupBox12.Controls.Add(Me.Label8)
        Me.GroupBox12.Location = New System.Drawing.Point(234, 465)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(178, 79)
        Me.GroupBox12.TabIndex = 3
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "مصالح (N-mm)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(63, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(23, 13)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "φn"
        '
        'cmbphi
        '
        Me.cmbphi.FormattingEnabled = True
        Me.cmbphi.Items.AddRange(New Object() {"1.0", "0.85", "0.75"})
        Me.cmbphi.Location = New System.Drawing.Point(8, 49)
        Me.cmbphi.Name = "cmbphi"
        Me.cmbphi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbphi.Size = New System.Drawing.Size(50, 21)
        Me.cmbphi.TabIndex = 22
        Me.cmbphi.Text = "0.75"
        '
        'txtFe
        '
        Me.txtFe.BackColor = System.Drawing.Color.LightYellow
        Me.txtFe.Location = New System.Drawing.Point(89, 50)
        Me.txtFe.Name = "txtFe"
        Me.txtFe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFe.Size = New System.Drawing.Size(60, 21)
        Me.txtFe.TabIndex = 21
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(151, 53)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(20, 13)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Fe"
        '
        'txtFy
        '
        Me.txtFy.BackColor = System.Drawing.Color.LightYellow
        Me.txtFy.Location = New System.Drawing.Point(89, 19)
        Me.txtFy.Name = "txtFy"
        Me.txtFy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFy.Size = New System.Drawing.Size(60, 21)
        Me.txtFy.TabIndex = 17
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(151, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(20, 13)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Fy"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Label10)
        Me.GroupBox11.Controls.Add(Me.Button1)
        Me.GroupBox11.Controls.Add(Me.Label1)
        Me.GroupBox11.Controls.Add(Me.txtM)
        Me.GroupBox11.Controls.Add(Me.txtV)
        Me.GroupBox11.Controls.Add(Me.Label4)
        Me.GroupBox11.Controls.Add(Me.ChkIsSeismic)
        Me.GroupBox11.Location = New System.Drawing.Point(417, 465)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(192, 79)
        Me.GroupBox11.TabIndex = 2
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "بارگذاری (kN-mm)"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(141, 55)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(42, 13)
        Me.Label10.TabIndex = 29
        Me.Label10.Text = "فرضیات"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button1.ForeColor = System.Drawing.Color.DimGray
        Me.Button1.Location = New System.Drawing.Point(92, 51)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(46, 20)
        Me.Button1.TabIndex = 28
        Me.Button1.Text = "..."
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(69, 53)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(17, 13)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "M"
        '
        'txtM
        '
        Me.txtM.BackColor = System.Drawing.Color.LightYellow
        Me.txtM.Location = New System.Drawing.Point(6, 50)
        Me.txtM.Name = "txtM"
        Me.txtM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtM.Size = New System.Drawing.Size(60, 21)
        Me.txtM.TabIndex = 19
        '
        'txtV
        '
        Me.txtV.BackColor = System.Drawing.Color.LightYellow
        Me.txtV.Location = New System.Drawing.Point(6, 17)
        Me.txtV.Name = "txtV"
        Me.txtV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtV.Size = New System.Drawing.Size(60, 21)
        Me.txtV.TabIndex = 17
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(72, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(14, 13)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "V"
        '
        'ChkIsSeismic
        '
        Me.ChkIsSeismic.AutoSize = True
        Me.ChkIsSeismic.Checked = True
        Me.ChkIsSeismic.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkIsSeismic.Location = New System.Drawing.Point(87, 20)
        Me.ChkIsSeismic.Name = "ChkIsSeismic"
        Me.ChkIsSeismic.Size = New System.Drawing.Size(93, 17)
        Me.ChkIsSeismic.TabIndex = 6
        Me.ChkIsSeismic.Text = "بارهای لرزه ای"
        Me.ChkIsSeismic.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.GroupBox10)
        Me.GroupBox2.Controls.Add(Me.GroupBox9)
        Me.GroupBox2.Controls.Add(Me.GroupBox8)
        Me.GroupBox2.Controls.Add(Me.GroupBox5)
        Me.GroupBox2.Controls.Add(Me.GroupBox4)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Location = New System.Drawing.Point(613, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(321, 538)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "تنظیمات (N-mm)"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.ChkIsDoubleD)
        Me.GroupBox10.Controls.Add(Me.txtLG)
        Me.GroupBox10.Controls.Add(Me.lblLG)
        Me.GroupBox10.Controls.Add(Me.rdoIsDiagDoubler)
        Me.GroupBox10.Controls.Add(Me.rdoIsVertDoubler)
        Me.GroupBox10.Controls.Add(Me.txtDG)
        Me.GroupBox10.Controls.Add(Me.lblDG)
        Me.GroupBox10.Controls.Add(Me.txttd)
        Me.GroupBox10.Controls.Add(Me.lbltd)
        Me.GroupBox10.Controls.Add(Me.txtBd)
        Me.GroupBox10.Controls.Add(Me.lblBd)
        Me.GroupBox10.Location = New System.Drawing.Point(6, 462)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(309, 72)
        Me.GroupBox10.TabIndex = 9
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "ورق مضاعف"
        '
        'ChkIsDoubleD
        '
        Me.ChkIsDoubleD.AutoSize = True
        Me.ChkIsDoubleD.BackColor = System.Drawing.Color.Transparent
        Me.ChkIsDoubleD.Checked = True
        Me.ChkIsDoubleD.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkIsDoubleD.Location = New System.Drawing.Point(12, 20)
        Me.ChkIsDoubleD.Name = "ChkIsDoubleD"
        Me.ChkIsDoubleD.Size = New System.Drawing.Size(42, 17)
        Me.ChkIsDoubleD.TabIndex = 30
        Me.ChkIsDoubleD.Text = "زوج"
        Me.ChkIsDoubleD.UseVisualStyleBackColor = False
        '
        'txtLG
        '
        Me.txtLG.BackColor = System.Drawing.Color.LightYellow
        Me.txtLG.Enabled = False
        Me.txtLG.Location = New System.Drawing.Point(12, 43)
        Me.txtLG.Name = "txtLG"
        Me.txtLG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLG.Size = New System.Drawing.Size(40, 21)
        Me.txtLG.TabIndex = 29
        '
        'lblLG
        '
        Me.lblLG.AutoSize = True
        Me.lblLG.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLG.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblLG.Location = New System.Drawing.Point(60, 46)
        Me.lblLG.Name = "lblLG"
        Me.lblLG.Size = New System.Drawing.Size(21, 13)
        Me.lblLG.TabIndex = 28
        Me.lblLG.Text = "LG"
        '
        'rdoIsDiagDoubler
        '
        Me.rdoIsDiagDoubler.AutoSize = True
        Me.rdoIsDiagDoubler.Location = New System.Drawing.Point(77, 20)
        Me.rdoIsDiagDoubler.Name = "rdoIsDiagDoubler"
        Me.rdoIsDiagDoubler.Size = New System.Drawing.Size(113, 17)
        Me.rdoIsDiagDoubler.TabIndex = 27
        Me.rdoIsDiagDoubler.Text = "ورق مضاعف قطری"
        Me.rdoIsDiagDoubler.UseVisualStyleBackColor = True
        '
        'rdoIsVertDoubler
        '
        Me.rdoIsVertDoubler.AutoSize = True
        Me.rdoIsVertDoubler.Checked = True
        Me.rdoIsVertDoubler.Location = New System.Drawing.Point(196, 20)
        Me.rdoIsVertDoubler.Name = "rdoIsVertDoubler"
        Me.rdoIsVertDoubler.Size = New System.Drawing.Size(104, 17)
        Me.rdoIsVertDoubler.TabIndex = 26
        Me.rdoIsVertDoubler.TabStop = True
        Me.rdoIsVertDoubler.Text = "ورق مضاعف قائم"
        Me.rdoIsVertDoubler.UseVisualStyleBackColor = True
        '
        'txtDG
        '
        Me.txtDG.BackColor = System.Drawing.Color.LightYellow
        Me.txtDG.Location = New System.Drawing.Point(86, 43)
        Me.txtDG.Name = "txtDG"
        Me.txtDG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDG.Size = New System.Drawing.Size(40, 21)
        Me.txtDG.TabIndex = 21
        '
        'lblDG
        '
        Me.lblDG.AutoSize = True
        Me.lblDG.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDG.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblDG.Location = New System.Drawing.Point(134, 46)
        Me.lblDG.Name = "lblDG"
        Me.lblDG.Size = New System.Drawing.Size(23, 13)
        Me.lblDG.TabIndex = 20
        Me.lblDG.Text = "DG"
        '
        'txttd
        '
        Me.txttd.BackColor = System.Drawing.Color.LightYellow
        Me.txttd.Location = New System.Drawing.Point(167, 43)
        Me.txttd.Name = "txttd"
        Me.txttd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txttd.Size = New System.Drawing.Size(40, 21)
        Me.txttd.TabIndex = 17
        '
        'lbltd
        '
        Me.lbltd.AutoSize = True
        Me.lbltd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltd.Location = New System.Drawing.Point(213, 46)
        Me.lbltd.Name = "lbltd"
        Me.lbltd.Size = New System.Drawing.Size(19, 13)
        Me.lbltd.TabIndex = 16
        Me.lbltd.Text = "td"
        '
        'txtBd
        '
        Me.txtBd.BackColor = System.Drawing.Color.LightYellow
        Me.txtBd.Location = New System.Drawing.Point(239, 43)
        Me.txtBd.Name = "txtBd"
        Me.txtBd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBd.Size = New System.Drawing.Size(40, 21)
        Me.txtBd.TabIndex = 15
        '
        'lblBd
        '
        Me.lblBd.AutoSize = True
        Me.lblBd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBd.Location = New System.Drawing.Point(284, 46)
        Me.lblBd.Name = "lblBd"
        Me.lblBd.Size = New System.Drawing.Size(21, 13)
        Me.lblBd.TabIndex = 14
        Me.lblBd.Text = "Bd"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.txtDF)
        Me.GroupBox9.Controls.Add(Me.lblDF)
        Me.GroupBox9.Controls.Add(Me.txttc)
        Me.GroupBox9.Controls.Add(Me.lbltc)
        Me.GroupBox9.Controls.Add(Me.txtBc)
        Me.GroupBox9.Controls.Add(Me.lblBc)
        Me.GroupBox9.Controls.Add(Me.txtLC)
        Me.GroupBox9.Controls.Add(Me.lblLC)
        Me.GroupBox9.Location = New System.Drawing.Point(6, 413)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(309, 48)
        Me.GroupBox9.TabIndex = 8
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "ورق پیوستگی"
        '
        'txtDF
        '
        Me.txtDF.BackColor = System.Drawing.Color.LightYellow
        Me.txtDF.Location = New System.Drawing.Point(15, 20)
        Me.txtDF.Name = "txtDF"
        Me.txtDF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDF.Size = New System.Drawing.Size(40, 21)
        Me.txtDF.TabIndex = 21
        '
        'lblDF
        '
        Me.lblDF.AutoSize = True
        Me.lblDF.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDF.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblDF.Location = New System.Drawing.Point(59, 23)
        Me.lblDF.Name = "lblDF"
        Me.lblDF.Size = New System.Drawing.Size(21, 13)
        Me.lblDF.TabIndex = 20
        Me.lblDF.Text = "DF"
        '
        'txttc
        '
        Me.txttc.BackColor = System.Drawing.Color.LightYellow
        Me.txttc.Location = New System.Drawing.Point(86, 20)
        Me.txttc.Name = "txttc"
        Me.txttc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txttc.Size = New System.Drawing.Size(40, 21)
        Me.txttc.TabIndex = 19
        '
        'lbltc
        '
        Me.lbltc.AutoSize = True
        Me.lbltc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltc.Location = New System.Drawing.Point(136, 23)
        Me.lbltc.Name = "lbltc"
        Me.lbltc.Size = New System.Drawing.Size(18, 13)
        Me.lbltc.TabIndex = 18
        Me.lbltc.Text = "tc"
        '
        'txtBc
        '
        Me.txtBc.BackColor = System.Drawing.Color.LightYellow
        Me.txtBc.Location = New System.Drawing.Point(167, 20)
        Me.txtBc.Name = "txtBc"
        Me.txtBc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBc.Size = New System.Drawing.Size(40, 21)
        Me.txtBc.TabIndex = 17
        '
        'lblBc
        '
        Me.lblBc.AutoSize = True
        Me.lblBc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBc.Location = New System.Drawing.Point(213, 23)
        Me.lblBc.Name = "lblBc"
        Me.lblBc.Size = New System.Drawing.Size(20, 13)
        Me.lblBc.TabIndex = 16
        Me.lblBc.Text = "Bc"
        '
        'txtLC
        '
        Me.txtLC.BackColor = System.Drawing.Color.LightYellow
        Me.txtLC.Location = New System.Drawing.Point(239, 20)
        Me.txtLC.Name = "txtLC"
        Me.txtLC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLC.Size = New System.Drawing.Size(40, 21)
        Me.txtLC.TabIndex = 15
        '
        'lblLC
        '
        Me.lblLC.AutoSize = True
        Me.lblLC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLC.Location = New System.Drawing.Point(284, 23)
        Me.lblLC.Name = "lblLC"
        Me.lblLC.Size = New System.Drawing.Size(19, 13)
        Me.lblLC.TabIndex = 14
        Me.lblLC.Text = "Lc"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.txtLp)
        Me.GroupBox8.Controls.Add(Me.lblLp)
        Me.GroupBox8.Controls.Add(Me.txtDE)
        Me.GroupBox8.Controls.Add(Me.lblDE)
        Me.GroupBox8.Controls.Add(Me.txtDD)
        Me.GroupBox8.Controls.Add(Me.lblDD)
        Me.GroupBox8.Controls.Add(Me.txtL7)
        Me.GroupBox8.Controls.Add(Me.lblL7)
        Me.GroupBox8.Controls.Add(Me.txtt4)
        Me.GroupBox8.Controls.Add(Me.lblt3)
        Me.GroupBox8.Controls.Add(Me.txtL6)
        Me.GroupBox8.Controls.Add(Me.lblL6)
        Me.GroupBox8.Controls.Add(Me.chkHaveGavi)
        Me.GroupBox8.Location = New System.Drawing.Point(6, 340)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(309, 74)
        Me.GroupBox8.TabIndex = 7
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "ورق روسری و زیرسری"
        '
        'txtLp
        '
        Me.txtLp.BackColor = System.Drawing.Color.LightYellow
        Me.txtLp.Location = New System.Drawing.Point(15, 45)
        Me.txtLp.Name = "txtLp"
        Me.txtLp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLp.Size = New System.Drawing.Size(40, 21)
        Me.txtLp.TabIndex = 21
        '
        'lblLp
        '
        Me.lblLp.AutoSize = True
        Me.lblLp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLp.Location = New System.Drawing.Point(61, 48)
        Me.lblLp.Name = "lblLp"
        Me.lblLp.Size = New System.Drawing.Size(20, 13)
        Me.lblLp.TabIndex = 20
        Me.lblLp.Text = "Lp"
        '
        'txtDE
        '
        Me.txtDE.BackColor = System.Drawing.Color.LightYellow
        Me.txtDE.Location = New System.Drawing.Point(15, 18)
        Me.txtDE.Name = "txtDE"
        Me.txtDE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDE.Size = New System.Drawing.Size(40, 21)
        Me.txtDE.TabIndex = 19
        '
        'lblDE
        '
        Me.lblDE.AutoSize = True
        Me.lblDE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDE.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblDE.Location = New System.Drawing.Point(61, 24)
        Me.lblDE.Name = "lblDE"
        Me.lblDE.Size = New System.Drawing.Size(21, 13)
        Me.lblDE.TabIndex = 18
        Me.lblDE.Text = "DE"
        '
        'txtDD
        '
        Me.txtDD.BackColor = System.Drawing.Color.LightYellow
        Me.txtDD.Location = New System.Drawing.Point(86, 18)
        Me.txtDD.Name = "txtDD"
        Me.txtDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDD.Size = New System.Drawing.Size(40, 21)
        Me.txtDD.TabIndex = 17
        '
        'lblDD
        '
        Me.lblDD.AutoSize = True
        Me.lblDD.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDD.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblDD.Location = New System.Drawing.Point(131, 24)
        Me.lblDD.Name = "lblDD"
        Me.lblDD.Size = New System.Drawing.Size(23, 13)
        Me.lblDD.TabIndex = 16
        Me.lblDD.Text = "DD"
        '
        'txtL7
        '
        Me.txtL7.BackColor = System.Drawing.Color.LightYellow
        Me.txtL7.Location = New System.Drawing.Point(163, 45)
        Me.txtL7.Name = "txtL7"
        Me.txtL7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtL7.Size = New System.Drawing.Size(40, 21)
        Me.txtL7.TabIndex = 15
        '
        'lblL7
        '
        Me.lblL7.AutoSize = True
        Me.lblL7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL7.Location = New System.Drawing.Point(211, 48)
        Me.lblL7.Name = "lblL7"
        Me.lblL7.Size = New System.Drawing.Size(20, 13)
        Me.lblL7.TabIndex = 14
        Me.lblL7.Text = "L7"
        '
        'txtt4
        '
        Me.txtt4.BackColor = System.Drawing.Color.LightYellow
        Me.txtt4.Location = New System.Drawing.Point(86, 45)
        Me.txtt4.Name = "txtt4"
        Me.txtt4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtt4.Size = New System.Drawing.Size(40, 21)
        Me.txtt4.TabIndex = 13
        '
        'lblt3
        '
        Me.lblt3.AutoSize = True
        Me.lblt3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblt3.Location = New System.Drawing.Point(132, 48)
        Me.lblt3.Name = "lblt3"
        Me.lblt3.Size = New System.Drawing.Size(19, 13)
        Me.lblt3.TabIndex = 12
        Me.lblt3.Text = "t4"
        '
        'txtL6
        '
        Me.txtL6.BackColor = System.Drawing.Color.LightYellow
        Me.txtL6.Location = New System.Drawing.Point(239, 45)
        Me.txtL6.Name = "txtL6"
        Me.txtL6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtL6.Size = New System.Drawing.Size(40, 21)
        Me.txtL6.TabIndex = 11
        '
        'lblL6
        '
        Me.lblL6.AutoSize = True
        Me.lblL6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL6.Location = New System.Drawing.Point(283, 48)
        Me.lblL6.Name = "lblL6"
        Me.lblL6.Size = New System.Drawing.Size(20, 13)
        Me.lblL6.TabIndex = 10
        Me.lblL6.Text = "L6"
        '
        'chkHaveGavi
        '
        Me.chkHaveGavi.AutoSize = True
        Me.chkHaveGavi.Checked = True
        Me.chkHaveGavi.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkHaveGavi.Location = New System.Drawing.Point(229, 20)
        Me.chkHaveGavi.Name = "chkHaveGavi"
        Me.chkHaveGavi.Size = New System.Drawing.Size(71, 17)
        Me.chkHaveGavi.TabIndex = 5
        Me.chkHaveGavi.Text = "اتصال دارد"
        Me.chkHaveGavi.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.GroupBox14)
        Me.GroupBox5.Controls.Add(Me.GroupBox7)
        Me.GroupBox5.Controls.Add(Me.GroupBox6)
        Me.GroupBox5.Controls.Add(Me.rdoIsFstf)
        Me.GroupBox5.Controls.Add(Me.rdoIsFL)
        Me.GroupBox5.Controls.Add(Me.chkHaveFCon)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 166)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(309, 174)
        Me.GroupBox5.TabIndex = 6
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "اتصال بال"
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.Num_F_BetaTop)
        Me.GroupBox14.Controls.Add(Me.lbl_F_Betat)
        Me.GroupBox14.Controls.Add(Me.lblL3)
        Me.GroupBox14.Controls.Add(Me.txtL3)
        Me.GroupBox14.Controls.Add(Me.txtDC)
        Me.GroupBox14.Controls.Add(Me.lblDC)
        Me.GroupBox14.Location = New System.Drawing.Point(7, 35)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(147, 60)
        Me.GroupBox14.TabIndex = 31
        Me.GroupBox14.TabStop = False
        '
        'Num_F_BetaTop
        '
        Me.Num_F_BetaTop.BackColor = System.Drawing.Color.White
        Me.Num_F_BetaTop.Location = New System.Drawing.Point(77, 33)
        Me.Num_F_BetaTop.Name = "Num_F_BetaTop"
        Me.Num_F_BetaTop.ReadOnly = True
        Me.Num_F_BetaTop.Size = New System.Drawing.Size(40, 21)
        Me.Num_F_BetaTop.TabIndex = 45
        Me.Num_F_BetaTop.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'lbl_F_Betat
        '
        Me.lbl_F_Betat.AutoSize = True
        Me.lbl_F_Betat.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_F_Betat.ForeColor = System.Drawing.Color.SteelBlue
        Me.lbl_F_Betat.Location = New System.Drawing.Point(123, 39)
        Me.lbl_F_Betat.Name = "lbl_F_Betat"
        Me.lbl_F_Betat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_F_Betat.Size = New System.Drawing.Size(19, 13)
        Me.lbl_F_Betat.TabIndex = 44
        Me.lbl_F_Betat.Text = "βt"
        '
        'lblL3
        '
        Me.lblL3.AutoSize = True
        Me.lblL3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL3.Location = New System.Drawing.Point(51, 39)
        Me.lblL3.Name = "lblL3"
        Me.lblL3.Size = New System.Drawing.Size(20, 13)
        Me.lblL3.TabIndex = 34
        Me.lblL3.Text = "L3"
        '
        'txtL3
        '
        Me.txtL3.BackColor = System.Drawing.Color.LightYellow
        Me.txtL3.Location = New System.Drawing.Point(6, 35)
        Me.txtL3.Name = "txtL3"
        Me.txtL3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtL3.Size = New System.Drawing.Size(40, 21)
        Me.txtL3.TabIndex = 33
        '
        'txtDC
        '
        Me.txtDC.BackColor = System.Drawing.Color.LightYellow
        Me.txtDC.Location = New System.Drawing.Point(6, 12)
        Me.txtDC.Name = "txtDC"
        Me.txtDC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDC.Size = New System.Drawing.Size(40, 21)
        Me.txtDC.TabIndex = 32
        '
        'lblDC
        '
        Me.lblDC.AutoSize = True
        Me.lblDC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDC.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblDC.Location = New System.Drawing.Point(50, 20)
        Me.lblDC.Name = "lblDC"
        Me.lblDC.Size = New System.Drawing.Size(22, 13)
        Me.lblDC.TabIndex = 31
        Me.lblDC.Text = "DC"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label7)
        Me.GroupBox7.Controls.Add(Me.cmbFL)
        Me.GroupBox7.Location = New System.Drawing.Point(159, 35)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(141, 60)
        Me.GroupBox7.TabIndex = 26
        Me.GroupBox7.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(98, 32)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(37, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "نبشی"
        '
        'cmbFL
        '
        Me.cmbFL.FormattingEnabled = True
        Me.cmbFL.Location = New System.Drawing.Point(23, 29)
        Me.cmbFL.Name = "cmbFL"
        Me.cmbFL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbFL.Size = New System.Drawing.Size(70, 21)
        Me.cmbFL.TabIndex = 12
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txtt3)
        Me.GroupBox6.Controls.Add(Me.lblt4)
        Me.GroupBox6.Controls.Add(Me.NumNSTF)
        Me.GroupBox6.Controls.Add(Me.lblNSTF)
        Me.GroupBox6.Controls.Add(Me.txtt2)
        Me.GroupBox6.Controls.Add(Me.lblL5)
        Me.GroupBox6.Controls.Add(Me.txtL4)
        Me.GroupBox6.Controls.Add(Me.lblL4)
        Me.GroupBox6.Controls.Add(Me.txtL5)
        Me.GroupBox6.Controls.Add(Me.lblt2)
        Me.GroupBox6.Controls.Add(Me.rdoIsTriSTF)
        Me.GroupBox6.Controls.Add(Me.rdoIvertSTF)
        Me.GroupBox6.Enabled = False
        Me.GroupBox6.Location = New System.Drawing.Point(9, 91)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(294, 78)
        Me.GroupBox6.TabIndex = 25
        Me.GroupBox6.TabStop = False
        '
        'txtt3
        '
        Me.txtt3.BackColor = System.Drawing.Color.LightYellow
        Me.txtt3.Location = New System.Drawing.Point(6, 51)
        Me.txtt3.Name = "txtt3"
        Me.txtt3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtt3.Size = New System.Drawing.Size(40, 21)
        Me.txtt3.TabIndex = 37
        '
        'lblt4
        '
        Me.lblt4.AutoSize = True
        Me.lblt4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblt4.Location = New System.Drawing.Point(50, 54)
        Me.lblt4.Name = "lblt4"
        Me.lblt4.Size = New System.Drawing.Size(19, 13)
        Me.lblt4.TabIndex = 36
        Me.lblt4.Text = "t3"
        '
        'NumNSTF
        '
        Me.NumNSTF.Location = New System.Drawing.Point(77, 20)
        Me.NumNSTF.Name = "NumNSTF"
        Me.NumNSTF.Size = New System.Drawing.Size(40, 21)
        Me.NumNSTF.TabIndex = 35
        Me.NumNSTF.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblNSTF
        '
        Me.lblNSTF.AutoSize = True
        Me.lblNSTF.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNSTF.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblNSTF.Location = New System.Drawing.Point(122, 24)
        Me.lblNSTF.Name = "lblNSTF"
        Me.lblNSTF.Size = New System.Drawing.Size(14, 13)
        Me.lblNSTF.TabIndex = 34
        Me.lblNSTF.Text = "N"
        '
        'txtt2
        '
        Me.txtt2.BackColor = System.Drawing.Color.LightYellow
        Me.txtt2.Location = New System.Drawing.Point(76, 51)
        Me.txtt2.Name = "txtt2"
        Me.txtt2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtt2.Size = New System.Drawing.Size(40, 21)
        Me.txtt2.TabIndex = 33
        '
        'lblL5
        '
        Me.lblL5.AutoSize = True
        Me.lblL5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL5.Location = New System.Drawing.Point(193, 54)
        Me.lblL5.Name = "lblL5"
        Me.lblL5.Size = New System.Drawing.Size(20, 13)
        Me.lblL5.TabIndex = 32
        Me.lblL5.Text = "L5"
        '
        'txtL4
        '
        Me.txtL4.BackColor = System.Drawing.Color.LightYellow
        Me.txtL4.Location = New System.Drawing.Point(222, 51)
        Me.txtL4.Name = "txtL4"
        Me.txtL4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtL4.Size = New System.Drawing.Size(40, 21)
        Me.txtL4.TabIndex = 31
        '
        'lblL4
        '
        Me.lblL4.AutoSize = True
        Me.lblL4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL4.Location = New System.Drawing.Point(269, 54)
        Me.lblL4.Name = "lblL4"
        Me.lblL4.Size = New System.Drawing.Size(20, 13)
        Me.lblL4.TabIndex = 30
        Me.lblL4.Text = "L4"
        '
        'txtL5
        '
        Me.txtL5.BackColor = System.Drawing.Color.LightYellow
        Me.txtL5.Location = New System.Drawing.Point(150, 51)
        Me.txtL5.Name = "txtL5"
        Me.txtL5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtL5.Size = New System.Drawing.Size(40, 21)
        Me.txtL5.TabIndex = 29
        '
        'lblt2
        '
        Me.lblt2.AutoSize = True
        Me.lblt2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblt2.Location = New System.Drawing.Point(122, 54)
        Me.lblt2.Name = "lblt2"
        Me.lblt2.Size = New System.Drawing.Size(19, 13)
        Me.lblt2.TabIndex = 28
        Me.lblt2.Text = "t2"
        '
        'rdoIsTriSTF
        '
        Me.rdoIsTriSTF.AutoSize = True
        Me.rdoIsTriSTF.Location = New System.Drawing.Point(137, 20)
        Me.rdoIsTriSTF.Name = "rdoIsTriSTF"
        Me.rdoIsTriSTF.Size = New System.Drawing.Size(76, 17)
        Me.rdoIsTriSTF.TabIndex = 25
        Me.rdoIsTriSTF.Text = "ورق مثلثی"
        Me.rdoIsTriSTF.UseVisualStyleBackColor = True
        '
        'rdoIvertSTF
        '
        Me.rdoIvertSTF.AutoSize = True
        Me.rdoIvertSTF.Checked = True
        Me.rdoIvertSTF.Location = New System.Drawing.Point(219, 20)
        Me.rdoIvertSTF.Name = "rdoIvertSTF"
        Me.rdoIvertSTF.Size = New System.Drawing.Size(66, 17)
        Me.rdoIvertSTF.TabIndex = 24
        Me.rdoIvertSTF.TabStop = True
        Me.rdoIvertSTF.Text = "ورق قائم"
        Me.rdoIvertSTF.UseVisualStyleBackColor = True
        '
        'rdoIsFstf
        '
        Me.rdoIsFstf.AutoSize = True
        Me.rdoIsFstf.Location = New System.Drawing.Point(28, 20)
        Me.rdoIsFstf.Name = "rdoIsFstf"
        Me.rdoIsFstf.Size = New System.Drawing.Size(102, 17)
        Me.rdoIsFstf.TabIndex = 7
        Me.rdoIsFstf.Text = "ورق سخت کننده"
        Me.rdoIsFstf.UseVisualStyleBackColor = True
        '
        'rdoIsFL
        '
        Me.rdoIsFL.AutoSize = True
        Me.rdoIsFL.Checked = True
        Me.rdoIsFL.Location = New System.Drawing.Point(132, 20)
        Me.rdoIsFL.Name = "rdoIsFL"
        Me.rdoIsFL.Size = New System.Drawing.Size(92, 17)
        Me.rdoIsFL.TabIndex = 6
        Me.rdoIsFL.TabStop = True
        Me.rdoIsFL.Text = "نبشی نشیمن"
        Me.rdoIsFL.UseVisualStyleBackColor = True
        '
        'chkHaveFCon
        '
        Me.chkHaveFCon.AutoSize = True
        Me.chkHaveFCon.Checked = True
        Me.chkHaveFCon.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkHaveFCon.Location = New System.Drawing.Point(229, 20)
        Me.chkHaveFCon.Name = "chkHaveFCon"
        Me.chkHaveFCon.Size = New System.Drawing.Size(71, 17)
        Me.chkHaveFCon.TabIndex = 5
        Me.chkHaveFCon.Text = "اتصال دارد"
        Me.chkHaveFCon.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtDB)
        Me.GroupBox4.Controls.Add(Me.lblDB)
        Me.GroupBox4.Controls.Add(Me.txtDA)
        Me.GroupBox4.Controls.Add(Me.lblDA)
        Me.GroupBox4.Controls.Add(Me.txtL2)
        Me.GroupBox4.Controls.Add(Me.lblL2)
        Me.GroupBox4.Controls.Add(Me.txtt1)
        Me.GroupBox4.Controls.Add(Me.lblt1)
        Me.GroupBox4.Controls.Add(Me.txtL1)
        Me.GroupBox4.Controls.Add(Me.lblL1)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.cmbWL)
        Me.GroupBox4.Controls.Add(Me.Num_W_BetaTop)
        Me.GroupBox4.Controls.Add(Me.lblWBetat)
        Me.GroupBox4.Controls.Add(Me.Num_W_BetaBot)
        Me.GroupBox4.Controls.Add(Me.lblWBetab)
        Me.GroupBox4.Controls.Add(Me.ChkIsDoubleW)
        Me.GroupBox4.Controls.Add(Me.rdoIsWPL)
        Me.GroupBox4.Controls.Add(Me.rdoIsWL)
        Me.GroupBox4.Controls.Add(Me.ChkHaveWCon)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 60)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(309, 107)
        Me.GroupBox4.TabIndex = 5
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "اتصال جان"
        '
        'txtDB
        '
        Me.txtDB.BackColor = System.Drawing.Color.LightYellow
        Me.txtDB.Location = New System.Drawing.Point(7, 80)
        Me.txtDB.Name = "txtDB"
        Me.txtDB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDB.Size = New System.Drawing.Size(40, 21)
        Me.txtDB.TabIndex = 51
        '
        'lblDB
        '
        Me.lblDB.AutoSize = True
        Me.lblDB.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDB.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblDB.Location = New System.Drawing.Point(51, 83)
        Me.lblDB.Name = "lblDB"
        Me.lblDB.Size = New System.Drawing.Size(22, 13)
        Me.lblDB.TabIndex = 50
        Me.lblDB.Text = "DB"
        '
        'txtDA
        '
        Me.txtDA.BackColor = System.Drawing.Color.LightYellow
        Me.txtDA.Location = New System.Drawing.Point(73, 80)
        Me.txtDA.Name = "txtDA"
        Me.txtDA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDA.Size = New System.Drawing.Size(40, 21)
        Me.txtDA.TabIndex = 49
        '
        'lblDA
        '
        Me.lblDA.AutoSize = True
        Me.lblDA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDA.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblDA.Location = New System.Drawing.Point(113, 84)
        Me.lblDA.Name = "lblDA"
        Me.lblDA.Size = New System.Drawing.Size(23, 13)
        Me.lblDA.TabIndex = 48
        Me.lblDA.Text = "DA"
        '
        'txtL2
        '
        Me.txtL2.BackColor = System.Drawing.Color.LightYellow
        Me.txtL2.Location = New System.Drawing.Point(6, 50)
        Me.txtL2.Name = "txtL2"
        Me.txtL2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtL2.Size = New System.Drawing.Size(40, 21)
        Me.txtL2.TabIndex = 47
        '
        'lblL2
        '
        Me.lblL2.AutoSize = True
        Me.lblL2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL2.Location = New System.Drawing.Point(53, 53)
        Me.lblL2.Name = "lblL2"
        Me.lblL2.Size = New System.Drawing.Size(20, 13)
        Me.lblL2.TabIndex = 46
        Me.lblL2.Text = "L2"
        '
        'txtt1
        '
        Me.txtt1.BackColor = System.Drawing.Color.LightYellow
        Me.txtt1.Location = New System.Drawing.Point(73, 50)
        Me.txtt1.Name = "txtt1"
        Me.txtt1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtt1.Size = New System.Drawing.Size(40, 21)
        Me.txtt1.TabIndex = 45
        '
        'lblt1
        '
        Me.lblt1.AutoSize = True
        Me.lblt1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblt1.Location = New System.Drawing.Point(117, 53)
        Me.lblt1.Name = "lblt1"
        Me.lblt1.Size = New System.Drawing.Size(19, 13)
        Me.lblt1.TabIndex = 44
        Me.lblt1.Text = "t1"
        '
        'txtL1
        '
        Me.txtL1.BackColor = System.Drawing.Color.LightYellow
        Me.txtL1.Location = New System.Drawing.Point(141, 50)
        Me.txtL1.Name = "txtL1"
        Me.txtL1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtL1.Size = New System.Drawing.Size(40, 21)
        Me.txtL1.TabIndex = 43
        '
        'lblL1
        '
        Me.lblL1.AutoSize = True
        Me.lblL1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL1.Location = New System.Drawing.Point(182, 53)
        Me.lblL1.Name = "lblL1"
        Me.lblL1.Size = New System.Drawing.Size(20, 13)
        Me.lblL1.TabIndex = 42
        Me.lblL1.Text = "L1"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Enabled = False
        Me.Label3.Location = New System.Drawing.Point(272, 53)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 13)
        Me.Label3.TabIndex = 41
        Me.Label3.Text = "نبشی"
        '
        'cmbWL
        '
        Me.cmbWL.Enabled = False
        Me.cmbWL.FormattingEnabled = True
        Me.cmbWL.Location = New System.Drawing.Point(202, 51)
        Me.cmbWL.Name = "cmbWL"
        Me.cmbWL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbWL.Size = New System.Drawing.Size(70, 21)
        Me.cmbWL.TabIndex = 40
        '
        'Num_W_BetaTop
        '
        Me.Num_W_BetaTop.BackColor = System.Drawing.Color.White
        Me.Num_W_BetaTop.Location = New System.Drawing.Point(202, 80)
        Me.Num_W_BetaTop.Name = "Num_W_BetaTop"
        Me.Num_W_BetaTop.ReadOnly = True
        Me.Num_W_BetaTop.Size = New System.Drawing.Size(40, 21)
        Me.Num_W_BetaTop.TabIndex = 39
        Me.Num_W_BetaTop.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'lblWBetat
        '
        Me.lblWBetat.AutoSize = True
        Me.lblWBetat.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWBetat.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblWBetat.Location = New System.Drawing.Point(245, 83)
        Me.lblWBetat.Name = "lblWBetat"
        Me.lblWBetat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWBetat.Size = New System.Drawing.Size(19, 13)
        Me.lblWBetat.TabIndex = 38
        Me.lblWBetat.Text = "βt"
        '
        'Num_W_BetaBot
        '
        Me.Num_W_BetaBot.BackColor = System.Drawing.Color.White
        Me.Num_W_BetaBot.Location = New System.Drawing.Point(141, 80)
        Me.Num_W_BetaBot.Name = "Num_W_BetaBot"
        Me.Num_W_BetaBot.ReadOnly = True
        Me.Num_W_BetaBot.Size = New System.Drawing.Size(40, 21)
        Me.Num_W_BetaBot.TabIndex = 37
        '
        'lblWBetab
        '
        Me.lblWBetab.AutoSize = True
        Me.lblWBetab.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWBetab.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblWBetab.Location = New System.Drawing.Point(182, 84)
        Me.lblWBetab.Name = "lblWBetab"
        Me.lblWBetab.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWBetab.Size = New System.Drawing.Size(21, 13)
        Me.lblWBetab.TabIndex = 36
        Me.lblWBetab.Text = "βb"
        '
        'ChkIsDoubleW
        '
        Me.ChkIsDoubleW.AutoSize = True
        Me.ChkIsDoubleW.BackColor = System.Drawing.Color.Transparent
        Me.ChkIsDoubleW.Checked = True
        Me.ChkIsDoubleW.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkIsDoubleW.Location = New System.Drawing.Point(5, 20)
        Me.ChkIsDoubleW.Name = "ChkIsDoubleW"
        Me.ChkIsDoubleW.Size = New System.Drawing.Size(42, 17)
        Me.ChkIsDoubleW.TabIndex = 20
        Me.ChkIsDoubleW.Text = "زوج"
        Me.ChkIsDoubleW.UseVisualStyleBackColor = False
        '
        'rdoIsWPL
        '
        Me.rdoIsWPL.AutoSize = True
        Me.rdoIsWPL.Checked = True
        Me.rdoIsWPL.Location = New System.Drawing.Point(66, 19)
        Me.rdoIsWPL.Name = "rdoIsWPL"
        Me.rdoIsWPL.Size = New System.Drawing.Size(64, 17)
        Me.rdoIsWPL.TabIndex = 7
        Me.rdoIsWPL.TabStop = True
        Me.rdoIsWPL.Text = "ورق جان"
        Me.rdoIsWPL.UseVisualStyleBackColor = True
        '
        'rdoIsWL
        '
        Me.rdoIsWL.AutoSize = True
        Me.rdoIsWL.Location = New System.Drawing.Point(136, 20)
        Me.rdoIsWL.Name = "rdoIsWL"
        Me.rdoIsWL.Size = New System.Drawing.Size(75, 17)
        Me.rdoIsWL.TabIndex = 6
        Me.rdoIsWL.Text = "نبشی جان"
        Me.rdoIsWL.UseVisualStyleBackColor = True
        '
        'ChkHaveWCon
        '
        Me.ChkHaveWCon.AutoSize = True
        Me.ChkHaveWCon.Checked = True
        Me.ChkHaveWCon.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkHaveWCon.Location = New System.Drawing.Point(229, 20)
        Me.ChkHaveWCon.Name = "ChkHaveWCon"
        Me.ChkHaveWCon.Size = New System.Drawing.Size(71, 17)
        Me.ChkHaveWCon.TabIndex = 5
        Me.ChkHaveWCon.Text = "اتصال دارد"
        Me.ChkHaveWCon.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.BtnCol)
        Me.GroupBox3.Controls.Add(Me.BtnBeam)
        Me.GroupBox3.Controls.Add(Me.txte)
        Me.GroupBox3.Controls.Add(Me.lble)
        Me.GroupBox3.Controls.Add(Me.lblColType)
        Me.GroupBox3.Controls.Add(Me.lblBeamType)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 16)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(309, 45)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "تیر و ستون"
        '
        'BtnCol
        '
        Me.BtnCol.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnCol.ForeColor = System.Drawing.Color.DimGray
        Me.BtnCol.Location = New System.Drawing.Point(73, 15)
        Me.BtnCol.Name = "BtnCol"
        Me.BtnCol.Size = New System.Drawing.Size(75, 23)
        Me.BtnCol.TabIndex = 15
        Me.BtnCol.Text = "IPB300"
        Me.BtnCol.UseVisualStyleBackColor = False
        '
        'BtnBeam
        '
        Me.BtnBeam.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnBeam.ForeColor = System.Drawing.Color.DimGray
        Me.BtnBeam.Location = New System.Drawing.Point(185, 15)
        Me.BtnBeam.Name = "BtnBeam"
        Me.BtnBeam.Size = New System.Drawing.Size(75, 23)
        Me.BtnBeam.TabIndex = 14
        Me.BtnBeam.Text = "IPE400"
        Me.BtnBeam.UseVisualStyleBackColor = False
        '
        'txte
        '
        Me.txte.BackColor = System.Drawing.Color.LightYellow
        Me.txte.Location = New System.Drawing.Point(15, 16)
        Me.txte.Name = "txte"
        Me.txte.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txte.Size = New System.Drawing.Size(40, 21)
        Me.txte.TabIndex = 13
        '
        'lble
        '
        Me.lble.AutoSize = True
        Me.lble.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lble.ForeColor = System.Drawing.Color.SteelBlue
        Me.lble.Location = New System.Drawing.Point(58, 19)
        Me.lble.Name = "lble"
        Me.lble.Size = New System.Drawing.Size(14, 13)
        Me.lble.TabIndex = 12
        Me.lble.Text = "e"
        '
        'lblColType
        '
        Me.lblColType.AutoSize = True
        Me.lblColType.Location = New System.Drawing.Point(150, 19)
        Me.lblColType.Name = "lblColType"
        Me.lblColType.Size = New System.Drawing.Size(34, 13)
        Me.lblColType.TabIndex = 6
        Me.lblColType.Text = "ستون"
        '
        'lblBeamType
        '
        Me.lblBeamType.AutoSize = True
        Me.lblBeamType.Location = New System.Drawing.Point(266, 19)
        Me.lblBeamType.Name = "lblBeamType"
        Me.lblBeamType.Size = New System.Drawing.Size(37, 13)
        Me.lblBeamType.TabIndex = 4
        Me.lblBeamType.Text = "نوع تیر"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.PicDesignIsGood2)
        Me.GroupBox1.Controls.Add(Me.PicDesignIsGood1)
        Me.GroupBox1.Controls.Add(Me.Pic_DblPlate_td)
        Me.GroupBox1.Controls.Add(Me.Pic_DblPlate_DG)
        Me.GroupBox1.Controls.Add(Me.lnkDoublerRatioAvg)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Pic_ContinuetyPlate_DF)
        Me.GroupBox1.Controls.Add(Me.Pic_ContinuetyPlate)
        Me.GroupBox1.Controls.Add(Me.lnkContinutyRatioAvg)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Pic_EndPl_DE)
        Me.GroupBox1.Controls.Add(Me.Pic_EndPl_PlTop)
        Me.GroupBox1.Controls.Add(Me.Pic_EndPl_DD)
        Me.GroupBox1.Controls.Add(Me.Pic_EndPl_Lp)
        Me.GroupBox1.Controls.Add(Me.Pic_EndPl_L7)
        Me.GroupBox1.Controls.Add(Me.Pic_EndPl_PlBot)
        Me.GroupBox1.Controls.Add(Me.Pic_EndPl_L6)
        Me.GroupBox1.Controls.Add(Me.lnkEndPlRatioAvg)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Pic_stf_vert_DC)
        Me.GroupBox1.Controls.Add(Me.Pic_stf_Vert_L3)
        Me.GroupBox1.Controls.Add(Me.Pic_stf_Vert_L5)
        Me.GroupBox1.Controls.Add(Me.Pic_stfVert)
        Me.GroupBox1.Controls.Add(Me.PicF_ang_Dc)
        Me.GroupBox1.Controls.Add(Me.PicF_ang_bend)
        Me.GroupBox1.Controls.Add(Me.lnkFRatioAvg)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.lnkWRatioAvg)
        Me.GroupBox1.Controls.Add(Me.PictureBox2)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.PicW_B_err)
        Me.GroupBox1.Controls.Add(Me.PicW_A_err)
        Me.GroupBox1.Controls.Add(Me.PicW_Pl_err)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(601, 454)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "شکل شماتیک"
        '
        'PicDesignIsGood2
        '
        Me.PicDesignIsGood2.Image = CType(resources.GetObject("PicDesignIsGood2.Image"), System.Drawing.Image)
        Me.PicDesignIsGood2.Location = New System.Drawing.Point(451, 22)
        Me.PicDesignIsGood2.Name = "PicDesignIsGood2"
        Me.PicDesignIsGood2.Size = New System.Drawing.Size(72, 72)
        Me.PicDesignIsGood2.TabIndex = 34
        Me.PicDesignIsGood2.TabStop = False
        Me.PicDesignIsGood2.Visible = False
        '
        'PicDesignIsGood1
        '
        Me.PicDesignIsGood1.Image = CType(resources.GetObject("PicDesignIsGood1.Image"), System.Drawing.Image)
        Me.PicDesignIsGood1.Location = New System.Drawing.Point(522, 20)
        Me.PicDesignIsGood1.Name = "PicDesignIsGood1"
        Me.PicDesignIsGood1.Size = New System.Drawing.Size(72, 72)
        Me.PicDesignIsGood1.TabIndex = 33
        Me.PicDesignIsGood1.TabStop = False
        Me.PicDesignIsGood1.Visible = False
        '
        'Pic_DblPlate_td
        '
        Me.Pic_DblPlate_td.BackColor = System.Drawing.Color.Gainsboro
        Me.Pic_DblPlate_td.Image = CType(resources.GetObject("Pic_DblPlate_td.Image"), System.Drawing.Image)
        Me.Pic_DblPlate_td.Location = New System.Drawing.Point(294, 326)
        Me.Pic_DblPlate_td.Name = "Pic_DblPlate_td"
        Me.Pic_DblPlate_td.Size = New System.Drawing.Size(15, 15)
        Me.Pic_DblPlate_td.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic_DblPlate_td.TabIndex = 32
        Me.Pic_DblPlate_td.TabStop = False
        Me.Pic_DblPlate_td.Visible = False
        '
        'Pic_DblPlate_DG
        '
        Me.Pic_DblPlate_DG.BackColor = System.Drawing.Color.RoyalBlue
        Me.Pic_DblPlate_DG.Image = CType(resources.GetObject("Pic_DblPlate_DG.Image"), System.Drawing.Image)
        Me.Pic_DblPlate_DG.Location = New System.Drawing.Point(327, 209)
        Me.Pic_DblPlate_DG.Name = "Pic_DblPlate_DG"
        Me.Pic_DblPlate_DG.Size = New System.Drawing.Size(15, 15)
        Me.Pic_DblPlate_DG.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic_DblPlate_DG.TabIndex = 31
        Me.Pic_DblPlate_DG.TabStop = False
        Me.Pic_DblPlate_DG.Visible = False
        '
        'lnkDoublerRatioAvg
        '
        Me.lnkDoublerRatioAvg.AutoSize = True
        Me.lnkDoublerRatioAvg.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Bold)
        Me.lnkDoublerRatioAvg.Location = New System.Drawing.Point(550, 98)
        Me.lnkDoublerRatioAvg.Name = "lnkDoublerRatioAvg"
        Me.lnkDoublerRatioAvg.Size = New System.Drawing.Size(26, 12)
        Me.lnkDoublerRatioAvg.TabIndex = 30
        Me.lnkDoublerRatioAvg.TabStop = True
        Me.lnkDoublerRatioAvg.Text = "100"
        Me.lnkDoublerRatioAvg.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 7.75!)
        Me.Label13.Location = New System.Drawing.Point(460, 97)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(88, 13)
        Me.Label13.TabIndex = 29
        Me.Label13.Text = "تنش ورق مضاعف"
        Me.Label13.Visible = False
        '
        'Pic_ContinuetyPlate_DF
        '
        Me.Pic_ContinuetyPlate_DF.BackColor = System.Drawing.Color.Gainsboro
        Me.Pic_ContinuetyPlate_DF.Image = My.Resources.Resources._116
        Me.Pic_ContinuetyPlate_DF.Location = New System.Drawing.Point(361, 147)
        Me.Pic_ContinuetyPlate_DF.Name = "Pic_ContinuetyPlate_DF"
        Me.Pic_ContinuetyPlate_DF.Size = New System.Drawing.Size(15, 15)
        Me.Pic_ContinuetyPlate_DF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic_ContinuetyPlate_DF.TabIndex = 28
        Me.Pic_ContinuetyPlate_DF.TabStop = False
        Me.Pic_ContinuetyPlate_DF.Visible = False
        '
        'Pic_ContinuetyPlate
        '
        Me.Pic_ContinuetyPlate.BackColor = System.Drawing.Color.Gainsboro
        Me.Pic_ContinuetyPlate.Image = My.Resources.Resources._116
        Me.Pic_ContinuetyPlate.Location = New System.Drawing.Point(333, 290)
        Me.Pic_ContinuetyPlate.Name = "Pic_ContinuetyPlate"
        Me.Pic_ContinuetyPlate.Size = New System.Drawing.Size(15, 15)
        Me.Pic_ContinuetyPlate.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic_ContinuetyPlate.TabIndex = 27
        Me.Pic_ContinuetyPlate.TabStop = False
        Me.Pic_ContinuetyPlate.Visible = False
        '
        'lnkContinutyRatioAvg
        '
        Me.lnkContinutyRatioAvg.AutoSize = True
        Me.lnkContinutyRatioAvg.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Bold)
        Me.lnkContinutyRatioAvg.Location = New System.Drawing.Point(550, 79)
        Me.lnkContinutyRatioAvg.Name = "lnkContinutyRatioAvg"
        Me.lnkContinutyRatioAvg.Size = New System.Drawing.Size(26, 12)
        Me.lnkContinutyRatioAvg.TabIndex = 26
        Me.lnkContinutyRatioAvg.TabStop = True
        Me.lnkContinutyRatioAvg.Text = "100"
        Me.lnkContinutyRatioAvg.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 7.75!)
        Me.Label12.Location = New System.Drawing.Point(451, 78)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(97, 13)
        Me.Label12.TabIndex = 25
        Me.Label12.Text = "تنش ورق پیوستگی"
        Me.Label12.Visible = False
        '
        'Pic_EndPl_DE
        '
        Me.Pic_EndPl_DE.BackColor = System.Drawing.Color.Transparent
        Me.Pic_EndPl_DE.Image = My.Resources.Resources._116
        Me.Pic_EndPl_DE.Location = New System.Drawing.Point(459, 152)
        Me.Pic_EndPl_DE.Name = "Pic_EndPl_DE"
        Me.Pic_EndPl_DE.Size = New System.Drawing.Size(15, 15)
        Me.Pic_EndPl_DE.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic_EndPl_DE.TabIndex = 24
        Me.Pic_EndPl_DE.TabStop = False
        Me.Pic_EndPl_DE.Visible = False
        '
        'Pic_EndPl_PlTop
        '
        Me.Pic_EndPl_PlTop.BackColor = System.Drawing.Color.Transparent
        Me.Pic_EndPl_PlTop.Image = My.Resources.Resources._116
        Me.Pic_EndPl_PlTop.Location = New System.Drawing.Point(523, 152)
        Me.Pic_EndPl_PlTop.Name = "Pic_EndPl_PlTop"
        Me.Pic_EndPl_PlTop.Size = New System.Drawing.Size(15, 15)
        Me.Pic_EndPl_PlTop.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic_EndPl_PlTop.TabIndex = 23
        Me.Pic_EndPl_PlTop.TabStop = False
        Me.Pic_EndPl_PlTop.Visible = False
        '
        'Pic_EndPl_DD
        '
        Me.Pic_EndPl_DD.BackColor = System.Drawing.Color.Transparent
        Me.Pic_EndPl_DD.Image = My.Resources.Resources._116
        Me.Pic_EndPl_DD.Location = New System.Drawing.Point(567, 159)
        Me.Pic_EndPl_DD.Name = "Pic_EndPl_DD"
        Me.Pic_EndPl_DD.Size = New System.Drawing.Size(15, 15)
        Me.Pic_EndPl_DD.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic_EndPl_DD.TabIndex = 22
        Me.Pic_EndPl_DD.TabStop = False
        Me.Pic_EndPl_DD.Visible = False
        '
        'Pic_EndPl_Lp
        '
        Me.Pic_EndPl_Lp.BackColor = System.Drawing.Color.Transparent
        Me.Pic_EndPl_Lp.Image = My.Resources.Resources._116
        Me.Pic_EndPl_Lp.Location = New System.Drawing.Point(422, 87)
        Me.Pic_EndPl_Lp.Name = "Pic_EndPl_Lp"
        Me.Pic_EndPl_Lp.Size = New System.Drawing.Size(15, 15)
        Me.Pic_EndPl_Lp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic_EndPl_Lp.TabIndex = 21
        Me.Pic_EndPl_Lp.TabStop = False
        Me.Pic_EndPl_Lp.Visible = False
        '
        'Pic_EndPl_L7
        '
        Me.Pic_EndPl_L7.BackColor = System.Drawing.Color.Gainsboro
        Me.Pic_EndPl_L7.Image = My.Resources.Resources._116
        Me.Pic_EndPl_L7.Location = New System.Drawing.Point(182, 108)
        Me.Pic_EndPl_L7.Name = "Pic_EndPl_L7"
        Me.Pic_EndPl_L7.Size = New System.Drawing.Size(15, 15)
        Me.Pic_EndPl_L7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic_EndPl_L7.TabIndex = 20
        Me.Pic_EndPl_L7.TabStop = False
        Me.Pic_EndPl_L7.Visible = False
        '
        'Pic_EndPl_PlBot
        '
        Me.Pic_EndPl_PlBot.BackColor = System.Drawing.Color.Transparent
        Me.Pic_EndPl_PlBot.Image = My.Resources.Resources._116
        Me.Pic_EndPl_PlBot.Location = New System.Drawing.Point(522, 291)
        Me.Pic_EndPl_PlBot.Name = "Pic_EndPl_PlBot"
        Me.Pic_EndPl_PlBot.Size = New System.Drawing.Size(15, 15)
        Me.Pic_EndPl_PlBot.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic_EndPl_PlBot.TabIndex = 19
        Me.Pic_EndPl_PlBot.TabStop = False
        Me.Pic_EndPl_PlBot.Visible = False
        '
        'Pic_EndPl_L6
        '
        Me.Pic_EndPl_L6.BackColor = System.Drawing.Color.Transparent
        Me.Pic_EndPl_L6.Image = My.Resources.Resources._116
        Me.Pic_EndPl_L6.Location = New System.Drawing.Point(475, 118)
        Me.Pic_EndPl_L6.Name = "Pic_EndPl_L6"
        Me.Pic_EndPl_L6.Size = New System.Drawing.Size(15, 15)
        Me.Pic_EndPl_L6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic_EndPl_L6.TabIndex = 18
        Me.Pic_EndPl_L6.TabStop = False
        Me.Pic_EndPl_L6.Visible = False
        '
        'lnkEndPlRatioAvg
        '
        Me.lnkEndPlRatioAvg.AutoSize = True
        Me.lnkEndPlRatioAvg.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Bold)
        Me.lnkEndPlRatioAvg.Location = New System.Drawing.Point(550, 60)
        Me.lnkEndPlRatioAvg.Name = "lnkEndPlRatioAvg"
        Me.lnkEndPlRatioAvg.Size = New System.Drawing.Size(26, 12)
        Me.lnkEndPlRatioAvg.TabIndex = 17
        Me.lnkEndPlRatioAvg.TabStop = True
        Me.lnkEndPlRatioAvg.Text = "100"
        Me.lnkEndPlRatioAvg.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 7.75!)
        Me.Label11.Location = New System.Drawing.Point(462, 60)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(86, 13)
        Me.Label11.TabIndex = 16
        Me.Label11.Text = "تنش ورق انتهائی"
        Me.Label11.Visible = False
        '
        'Pic_stf_vert_DC
        '
        Me.Pic_stf_vert_DC.BackColor = System.Drawing.Color.Gainsboro
        Me.Pic_stf_vert_DC.Image = My.Resources.Resources._116
        Me.Pic_stf_vert_DC.Location = New System.Drawing.Point(203, 345)
        Me.Pic_stf_vert_DC.Name = "Pic_stf_vert_DC"
        Me.Pic_stf_vert_DC.Size = New System.Drawing.Size(15, 15)
        Me.Pic_stf_vert_DC.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic_stf_vert_DC.TabIndex = 15
        Me.Pic_stf_vert_DC.TabStop = False
        Me.Pic_stf_vert_DC.Visible = False
        '
        'Pic_stf_Vert_L3
        '
        Me.Pic_stf_Vert_L3.BackColor = System.Drawing.Color.Gainsboro
        Me.Pic_stf_Vert_L3.Image = My.Resources.Resources._116
        Me.Pic_stf_Vert_L3.Location = New System.Drawing.Point(114, 413)
        Me.Pic_stf_Vert_L3.Name = "Pic_stf_Vert_L3"
        Me.Pic_stf_Vert_L3.Size = New System.Drawing.Size(15, 15)
        Me.Pic_stf_Vert_L3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic_stf_Vert_L3.TabIndex = 14
        Me.Pic_stf_Vert_L3.TabStop = False
        Me.Pic_stf_Vert_L3.Visible = False
        '
        'Pic_stf_Vert_L5
        '
        Me.Pic_stf_Vert_L5.BackColor = System.Drawing.Color.Transparent
        Me.Pic_stf_Vert_L5.Image = My.Resources.Resources._116
        Me.Pic_stf_Vert_L5.Location = New System.Drawing.Point(440, 415)
        Me.Pic_stf_Vert_L5.Name = "Pic_stf_Vert_L5"
        Me.Pic_stf_Vert_L5.Size = New System.Drawing.Size(15, 15)
        Me.Pic_stf_Vert_L5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic_stf_Vert_L5.TabIndex = 13
        Me.Pic_stf_Vert_L5.TabStop = False
        Me.Pic_stf_Vert_L5.Visible = False
        '
        'Pic_stfVert
        '
        Me.Pic_stfVert.BackColor = System.Drawing.Color.DodgerBlue
        Me.Pic_stfVert.Image = My.Resources.Resources._116
        Me.Pic_stfVert.Location = New System.Drawing.Point(411, 311)
        Me.Pic_stfVert.Name = "Pic_stfVert"
        Me.Pic_stfVert.Size = New System.Drawing.Size(25, 25)
        Me.Pic_stfVert.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic_stfVert.TabIndex = 12
        Me.Pic_stfVert.TabStop = False
        Me.Pic_stfVert.Visible = False
        '
        'PicF_ang_Dc
        '
        Me.PicF_ang_Dc.BackColor = System.Drawing.Color.Gainsboro
        Me.PicF_ang_Dc.Image = My.Resources.Resources._116
        Me.PicF_ang_Dc.Location = New System.Drawing.Point(203, 380)
        Me.PicF_ang_Dc.Name = "PicF_ang_Dc"
        Me.PicF_ang_Dc.Size = New System.Drawing.Size(15, 15)
        Me.PicF_ang_Dc.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicF_ang_Dc.TabIndex = 11
        Me.PicF_ang_Dc.TabStop = False
        Me.PicF_ang_Dc.Visible = False
        '
        'PicF_ang_bend
        '
        Me.PicF_ang_bend.BackColor = System.Drawing.Color.DodgerBlue
        Me.PicF_ang_bend.Image = My.Resources.Resources._116
        Me.PicF_ang_bend.Location = New System.Drawing.Point(110, 362)
        Me.PicF_ang_bend.Name = "PicF_ang_bend"
        Me.PicF_ang_bend.Size = New System.Drawing.Size(25, 25)
        Me.PicF_ang_bend.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicF_ang_bend.TabIndex = 10
        Me.PicF_ang_bend.TabStop = False
        Me.PicF_ang_bend.Visible = False
        '
        'lnkFRatioAvg
        '
        Me.lnkFRatioAvg.AutoSize = True
        Me.lnkFRatioAvg.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Bold)
        Me.lnkFRatioAvg.Location = New System.Drawing.Point(550, 41)
        Me.lnkFRatioAvg.Name = "lnkFRatioAvg"
        Me.lnkFRatioAvg.Size = New System.Drawing.Size(26, 12)
        Me.lnkFRatioAvg.TabIndex = 9
        Me.lnkFRatioAvg.TabStop = True
        Me.lnkFRatioAvg.Text = "100"
        Me.lnkFRatioAvg.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 7.75!)
        Me.Label9.Location = New System.Drawing.Point(476, 41)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(72, 13)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "تنش اتصال بال"
        Me.Label9.Visible = False
        '
        'lnkWRatioAvg
        '
        Me.lnkWRatioAvg.AutoSize = True
        Me.lnkWRatioAvg.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Bold)
        Me.lnkWRatioAvg.Location = New System.Drawing.Point(550, 22)
        Me.lnkWRatioAvg.Name = "lnkWRatioAvg"
        Me.lnkWRatioAvg.Size = New System.Drawing.Size(26, 12)
        Me.lnkWRatioAvg.TabIndex = 7
        Me.lnkWRatioAvg.TabStop = True
        Me.lnkWRatioAvg.Text = "100"
        Me.lnkWRatioAvg.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.Contour_5
        Me.PictureBox2.Location = New System.Drawing.Point(481, 419)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(114, 29)
        Me.PictureBox2.TabIndex = 6
        Me.PictureBox2.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 7.75!)
        Me.Label5.Location = New System.Drawing.Point(472, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "تنش اتصال جان"
        Me.Label5.Visible = False
        '
        'PicW_B_err
        '
        Me.PicW_B_err.BackColor = System.Drawing.Color.Gainsboro
        Me.PicW_B_err.Image = My.Resources.Resources._116
        Me.PicW_B_err.Location = New System.Drawing.Point(213, 170)
        Me.PicW_B_err.Name = "PicW_B_err"
        Me.PicW_B_err.Size = New System.Drawing.Size(15, 15)
        Me.PicW_B_err.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicW_B_err.TabIndex = 3
        Me.PicW_B_err.TabStop = False
        Me.PicW_B_err.Visible = False
        '
        'PicW_A_err
        '
        Me.PicW_A_err.BackColor = System.Drawing.Color.Gainsboro
        Me.PicW_A_err.Image = My.Resources.Resources._116
        Me.PicW_A_err.Location = New System.Drawing.Point(445, 183)
        Me.PicW_A_err.Name = "PicW_A_err"
        Me.PicW_A_err.Size = New System.Drawing.Size(15, 15)
        Me.PicW_A_err.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicW_A_err.TabIndex = 2
        Me.PicW_A_err.TabStop = False
        Me.PicW_A_err.Visible = False
        '
        'PicW_Pl_err
        '
        Me.PicW_Pl_err.BackColor = System.Drawing.Color.DodgerBlue
        Me.PicW_Pl_err.Image = My.Resources.Resources._116
        Me.PicW_Pl_err.Location = New System.Drawing.Point(410, 218)
        Me.PicW_Pl_err.Name = "PicW_Pl_err"
        Me.PicW_Pl_err.Size = New System.Drawing.Size(25, 25)
        Me.PicW_Pl_err.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicW_Pl_err.TabIndex = 1
        Me.PicW_Pl_err.TabStop = False
        Me.PicW_Pl_err.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources._10_1
        Me.PictureBox1.Location = New System.Drawing.Point(6, 20)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(588, 429)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.ProgressBar1)
        Me.TabPage2.Controls.Add(Me.Button2)
        Me.TabPage2.Controls.Add(Me.Button4)
        Me.TabPage2.Controls.Add(Me.PicDXF)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(940, 552)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "گزارش و نقشه"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(385, 265)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(170, 23)
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.ProgressBar1.TabIndex = 32
        Me.ProgressBar1.Visible = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Transparent
        Me.Button2.BackgroundImage = CType(resources.GetObject("Button2.BackgroundImage"), System.Drawing.Image)
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.Location = New System.Drawing.Point(735, 486)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(65, 60)
        Me.Button2.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.Button2, "گزارش طراحی")
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Transparent
        Me.Button4.BackgroundImage = CType(resources.GetObject("Button4.BackgroundImage"), System.Drawing.Image)
        Me.Button4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button4.Location = New System.Drawing.Point(806, 486)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(64, 60)
        Me.Button4.TabIndex = 30
        Me.ToolTip1.SetToolTip(Me.Button4, "ذخیره نقشه")
        Me.Button4.UseVisualStyleBackColor = False
        '
        'PicDXF
        '
        Me.PicDXF.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.PicDXF.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PicDXF.Location = New System.Drawing.Point(3, 6)
        Me.PicDXF.Name = "PicDXF"
        Me.PicDXF.Size = New System.Drawing.Size(931, 540)
        Me.PicDXF.TabIndex = 31
        Me.PicDXF.TabStop = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 100
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.بToolStripMenuItem, Me.یToolStripMenuItem, Me.راهنماToolStripMenuItem1, Me.دربارهToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(955, 24)
        Me.MenuStrip1.TabIndex = 29
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'بToolStripMenuItem
        '
        Me.بToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.تحلیلخطاهاToolStripMenuItem})
        Me.بToolStripMenuItem.Name = "بToolStripMenuItem"
        Me.بToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.بToolStripMenuItem.Text = "تحلیل"
        '
        'تحلیلخطاهاToolStripMenuItem
        '
        Me.تحلیلخطاهاToolStripMenuItem.Name = "تحلیلخطاهاToolStripMenuItem"
        Me.تحلیلخطاهاToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.تحلیلخطاهاToolStripMenuItem.Text = "تحلیل خطاها"
        '
        'یToolStripMenuItem
        '
        Me.یToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.نمایشگزارشToolStripMenuItem, Me.ذخیرهنقشهToolStripMenuItem})
        Me.یToolStripMenuItem.Name = "یToolStripMenuItem"
        Me.یToolStripMenuItem.Size = New System.Drawing.Size(88, 20)
        Me.یToolStripMenuItem.Text = "گزارش و نقشه"
        '
        'نمایشگزارشToolStripMenuItem
        '
        Me.نمایشگزارشToolStripMenuItem.Name = "نمایشگزارشToolStripMenuItem"
        Me.نمایشگزارشToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.نمایشگزارشToolStripMenuItem.Text = "نمایش گزارش"
        '
        'ذخیرهنقشهToolStripMenuItem
        '
        Me.ذخیرهنقشهToolStripMenuItem.Name = "ذخیرهنقشهToolStripMenuItem"
        Me.ذخیرهنقشهToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.ذخیرهنقشهToolStripMenuItem.Text = "ذخیره نقشه"
        '
        'راهنماToolStripMenuItem1
        '
        Me.راهنماToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.یادداشتهایفنیToolStripMenuItem1, Me.راهنماینرمافزارToolStripMenuItem1, Me.وبسایتنرمافزارToolStripMenuItem})
        Me.راهنماToolStripMenuItem1.Name = "راهنماToolStripMenuItem1"
        Me.راهنماToolStripMenuItem1.Size = New System.Drawing.Size(48, 20)
        Me.راهنماToolStripMenuItem1.Text = "راهنما"
        '
        'یادداشتهایفنیToolStripMenuItem1
        '
        Me.یادداشتهایفنیToolStripMenuItem1.Name = "یادداشتهایفنیToolStripMenuItem1"
        Me.یادداشتهایفنیToolStripMenuItem1.Size = New System.Drawing.Size(164, 22)
        Me.یادداشتهایفنیToolStripMenuItem1.Text = "یادداشت های فنی"
        '
        'راهنماینرمافزارToolStripMenuItem1
        '
        Me.راهنماینرمافزارToolStripMenuItem1.Name = "راهنماینرمافزارToolStripMenuItem1"
        Me.راهنماینرمافزارToolStripMenuItem1.Size = New System.Drawing.Size(164, 22)
        Me.راهنماینرمافزارToolStripMenuItem1.Text = "راهنمای نرم افزار"
        '
        'وبسایتنرمافزارToolStripMenuItem
        '
        Me.وبسایتنرمافزارToolStripMenuItem.Name = "وبسایتنرمافزارToolStripMenuItem"
        Me.وبسایتنرمافزارToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.وبسایتنرمافزارToolStripMenuItem.Text = "وب سایت نرم افزار"
        '
        'دربارهToolStripMenuItem1
        '
        Me.دربارهToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.دربارهنرمافزارToolStripMenuItem1})
        Me.دربارهToolStripMenuItem1.Name = "دربارهToolStripMenuItem1"
        Me.دربارهToolStripMenuItem1.Size = New System.Drawing.Size(47, 20)
        Me.دربارهToolStripMenuItem1.Text = "درباره"
        '
        'دربارهنرمافزارToolStripMenuItem1
        '
        Me.دربارهنرمافزارToolStripMenuItem1.Name = "دربارهنرمافزارToolStripMenuItem1"
        Me.دربارهنرمافزارToolStripMenuItem1.Size = New System.Drawing.Size(144, 22)
        Me.دربارهنرمافزارToolStripMenuItem1.Text = "درباره نرم افزار"
        '
        'راهنماToolStripMenuItem
        '
        Me.راهنماToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.یادداشتهایفنیToolStripMenuItem, Me.راهنماینرمافزارToolStripMenuItem})
        Me.راهنماToolStripMenuItem.Name = "راهنماToolStripMenuItem"
        Me.راهنماToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.راهنماToolStripMenuItem.Text = "راهنما"
        '
        'یادداشتهایفنیToolStripMenuItem
        '
        Me.یادداشتهایفنیToolStripMenuItem.Name = "یادداشتهایفنیToolStripMenuItem"
        Me.یادداشتهایفنیToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.یادداشتهایفنیToolStripMenuItem.Text = "یادداشت های فنی"
        '
        'راهنماینرمافزارToolStripMenuItem
        '
        Me.راهنماینرمافزارToolStripMenuItem.Name = "راهنماینرمافزارToolStripMenuItem"
        Me.راهنماینرمافزارToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.راهنماینرمافزارToolStripMenuItem.Text = "راهنمای نرم افزار"
        '
        'دربارهToolStripMenuItem
        '
        Me.دربارهToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.دربارهنرمافزارToolStripMenuItem})
        Me.دربارهToolStripMenuItem.Name = "دربارهToolStripMenuItem"
        Me.دربارهToolStripMenuItem.Size = New System.Drawing.Size(47, 20)
        Me.دربارهToolStripMenuItem.Text = "درباره"
        '
        'دربارهنرمافزارToolStripMenuItem
        '
        Me.دربارهنرمافزارToolStripMenuItem.Name = "دربارهنرمافزارToolStripMenuItem"
        Me.دربارهنرمافزارToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.دربارهنرمافزارToolStripMenuItem.Text = "درباره نرم افزار"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.White
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel4, Me.ToolStripStatusLabel5})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 608)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(955, 22)
        Me.StatusStrip1.TabIndex = 30
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ToolStripStatusLabel1.ForeColor = System.Drawing.Color.White
        Me.ToolStripStatusLabel1.IsLink = True
        Me.ToolStripStatusLabel1.LinkColor = System.Drawing.Color.White
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(113, 17)
        Me.ToolStripStatusLabel1.Text = "تنش در اعضای اتصال"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.ForeColor = System.Drawing.Color.White
        Me.ToolStripStatusLabel2.IsLink = True
        Me.ToolStripStatusLabel2.LinkColor = System.Drawing.Color.White
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(120, 17)
        Me.ToolStripStatusLabel2.Text = "ToolStripStatusLabel2"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.ForeColor = System.Drawing.Color.White
        Me.ToolStripStatusLabel3.IsLink = True
        Me.ToolStripStatusLabel3.LinkColor = System.Drawing.Color.White
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(120, 17)
        Me.ToolStripStatusLabel3.Text = "ToolStripStatusLabel3"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.ForeColor = System.Drawing.Color.White
        Me.ToolStripStatusLabel4.IsLink = True
        Me.ToolStripStatusLabel4.LinkColor = System.Drawing.Color.White
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(120, 17)
        Me.ToolStripStatusLabel4.Text = "ToolStripStatusLabel4"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.ForeColor = System.Drawing.Color.White
        Me.ToolStripStatusLabel5.IsLink = True
        Me.ToolStripStatusLabel5.LinkColor = System.Drawing.Color.White
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(120, 17)
        Me.ToolStripStatusLabel5.Text = "ToolStripStatusLabel5"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Red
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(480, 20)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(115, 19)
        Me.Label14.TabIndex = 35
        Me.Label14.Text = "نسخه آزمایشی"
        Me.Label14.Visible = False
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(955, 630)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.Text = "      DCON v. 3.0.0 "
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        CType(Me.Num_F_BetaTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.NumNSTF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.Num_W_BetaTop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Num_W_BetaBot, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PicDesignIsGood2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicDesignIsGood1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_DblPlate_td, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_DblPlate_DG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_ContinuetyPlate_DF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_ContinuetyPlate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_EndPl_DE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_EndPl_PlTop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_EndPl_DD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_EndPl_Lp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_EndPl_L7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_EndPl_PlBot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_EndPl_L6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_stf_vert_DC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_stf_Vert_L3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_stf_Vert_L5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_stfVert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicF_ang_Dc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicF_ang_bend, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicW_B_err, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicW_A_err, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicW_Pl_err, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.PicDXF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
