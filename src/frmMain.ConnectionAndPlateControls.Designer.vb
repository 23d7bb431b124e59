Namespace ConnectionDesign
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblColType As System.Windows.Forms.Label
    Friend WithEvents lblBeamType As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoIsWPL As System.Windows.Forms.RadioButton
    Friend WithEvents rdoIsWL As System.Windows.Forms.RadioButton
    Friend WithEvents ChkHaveWCon As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoIsFstf As System.Windows.Forms.RadioButton
    Friend WithEvents rdoIsFL As System.Windows.Forms.RadioButton
    Friend WithEvents chkHaveFCon As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbFL As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents NumNSTF As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblNSTF As System.Windows.Forms.Label
    Friend WithEvents txtt2 As System.Windows.Forms.TextBox
    Friend WithEvents lblL5 As System.Windows.Forms.Label
    Friend WithEvents txtL4 As System.Windows.Forms.TextBox
    Friend WithEvents lblL4 As System.Windows.Forms.Label
    Friend WithEvents txtL5 As System.Windows.Forms.TextBox
    Friend WithEvents lblt2 As System.Windows.Forms.Label
    Friend WithEvents rdoIsTriSTF As System.Windows.Forms.RadioButton
    Friend WithEvents rdoIvertSTF As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDD As System.Windows.Forms.TextBox
    Friend WithEvents lblDD As System.Windows.Forms.Label
    Friend WithEvents txtL7 As System.Windows.Forms.TextBox
    Friend WithEvents lblL7 As System.Windows.Forms.Label
    Friend WithEvents txtt4 As System.Windows.Forms.TextBox
    Friend WithEvents lblt3 As System.Windows.Forms.Label
    Friend WithEvents txtL6 As System.Windows.Forms.TextBox
    Friend WithEvents lblL6 As System.Windows.Forms.Label
    Friend WithEvents chkHaveGavi As System.Windows.Forms.CheckBox
    Friend WithEvents txtDE As System.Windows.Forms.TextBox
    Friend WithEvents lblDE As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents txttc As System.Windows.Forms.TextBox
    Friend WithEvents lbltc As System.Windows.Forms.Label
    Friend WithEvents txtBc As System.Windows.Forms.TextBox
    Friend WithEvents lblBc As System.Windows.Forms.Label
    Friend WithEvents txtLC As System.Windows.Forms.TextBox
    Friend WithEvents lblLC As System.Windows.Forms.Label
    Friend WithEvents txtDF As System.Windows.Forms.TextBox
    Friend WithEvents lblDF As System.Windows.Forms.Label
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDG As System.Windows.Forms.TextBox
    Friend WithEvents lblDG As System.Windows.Forms.Label
    Friend WithEvents txttd As System.Windows.Forms.TextBox
    Friend WithEvents lbltd As System.Windows.Forms.Label
    Friend WithEvents txtBd As System.Windows.Forms.TextBox
    Friend WithEvents lblBd As System.Windows.Forms.Label
    Friend WithEvents txte As System.Windows.Forms.TextBox
    Friend WithEvents lble As System.Windows.Forms.Label

End Class
End Namespace
