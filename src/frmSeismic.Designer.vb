Namespace ConnectionDesign
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSeismic
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSeismic))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkIsMidle = New System.Windows.Forms.CheckBox()
        Me.txtVg = New System.Windows.Forms.TextBox()
        Me.lblVg = New System.Windows.Forms.Label()
        Me.cmbAlpha = New System.Windows.Forms.ComboBox()
        Me.txtVcol = New System.Windows.Forms.TextBox()
        Me.lblVcol = New System.Windows.Forms.Label()
        Me.txtLn = New System.Windows.Forms.TextBox()
        Me.lblLn = New System.Windows.Forms.Label()
        Me.txtW = New System.Windows.Forms.TextBox()
        Me.lblW = New System.Windows.Forms.Label()
        Me.lblBeamType = New System.Windows.Forms.Label()
        Me.lblL1 = New System.Windows.Forms.Label()
        Me.BtnBeam = New System.Windows.Forms.Button()
        Me.chkDoubleBeam = New System.Windows.Forms.CheckBox()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCancle = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PicHide_1 = New System.Windows.Forms.PictureBox()
        Me.PicHide_2 = New System.Windows.Forms.PictureBox()
        Me.picHide3 = New System.Windows.Forms.PictureBox()
        Me.PicHide4 = New System.Windows.Forms.PictureBox()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicHide_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicHide_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHide3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicHide4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkIsMidle)
        Me.GroupBox2.Controls.Add(Me.txtVg)
        Me.GroupBox2.Controls.Add(Me.lblVg)
        Me.GroupBox2.Controls.Add(Me.cmbAlpha)
        Me.GroupBox2.Controls.Add(Me.txtVcol)
        Me.GroupBox2.Controls.Add(Me.lblVcol)
        Me.GroupBox2.Controls.Add(Me.txtLn)
        Me.GroupBox2.Controls.Add(Me.lblLn)
        Me.GroupBox2.Controls.Add(Me.txtW)
        Me.GroupBox2.Controls.Add(Me.lblW)
        Me.GroupBox2.Controls.Add(Me.lblBeamType)
        Me.GroupBox2.Controls.Add(Me.lblL1)
        Me.GroupBox2.Controls.Add(Me.BtnBeam)
        Me.GroupBox2.Controls.Add(Me.chkDoubleBeam)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(139, 244)
        Me.GroupBox2.TabIndex = 56
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "تنظیمات (kN-mm)"
        '
        'chkIsMidle
        '
        Me.chkIsMidle.AutoSize = True
        Me.chkIsMidle.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.chkIsMidle.Location = New System.Drawing.Point(8, 43)
        Me.chkIsMidle.Name = "chkIsMidle"
        Me.chkIsMidle.Size = New System.Drawing.Size(120, 17)
        Me.chkIsMidle.TabIndex = 69
        Me.chkIsMidle.Text = "قاب خمشی متوسط"
        Me.chkIsMidle.UseVisualStyleBackColor = True
        '
        'txtVg
        '
        Me.txtVg.BackColor = System.Drawing.Color.LightYellow
        Me.txtVg.Location = New System.Drawing.Point(6, 181)
        Me.txtVg.Name = "txtVg"
        Me.txtVg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtVg.Size = New System.Drawing.Size(80, 21)
        Me.txtVg.TabIndex = 68
        '
        'lblVg
        '
        Me.lblVg.AutoSize = True
        Me.lblVg.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVg.Location = New System.Drawing.Point(109, 189)
        Me.lblVg.Name = "lblVg"
        Me.lblVg.Size = New System.Drawing.Size(21, 13)
        Me.lblVg.TabIndex = 67
        Me.lblVg.Text = "Vg"
        '
        'cmbAlpha
        '
        Me.cmbAlpha.FormattingEnabled = True
        Me.cmbAlpha.Items.AddRange(New Object() {"1.0", "0.95", "0.85", "0.75", "0.65", "0.55", "0.50"})
        Me.cmbAlpha.Location = New System.Drawing.Point(8, 97)
        Me.cmbAlpha.Name = "cmbAlpha"
        Me.cmbAlpha.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbAlpha.Size = New System.Drawing.Size(78, 21)
        Me.cmbAlpha.TabIndex = 66
        Me.cmbAlpha.Text = "0.75"
        '
        'txtVcol
        '
        Me.txtVcol.BackColor = System.Drawing.Color.LightYellow
        Me.txtVcol.Location = New System.Drawing.Point(6, 208)
        Me.txtVcol.Name = "txtVcol"
        Me.txtVcol.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtVcol.Size = New System.Drawing.Size(80, 21)
        Me.txtVcol.TabIndex = 65
        '
        'lblVcol
        '
        Me.lblVcol.AutoSize = True
        Me.lblVcol.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVcol.Location = New System.Drawing.Point(100, 217)
        Me.lblVcol.Name = "lblVcol"
        Me.lblVcol.Size = New System.Drawing.Size(30, 13)
        Me.lblVcol.TabIndex = 64
        Me.lblVcol.Text = "Vcol"
        '
        'txtLn
        '
        Me.txtLn.BackColor = System.Drawing.Color.LightYellow
        Me.txtLn.Location = New System.Drawing.Point(6, 127)
        Me.txtLn.Name = "txtLn"
        Me.txtLn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLn.Size = New System.Drawing.Size(80, 21)
        Me.txtLn.TabIndex = 63
        '
        'lblLn
        '
        Me.lblLn.AutoSize = True
        Me.lblLn.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLn.Location = New System.Drawing.Point(110, 135)
        Me.lblLn.Name = "lblLn"
        Me.lblLn.Size = New System.Drawing.Size(20, 13)
        Me.lblLn.TabIndex = 62
        Me.lblLn.Text = "Ln"
        '
        'txtW
        '
        Me.txtW.BackColor = System.Drawing.Color.LightYellow
        Me.txtW.Location = New System.Drawing.Point(6, 154)
        Me.txtW.Name = "txtW"
        Me.txtW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtW.Size = New System.Drawing.Size(80, 21)
        Me.txtW.TabIndex = 61
        '
        'lblW
        '
        Me.lblW.AutoSize = True
        Me.lblW.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblW.Location = New System.Drawing.Point(112, 163)
        Me.lblW.Name = "lblW"
        Me.lblW.Size = New System.Drawing.Size(18, 13)
        Me.lblW.TabIndex = 60
        Me.lblW.Text = "W"
        '
        'lblBeamType
        '
        Me.lblBeamType.AutoSize = True
        Me.lblBeamType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBeamType.Location = New System.Drawing.Point(93, 72)
        Me.lblBeamType.Name = "lblBeamType"
        Me.lblBeamType.Size = New System.Drawing.Size(37, 13)
        Me.lblBeamType.TabIndex = 55
        Me.lblBeamType.Text = "نوع تیر"
        '
        'lblL1
        '
        Me.lblL1.AutoSize = True
        Me.lblL1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblL1.Location = New System.Drawing.Point(88, 100)
        Me.lblL1.Name = "lblL1"
        Me.lblL1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblL1.Size = New System.Drawing.Size(46, 13)
        Me.lblL1.TabIndex = 58
        Me.lblL1.Text = "𝛼H(L1)"
        '
        'BtnBeam
        '
        Me.BtnBeam.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnBeam.ForeColor = System.Drawing.Color.DimGray
        Me.BtnBeam.Location = New System.Drawing.Point(8, 67)
        Me.BtnBeam.Name = "BtnBeam"
        Me.BtnBeam.Size = New System.Drawing.Size(80, 23)
        Me.BtnBeam.TabIndex = 57
        Me.BtnBeam.Text = "IPE400"
        Me.BtnBeam.UseVisualStyleBackColor = False
        '
        'chkDoubleBeam
        '
        Me.chkDoubleBeam.AutoSize = True
        Me.chkDoubleBeam.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.chkDoubleBeam.Location = New System.Drawing.Point(20, 20)
        Me.chkDoubleBeam.Name = "chkDoubleBeam"
        Me.chkDoubleBeam.Size = New System.Drawing.Size(108, 17)
        Me.chkDoubleBeam.TabIndex = 56
        Me.chkDoubleBeam.Text = "دو تیر متصل است"
        Me.chkDoubleBeam.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnOk.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.btnOk.ForeColor = System.Drawing.Color.DimGray
        Me.btnOk.Location = New System.Drawing.Point(12, 253)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(60, 23)
        Me.btnOk.TabIndex = 58
        Me.btnOk.Text = "تایید"
        Me.btnOk.UseVisualStyleBackColor = False
        '
        'btnCancle
        '
        Me.btnCancle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnCancle.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancle.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.btnCancle.ForeColor = System.Drawing.Color.DimGray
        Me.btnCancle.Location = New System.Drawing.Point(78, 253)
        Me.btnCancle.Name = "btnCancle"
        Me.btnCancle.Size = New System.Drawing.Size(60, 23)
        Me.btnCancle.TabIndex = 59
        Me.btnCancle.Text = "لغو"
        Me.btnCancle.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.BeamtoCol_2
        Me.PictureBox1.Location = New System.Drawing.Point(86, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(556, 247)
        Me.PictureBox1.TabIndex = 57
        Me.PictureBox1.TabStop = False
        '
        'PicHide_1
        '
        Me.PicHide_1.Location = New System.Drawing.Point(417, 157)
        Me.PicHide_1.Name = "PicHide_1"
        Me.PicHide_1.Size = New System.Drawing.Size(33, 24)
        Me.PicHide_1.TabIndex = 60
        Me.PicHide_1.TabStop = False
        Me.PicHide_1.Visible = False
        '
        'PicHide_2
        '
        Me.PicHide_2.Location = New System.Drawing.Point(281, 157)
        Me.PicHide_2.Name = "PicHide_2"
        Me.PicHide_2.Size = New System.Drawing.Size(43, 24)
        Me.PicHide_2.TabIndex = 61
        Me.PicHide_2.TabStop = False
        Me.PicHide_2.Visible = False
        '
        'picHide3
        '
        Me.picHide3.Location = New System.Drawing.Point(397, 157)
        Me.picHide3.Name = "picHide3"
        Me.picHide3.Size = New System.Drawing.Size(23, 24)
        Me.picHide3.TabIndex = 62
        Me.picHide3.TabStop = False
        Me.picHide3.Visible = False
        '
        'PicHide4
        '
        Me.PicHide4.Location = New System.Drawing.Point(262, 157)
        Me.PicHide4.Name = "PicHide4"
        Me.PicHide4.Size = New System.Drawing.Size(23, 24)
        Me.PicHide4.TabIndex = 63
        Me.PicHide4.TabStop = False
        Me.PicHide4.Visible = False
        '
        'frmSeismic
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.btnCancle
        Me.ClientSize = New System.Drawing.Size(627, 282)
        Me.Controls.Add(Me.PicHide4)
        Me.Controls.Add(Me.picHide3)
        Me.Controls.Add(Me.PicHide_2)
        Me.Controls.Add(Me.PicHide_1)
        Me.Controls.Add(Me.btnCancle)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSeismic"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.Text = "طراحی لرزه ای"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicHide_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicHide_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHide3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicHide4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtVcol As System.Windows.Forms.TextBox
    Friend WithEvents lblVcol As System.Windows.Forms.Label
    Friend WithEvents txtLn As System.Windows.Forms.TextBox
    Friend WithEvents lblLn As System.Windows.Forms.Label
    Friend WithEvents txtW As System.Windows.Forms.TextBox
    Friend WithEvents lblW As System.Windows.Forms.Label
    Friend WithEvents lblBeamType As System.Windows.Forms.Label
    Friend WithEvents lblL1 As System.Windows.Forms.Label
    Friend WithEvents BtnBeam As System.Windows.Forms.Button
    Friend WithEvents chkDoubleBeam As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancle As System.Windows.Forms.Button
    Friend WithEvents cmbAlpha As System.Windows.Forms.ComboBox
    Friend WithEvents txtVg As System.Windows.Forms.TextBox
    Friend WithEvents lblVg As System.Windows.Forms.Label
    Friend WithEvents chkIsMidle As System.Windows.Forms.CheckBox
    Friend WithEvents PicHide_1 As System.Windows.Forms.PictureBox
    Friend WithEvents PicHide_2 As System.Windows.Forms.PictureBox
    Friend WithEvents picHide3 As System.Windows.Forms.PictureBox
    Friend WithEvents PicHide4 As System.Windows.Forms.PictureBox
End Class
End Namespace
