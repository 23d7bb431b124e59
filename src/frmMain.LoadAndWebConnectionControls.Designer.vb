Namespace ConnectionDesign
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents rdoIsDiagDoubler As System.Windows.Forms.RadioButton
    Friend WithEvents rdoIsVertDoubler As System.Windows.Forms.RadioButton
    Friend WithEvents txtLG As System.Windows.Forms.TextBox
    Friend WithEvents lblLG As System.Windows.Forms.Label
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtM As System.Windows.Forms.TextBox
    Friend WithEvents txtV As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ChkIsSeismic As System.Windows.Forms.CheckBox
    Friend WithEvents BtnCol As System.Windows.Forms.Button
    Friend WithEvents BtnBeam As System.Windows.Forms.Button
    Friend WithEvents txtt3 As System.Windows.Forms.TextBox
    Friend WithEvents lblt4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents txtFe As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtFy As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbphi As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkHaveAssumedPar As System.Windows.Forms.CheckBox
    Friend WithEvents btnAssumed As System.Windows.Forms.Button
    Friend WithEvents lnkAssumed As System.Windows.Forms.LinkLabel
    Friend WithEvents lblAssumed As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ChkIsDoubleW As System.Windows.Forms.CheckBox
    Friend WithEvents PicW_Pl_err As System.Windows.Forms.PictureBox
    Friend WithEvents PicW_A_err As System.Windows.Forms.PictureBox
    Friend WithEvents PicW_B_err As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Num_W_BetaBot As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblWBetab As System.Windows.Forms.Label
    Friend WithEvents Num_W_BetaTop As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblWBetat As System.Windows.Forms.Label
    Friend WithEvents txtL2 As System.Windows.Forms.TextBox
    Friend WithEvents lblL2 As System.Windows.Forms.Label
    Friend WithEvents txtt1 As System.Windows.Forms.TextBox
    Friend WithEvents lblt1 As System.Windows.Forms.Label
    Friend WithEvents txtL1 As System.Windows.Forms.TextBox
    Friend WithEvents lblL1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbWL As System.Windows.Forms.ComboBox
    Friend WithEvents txtDB As System.Windows.Forms.TextBox
    Friend WithEvents lblDB As System.Windows.Forms.Label
    Friend WithEvents txtDA As System.Windows.Forms.TextBox
    Friend WithEvents lblDA As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents lnkWRatioAvg As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkFRatioAvg As System.Windows.Forms.LinkLabel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents PicF_ang_Dc As System.Windows.Forms.PictureBox
    Friend WithEvents PicF_ang_bend As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents lblL3 As System.Windows.Forms.Label
    Friend WithEvents txtL3 As System.Windows.Forms.TextBox
    Friend WithEvents txtDC As System.Windows.Forms.TextBox
    Friend WithEvents lblDC As System.Windows.Forms.Label
End Class
End Namespace
