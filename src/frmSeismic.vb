' Collects the seismic inputs for a beam-to-column connection, then derives the design moments M
' and M2 and the shear V. The constructor stores the incoming values in fields, and Load copies
' them into the controls. On OK, InOkEvent writes the edited values back to frmMain.Connection. It
' then computes the results from the beam section, the Fy text on frmMain and the design type,
' hands them to frmMain and closes the form.
Namespace ConnectionDesign
Public Class frmSeismic

    ''' <summary>
    ''' The values from the constructor are held here only until Load copies them into the controls;
    ''' V, M, Lh and M2 are filled by InOkEvent.
    ''' </summary>
    Dim IsDoubleBeam As Boolean
    Dim IsMidleFrame As Boolean
    Dim W As Double
    Dim Ln As Double
    Dim Vg As Double
    Dim Alpha As Double
    Dim VCol As Double
    Dim BeamSec As SSection
    Dim V As Double
    Dim M As Double
    Dim Lh As Double
    Dim M2 As Double
    ''' <summary>
    ''' Checking the box shows the double-beam picture and allows a second beam section to be
    ''' picked; unchecking disables that choice.
    ''' </summary>
    Private Sub ChkHaveWCon_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDoubleBeam.CheckedChanged
        If chkDoubleBeam.Checked Then
            PictureBox1.Image = My.Resources.BeamtoCol_11
            BtnBeam.Enabled = True
            lblBeamType.Enabled = True
        Else
            PictureBox1.Image = My.Resources.BeamtoCol_2
            BtnBeam.Enabled = False
            lblBeamType.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Only stores the arguments, because the controls are filled later in Load.
    ''' </summary>
    Sub New(ByVal MyIsDoubleBeam As Boolean, ByVal MyW As Double, ByVal MyLn As Double, ByVal MyVg As Double, ByVal MyAlpha As Double, ByVal MyVcol As Double, ByVal MyBeamSec As SSection, ByVal MyIsMidleFrame As Boolean, ByVal MyM2 As Double)

        ' This call is required by the designer.
        InitializeComponent()

        IsDoubleBeam = MyIsDoubleBeam

        W = MyW
        Ln = MyLn
        Vg = MyVg
        Alpha = MyAlpha
        VCol = MyVcol
        BeamSec = MyBeamSec
        IsMidleFrame = MyIsMidleFrame
        M2 = MyM2
    End Sub

    Private Sub frmSeismic_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If frmMain.Connection.DsignType = eDesignType.LRFD Then
            picHide3.Visible = True
            PicHide4.Visible = True
        End If
        ' W, Vg and VCol are shown divided by 1000 and multiplied back in InOkEvent, so 25000
        ' appears as 25.
        txtW.Text = W / 1000
        txtLn.Text = Ln
        txtVg.Text = Vg / 1000
        txtVcol.Text = VCol / 1000
        BtnBeam.Text = BeamSec.Name
        cmbAlpha.Text = Alpha
        chkIsMidle.Checked = IsMidleFrame
        ' Setting Checked raises chkDoubleBeam's CheckedChanged handler, which also swaps the
        ' picture and enables BtnBeam.
        If IsDoubleBeam Then
            chkDoubleBeam.Checked = True
        End If
        If IsDoubleBeam Then
            chkDoubleBeam.Checked = True
            lblBeamType.Enabled = True
        Else
            BtnBeam.Enabled = False
            lblBeamType.Enabled = False

        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        InOkEvent()

    End Sub

    Public Sub InOkEvent()
        ' Alpha is checked first because CDbl throws on non-numeric text, whereas the text boxes
        ' are read with Val, which yields 0 instead.
        If Not IsNumeric(cmbAlpha.Text) Then
            MsgBox("Enter a numeric value for alpha.")
            cmbAlpha.Focus()
            Exit Sub
        End If

        With frmMain.Connection
            .W = Val(txtW.Text) * 1000
            .Ln = Val(txtLn.Text)
            .Vg = Val(txtVg.Text) * 1000
            .VCol = Val(txtVcol.Text) * 1000
            .AlphaH = CDbl(cmbAlpha.Text)
            .BeamSection1 = clsSharedParam.Section(BtnBeam.Text)
            .IsDoubleBeam = chkDoubleBeam.Checked
            .IsMidleFrame = chkIsMidle.Checked
            ' Lh is the span reduced by alpha times the section depth at each end: Ln = 6000,
            ' AlphaH = 0.5 and H = 300 give 6000 - 300 = 5700.
            Lh = .Ln - 2 * .AlphaH * .BeamSection.H
            If frmMain.ChkIsSeismic.Checked = True Then
                ' M2 is recomputed here only for double beams; otherwise it keeps the value passed
                ' to the constructor.
                If chkDoubleBeam.Checked Then
                    If .IsMidleFrame Then
                        If frmMain.Connection.DsignType = eDesignType.ASD Then
                            M2 = 0.6 * .BeamSection1.W * Val(frmMain.txtFy.Text)
                        Else
                            M2 = .BeamSection1.W * Val(frmMain.txtFy.Text)
                        End If

                    Else
                        If frmMain.Connection.DsignType = eDesignType.ASD Then
                            M2 = 0.69 * .BeamSection1.W * Val(frmMain.txtFy.Text)
                        Else
                            M2 = 1.15 * .BeamSection1.W * Val(frmMain.txtFy.Text)
                        End If

                    End If
                End If
                ' ASD scales the moment by 0.6. When the frame is not a middle frame, the moment
                ' gains a factor of 1.15 and the shear coefficient rises from 2 to 2.2. For
                ' example, W = 1000 and Fy = 240 give an ASD middle-frame M of 144000.
                If frmMain.Connection.DsignType = eDesignType.ASD Then
                    If .IsMidleFrame Then
                        M = 0.6 * .BeamSection.W * Val(frmMain.txtFy.Text)
                        V = 2 * M / Lh + .Vg + .W
                    Else
                        M = 0.6 * .BeamSection.W * 1.15 * Val(frmMain.txtFy.Text)
                        V = 2.2 * M / Lh + .Vg + .W
                    End If

                Else
                    If .IsMidleFrame Then
                        M = .BeamSection.W * Val(frmMain.txtFy.Text)
                        V = 2 * M / Lh + .Vg + .W
                    Else
                        M = .BeamSection.W * 1.15 * Val(frmMain.txtFy.Text)
                        V = 2.2 * M / Lh + .Vg + .W
                    End If

                End If
            Else
                ' Without the seismic option, both moments use S with a 0.66 factor, and the shear
                ' uses coefficient 2.
                M = .BeamSection.S * Val(frmMain.txtFy.Text) * 0.66
                If .IsDoubleBeam Then M2 = .BeamSection1.S * Val(frmMain.txtFy.Text) * 0.66
                V = 2 * M / Lh + .Vg + .W
            End If
        End With
        ' The raw values go to frmMain, while the text boxes show them divided by 1000.
        frmMain.V = V
        frmMain.M = M
        frmMain.M2 = M2
        ' For example, V = 123456 is shown as 123.5.
        frmMain.txtV.Text = Format(V / 1000, "###0.0")
        frmMain.txtM.Text = Format(M / 1000, "###0.0")
        Me.Close()
    End Sub

    Private Sub BtnBeam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBeam.Click
        Dim MyForm As New frmSection(True, True)
        MyForm.ShowDialog()
        ' On Cancel, the button text is reset to the section currently stored as BeamSection1.
        If MyForm.DialogResult = Windows.Forms.DialogResult.Cancel Then
            BtnBeam.Text = frmMain.Connection.BeamSection1.Name
        End If
        MyForm.Dispose()
        Me.Refresh()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancle.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The two picture masks are shown only while the middle-frame box is checked.
    ''' </summary>
    Private Sub chkIsMidle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIsMidle.CheckedChanged
        If chkIsMidle.Checked = True Then
            PicHide_1.Visible = True
            PicHide_2.Visible = True
        Else
            PicHide_1.Visible = False
            PicHide_2.Visible = False
        End If
    End Sub
End Class
End Namespace
