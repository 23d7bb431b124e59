Namespace ConnectionDesign
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSection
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSection))
    Me.GroupBox1 = New System.Windows.Forms.GroupBox
    Me.btnCancle = New System.Windows.Forms.Button
    Me.btnOk = New System.Windows.Forms.Button
    Me.GroupBox3 = New System.Windows.Forms.GroupBox
    Me.PictureBox1 = New System.Windows.Forms.PictureBox
    Me.GroupBox2 = New System.Windows.Forms.GroupBox
    Me.txtW = New System.Windows.Forms.TextBox
    Me.Label2 = New System.Windows.Forms.Label
    Me.txtS = New System.Windows.Forms.TextBox
    Me.Label3 = New System.Windows.Forms.Label
    Me.txtH2tf = New System.Windows.Forms.TextBox
    Me.lblH2tf = New System.Windows.Forms.Label
    Me.txtH2k = New System.Windows.Forms.TextBox
    Me.lblH2k = New System.Windows.Forms.Label
    Me.txte = New System.Windows.Forms.TextBox
    Me.lble = New System.Windows.Forms.Label
    Me.txtk = New System.Windows.Forms.TextBox
    Me.lblk = New System.Windows.Forms.Label
    Me.txttf = New System.Windows.Forms.TextBox
    Me.lbltf = New System.Windows.Forms.Label
    Me.txttw = New System.Windows.Forms.TextBox
    Me.lbltw = New System.Windows.Forms.Label
    Me.txtB = New System.Windows.Forms.TextBox
    Me.lblB = New System.Windows.Forms.Label
    Me.txtH = New System.Windows.Forms.TextBox
    Me.lblH = New System.Windows.Forms.Label
    Me.Label1 = New System.Windows.Forms.Label
    Me.ComboBox1 = New System.Windows.Forms.ComboBox
    Me.Label4 = New System.Windows.Forms.Label
    Me.PictureBox2 = New System.Windows.Forms.PictureBox
    Me.GroupBox1.SuspendLayout()
    Me.GroupBox3.SuspendLayout()
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.GroupBox2.SuspendLayout()
    CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'GroupBox1
    '
    Me.GroupBox1.BackColor = System.Drawing.Color.White
    Me.GroupBox1.Controls.Add(Me.PictureBox2)
    Me.GroupBox1.Controls.Add(Me.Label4)
    Me.GroupBox1.Controls.Add(Me.btnCancle)
    Me.GroupBox1.Controls.Add(Me.btnOk)
    Me.GroupBox1.Controls.Add(Me.GroupBox3)
    Me.GroupBox1.Controls.Add(Me.GroupBox2)
    Me.GroupBox1.Location = New System.Drawing.Point(3, 6)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(605, 327)
    Me.GroupBox1.TabIndex = 0
    Me.GroupBox1.TabStop = False
    '
    'btnCancle
    '
    Me.btnCancle.BackColor = System.Drawing.Color.WhiteSmoke
    Me.btnCancle.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnCancle.Font = New System.Drawing.Font("Tahoma", 8.25!)
    Me.btnCancle.Location = New System.Drawing.Point(440, 292)
    Me.btnCancle.Name = "btnCancle"
    Me.btnCancle.Size = New System.Drawing.Size(75, 23)
    Me.btnCancle.TabIndex = 6
    Me.btnCancle.Text = "لغو"
    Me.btnCancle.UseVisualStyleBackColor = False
    '
    'btnOk
    '
    Me.btnOk.BackColor = System.Drawing.Color.WhiteSmoke
    Me.btnOk.Font = New System.Drawing.Font("Tahoma", 8.25!)
    Me.btnOk.Location = New System.Drawing.Point(521, 292)
    Me.btnOk.Name = "btnOk"
    Me.btnOk.Size = New System.Drawing.Size(75, 23)
    Me.btnOk.TabIndex = 5
    Me.btnOk.Text = "تایید"
    Me.btnOk.UseVisualStyleBackColor = False
    '
    'GroupBox3
    '
    Me.GroupBox3.Controls.Add(Me.PictureBox1)
    Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.25!)
    Me.GroupBox3.Location = New System.Drawing.Point(6, 19)
    Me.GroupBox3.Name = "GroupBox3"
    Me.GroupBox3.Size = New System.Drawing.Size(319, 302)
    Me.GroupBox3.TabIndex = 4
    Me.GroupBox3.TabStop = False
    Me.GroupBox3.Text = "شکل شماتیک"
    '
    'PictureBox1
    '
    Me.PictureBox1.Image = My.Resources.Resources._2IPE_B
    Me.PictureBox1.Location = New System.Drawing.Point(6, 20)
    Me.PictureBox1.Name = "PictureBox1"
    Me.PictureBox1.Size = New System.Drawing.Size(311, 276)
    Me.PictureBox1.TabIndex = 1
    Me.PictureBox1.TabStop = False
    '
    'GroupBox2
    '
    Me.GroupBox2.Controls.Add(Me.txtW)
    Me.GroupBox2.Controls.Add(Me.Label2)
    Me.GroupBox2.Controls.Add(Me.txtS)
    Me.GroupBox2.Controls.Add(Me.Label3)
    Me.GroupBox2.Controls.Add(Me.txtH2tf)
    Me.GroupBox2.Controls.Add(Me.lblH2tf)
    Me.GroupBox2.Controls.Add(Me.txtH2k)
    Me.GroupBox2.Controls.Add(Me.lblH2k)
    Me.GroupBox2.Controls.Add(Me.txte)
    Me.GroupBox2.Controls.Add(Me.lble)
    Me.GroupBox2.Controls.Add(Me.txtk)
    Me.GroupBox2.Controls.Add(Me.lblk)
    Me.GroupBox2.Controls.Add(Me.txttf)
    Me.GroupBox2.Controls.Add(Me.lbltf)
    Me.GroupBox2.Controls.Add(Me.txttw)
    Me.GroupBox2.Controls.Add(Me.lbltw)
    Me.GroupBox2.Controls.Add(Me.txtB)
    Me.GroupBox2.Controls.Add(Me.lblB)
    Me.GroupBox2.Controls.Add(Me.txtH)
    Me.GroupBox2.Controls.Add(Me.lblH)
    Me.GroupBox2.Controls.Add(Me.Label1)
    Me.GroupBox2.Controls.Add(Me.ComboBox1)
    Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!)
    Me.GroupBox2.Location = New System.Drawing.Point(331, 19)
    Me.GroupBox2.Name = "GroupBox2"
    Me.GroupBox2.Size = New System.Drawing.Size(268, 190)
    Me.GroupBox2.TabIndex = 3
    Me.GroupBox2.TabStop = False
    Me.GroupBox2.Text = "تنظیمات"
    '
    'txtW
    '
    Me.txtW.BackColor = System.Drawing.Color.LightYellow
    Me.txtW.Location = New System.Drawing.Point(6, 133)
    Me.txtW.Name = "txtW"
    Me.txtW.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txtW.Size = New System.Drawing.Size(80, 21)
    Me.txtW.TabIndex = 50
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    Me.Label2.ForeColor = System.Drawing.Color.OrangeRed
    Me.Label2.Location = New System.Drawing.Point(116, 139)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(18, 13)
    Me.Label2.TabIndex = 49
    Me.Label2.Text = "W"
    '
    'txtS
    '
    Me.txtS.BackColor = System.Drawing.Color.LightYellow
    Me.txtS.Location = New System.Drawing.Point(137, 133)
    Me.txtS.Name = "txtS"
    Me.txtS.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txtS.Size = New System.Drawing.Size(80, 21)
    Me.txtS.TabIndex = 48
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    Me.Label3.ForeColor = System.Drawing.Color.OrangeRed
    Me.Label3.Location = New System.Drawing.Point(240, 139)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(17, 13)
    Me.Label3.TabIndex = 47
    Me.Label3.Text = "S "
    '
    'txtH2tf
    '
    Me.txtH2tf.BackColor = System.Drawing.Color.LightYellow
    Me.txtH2tf.Enabled = False
    Me.txtH2tf.Location = New System.Drawing.Point(6, 160)
    Me.txtH2tf.Name = "txtH2tf"
    Me.txtH2tf.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txtH2tf.Size = New System.Drawing.Size(80, 21)
    Me.txtH2tf.TabIndex = 46
    '
    'lblH2tf
    '
    Me.lblH2tf.AutoSize = True
    Me.lblH2tf.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    Me.lblH2tf.ForeColor = System.Drawing.Color.DimGray
    Me.lblH2tf.Location = New System.Drawing.Point(98, 163)
    Me.lblH2tf.Name = "lblH2tf"
    Me.lblH2tf.Size = New System.Drawing.Size(36, 13)
    Me.lblH2tf.TabIndex = 45
    Me.lblH2tf.Text = "H-2tf"
    '
    'txtH2k
    '
    Me.txtH2k.BackColor = System.Drawing.Color.LightYellow
    Me.txtH2k.Enabled = False
    Me.txtH2k.Location = New System.Drawing.Point(137, 160)
    Me.txtH2k.Name = "txtH2k"
    Me.txtH2k.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txtH2k.Size = New System.Drawing.Size(80, 21)
    Me.txtH2k.TabIndex = 44
    '
    'lblH2k
    '
    Me.lblH2k.AutoSize = True
    Me.lblH2k.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    Me.lblH2k.ForeColor = System.Drawing.Color.DimGray
    Me.lblH2k.Location = New System.Drawing.Point(223, 163)
    Me.lblH2k.Name = "lblH2k"
    Me.lblH2k.Size = New System.Drawing.Size(34, 13)
    Me.lblH2k.TabIndex = 43
    Me.lblH2k.Text = "H-2k"
    '
    'txte
    '
    Me.txte.BackColor = System.Drawing.Color.LightYellow
    Me.txte.Location = New System.Drawing.Point(6, 106)
    Me.txte.Name = "txte"
    Me.txte.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txte.Size = New System.Drawing.Size(80, 21)
    Me.txte.TabIndex = 42
    '
    'lble
    '
    Me.lble.AutoSize = True
    Me.lble.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    Me.lble.Location = New System.Drawing.Point(117, 112)
    Me.lble.Name = "lble"
    Me.lble.Size = New System.Drawing.Size(14, 13)
    Me.lble.TabIndex = 41
    Me.lble.Text = "e"
    '
    'txtk
    '
    Me.txtk.BackColor = System.Drawing.Color.LightYellow
    Me.txtk.Location = New System.Drawing.Point(137, 106)
    Me.txtk.Name = "txtk"
    Me.txtk.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txtk.Size = New System.Drawing.Size(80, 21)
    Me.txtk.TabIndex = 40
    '
    'lblk
    '
    Me.lblk.AutoSize = True
    Me.lblk.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    Me.lblk.Location = New System.Drawing.Point(242, 112)
    Me.lblk.Name = "lblk"
    Me.lblk.Size = New System.Drawing.Size(14, 13)
    Me.lblk.TabIndex = 39
    Me.lblk.Text = "k"
    '
    'txttf
    '
    Me.txttf.BackColor = System.Drawing.Color.LightYellow
    Me.txttf.Location = New System.Drawing.Point(6, 79)
    Me.txttf.Name = "txttf"
    Me.txttf.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txttf.Size = New System.Drawing.Size(80, 21)
    Me.txttf.TabIndex = 38
    '
    'lbltf
    '
    Me.lbltf.AutoSize = True
    Me.lbltf.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    Me.lbltf.Location = New System.Drawing.Point(114, 85)
    Me.lbltf.Name = "lbltf"
    Me.lbltf.Size = New System.Drawing.Size(16, 13)
    Me.lbltf.TabIndex = 37
    Me.lbltf.Text = "tf"
    '
    'txttw
    '
    Me.txttw.BackColor = System.Drawing.Color.LightYellow
    Me.txttw.Location = New System.Drawing.Point(137, 79)
    Me.txttw.Name = "txttw"
    Me.txttw.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txttw.Size = New System.Drawing.Size(80, 21)
    Me.txttw.TabIndex = 36
    '
    'lbltw
    '
    Me.lbltw.AutoSize = True
    Me.lbltw.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    Me.lbltw.Location = New System.Drawing.Point(236, 85)
    Me.lbltw.Name = "lbltw"
    Me.lbltw.Size = New System.Drawing.Size(21, 13)
    Me.lbltw.TabIndex = 35
    Me.lbltw.Text = "tw"
    '
    'txtB
    '
    Me.txtB.BackColor = System.Drawing.Color.LightYellow
    Me.txtB.Location = New System.Drawing.Point(6, 52)
    Me.txtB.Name = "txtB"
    Me.txtB.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txtB.Size = New System.Drawing.Size(80, 21)
    Me.txtB.TabIndex = 34
    '
    'lblB
    '
    Me.lblB.AutoSize = True
    Me.lblB.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    Me.lblB.Location = New System.Drawing.Point(114, 55)
    Me.lblB.Name = "lblB"
    Me.lblB.Size = New System.Drawing.Size(14, 13)
    Me.lblB.TabIndex = 33
    Me.lblB.Text = "B"
    '
    'txtH
    '
    Me.txtH.BackColor = System.Drawing.Color.LightYellow
    Me.txtH.Location = New System.Drawing.Point(137, 52)
    Me.txtH.Name = "txtH"
    Me.txtH.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txtH.Size = New System.Drawing.Size(80, 21)
    Me.txtH.TabIndex = 32
    '
    'lblH
    '
    Me.lblH.AutoSize = True
    Me.lblH.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    Me.lblH.Location = New System.Drawing.Point(241, 55)
    Me.lblH.Name = "lblH"
    Me.lblH.Size = New System.Drawing.Size(15, 13)
    Me.lblH.TabIndex = 5
    Me.lblH.Text = "H"
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(206, 26)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(51, 13)
    Me.Label1.TabIndex = 4
    Me.Label1.Text = "نوع مقطع"
    '
    'ComboBox1
    '
    Me.ComboBox1.FormattingEnabled = True
    Me.ComboBox1.Location = New System.Drawing.Point(6, 23)
    Me.ComboBox1.Name = "ComboBox1"
    Me.ComboBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.ComboBox1.Size = New System.Drawing.Size(121, 21)
    Me.ComboBox1.TabIndex = 3
    '
    'Label4
    '
    Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
    Me.Label4.ForeColor = System.Drawing.Color.DimGray
    Me.Label4.Location = New System.Drawing.Point(331, 226)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(239, 30)
    Me.Label4.TabIndex = 51
    Me.Label4.Text = "با تغییر تنظیمات مقطع و نام آن مقطع تبدیل به تیر ورق می شود"
    '
    'PictureBox2
    '
    Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
    Me.PictureBox2.Location = New System.Drawing.Point(576, 228)
    Me.PictureBox2.Name = "PictureBox2"
    Me.PictureBox2.Size = New System.Drawing.Size(20, 20)
    Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
    Me.PictureBox2.TabIndex = 52
    Me.PictureBox2.TabStop = False
    '
    'frmSection
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.White
    Me.CancelButton = Me.btnCancle
    Me.ClientSize = New System.Drawing.Size(613, 338)
    Me.Controls.Add(Me.GroupBox1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmSection"
    Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.RightToLeftLayout = True
    Me.Text = "تنظیمات تیر و ستون"
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox3.ResumeLayout(False)
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupBox2.ResumeLayout(False)
    Me.GroupBox2.PerformLayout()
    CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
  Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
  Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
  Friend WithEvents lblH As System.Windows.Forms.Label
  Friend WithEvents txtB As System.Windows.Forms.TextBox
  Friend WithEvents lblB As System.Windows.Forms.Label
  Friend WithEvents txtH As System.Windows.Forms.TextBox
  Friend WithEvents txtH2tf As System.Windows.Forms.TextBox
  Friend WithEvents lblH2tf As System.Windows.Forms.Label
  Friend WithEvents txtH2k As System.Windows.Forms.TextBox
  Friend WithEvents lblH2k As System.Windows.Forms.Label
  Friend WithEvents txte As System.Windows.Forms.TextBox
  Friend WithEvents lble As System.Windows.Forms.Label
  Friend WithEvents txtk As System.Windows.Forms.TextBox
  Friend WithEvents lblk As System.Windows.Forms.Label
  Friend WithEvents txttf As System.Windows.Forms.TextBox
  Friend WithEvents lbltf As System.Windows.Forms.Label
  Friend WithEvents txttw As System.Windows.Forms.TextBox
  Friend WithEvents lbltw As System.Windows.Forms.Label
  Friend WithEvents btnOk As System.Windows.Forms.Button
  Friend WithEvents btnCancle As System.Windows.Forms.Button
  Friend WithEvents txtW As System.Windows.Forms.TextBox
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents txtS As System.Windows.Forms.TextBox
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
  Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
End Namespace
