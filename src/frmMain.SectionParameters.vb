' Fills the connection-design form with default dimensions derived from the current beam and
' column sections, then recomputes the design moment and shear. SetSectionBasedParameters first
' snapshots the visible values of most inputs as the user left them. It then overwrites them from
' Connection.BeamSection and Connection.ColumnSection, often chaining one textbox's new value into
' the next. It sets fixed span and load values on Connection and writes M and V back to txtM and
' txtV. Unless it is the first call, every control whose value changed is briefly painted gold and
' then given its normal background.
Imports ConnectionDesign.clsParameters
Imports ConnectionDesign.clsSharedParam

Imports System.Math

Imports System.Drawing.Drawing2D
Imports ZedGraph
Imports System.Media
Imports System.Drawing.Printing
Imports System.Drawing.Text


Namespace ConnectionDesign
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' IsFiersTime only decides whether changed controls are highlighted; the computed values are
    ''' the same either way.
    ''' </summary>
    Private Sub SetSectionBasedParameters(Optional ByVal IsFiersTime As Boolean = False)
        ' Snapshots are taken before anything is overwritten, because the highlighting at the end
        ' compares each control against the value it had on entry. txtL5, txtt2 and txtt3 are
        ' written below but are not snapshotted, so they are never highlighted.
        Dim oldE As String = txte.Text
        Dim oldL1 As String = txtL1.Text
        Dim oldT1 As String = txtt1.Text
        Dim oldL2 As String = txtL2.Text
        Dim oldWL As String = cmbWL.Text
        Dim oldDA As String = txtDA.Text
        Dim oldDB As String = txtDB.Text
        Dim oldL3 As String = txtL3.Text
        Dim oldFL As String = cmbFL.Text
        Dim oldDC As String = txtDC.Text
        ' NumNSTF is snapshotted through Str, unlike the textboxes, so its comparison at the end
        ' is between this string and the control's numeric Value.
        Dim oldNSTF As String = Str(NumNSTF.Value)
        Dim oldL4 As String = txtL4.Text
        Dim oldDD As String = txtDD.Text
        Dim oldDE As String = txtDE.Text
        Dim oldLC As String = txtLC.Text
        Dim oldBc As String = txtBc.Text
        Dim oldTc As String = txttc.Text
        Dim oldDF As String = txtDF.Text
        Dim oldBd As String = txtBd.Text
        Dim oldTd As String = txttd.Text
        Dim oldDG As String = txtDG.Text
        Dim oldV As String = txtV.Text
        Dim oldL7 As String = txtL7.Text
        Dim oldL6 As String = txtL6.Text
        Dim oldT4 As String = txtt4.Text
        Dim oldWBetaTop As Integer = Num_W_BetaTop.Value
        Dim oldFBetaTop As String = Num_F_BetaTop.Value
        Dim oldWBetaBot As Integer = Num_W_BetaBot.Value
        Dim oldIsDoubleW As Boolean = ChkIsDoubleW.Checked
        Dim oldIsDoubleD As Boolean = ChkIsDoubleD.Checked
        Dim oldLp As String = txtLp.Text
        Dim H As Double, Vg As Double, Ln As Double
        With Connection
            ChkIsDoubleD.Checked = True
            ChkIsDoubleW.Checked = True
            txtLp.Text = "50"
            Num_W_BetaTop.Value = 4
            Num_W_BetaBot.Value = 0
            Num_F_BetaTop.Value = 4
            txte.Text = 12
            ' Each value is assigned as a number and stored as text. For example, H = 400 and k =
            ' 40 give L1 = 0.8 * 320 = 256.
            txtL1.Text = 0.8 * (.BeamSection.H - 2 * .BeamSection.k)
            txtt1.Text = Min(.BeamSection.tw, .ColumnSection.tf)

            ' L2 reads txtL1 back, so it must follow L1. With L1 = 256, L2 = 76.8, and that value
            ' together with t1 chooses the name shown in cmbWL.
            txtL2.Text = 0.3 * CDbl(txtL1.Text)
            cmbWL.Text = get_tBBasedAngle(CDbl(txtt1.Text), CDbl(txtL2.Text)).Name
            txtDA.Text = 0.75 * CDbl(txtt1.Text)
            txtDB.Text = txtt1.Text
            txtL3.Text = 0.7 * .BeamSection.B
            cmbFL.Text = get_tBBasedAngle(.BeamSection.tf, 0.1 * .BeamSection.H).Name
            txtDC.Text = 0.45 * .BeamSection.tf
            NumNSTF.Value = 2
            txtL4.Text = (0.6 * .BeamSection.H)
            ' L5 equals L4 when rdoIsTriSTF is checked; otherwise it is half of L4.
            If rdoIsTriSTF.Checked Then txtL5.Text = txtL4.Text Else txtL5.Text = 0.5 * CDbl(txtL4.Text)
            txtt2.Text = .BeamSection.tw
            txtt3.Text = .BeamSection.tw
            ' When rdoIsFL is unchecked, DC is replaced by the beam web thickness in t3,
            ' discarding the 0.45 * tf value set above.
            If Not rdoIsFL.Checked Then txtDC.Text = txtt3.Text
            txtL6.Text = 1.8 * .BeamSection.H
            txtDD.Text = 0.85 * .BeamSection.tf
            ' L7 depends on DD, so DD has to be assigned first.
            txtL7.Text = 1.3 * .BeamSection.B + 2 * CDbl(txtDD.Text)
            txtt4.Text = 1.15 * .BeamSection.tf
            txtDE.Text = 1.15 * .BeamSection.tf
            txtLC.Text = .ColumnSection.H - 2 * .ColumnSection.k

            If .ColumnSection.type = Sectype.I Then
                txtBc.Text = 1.0 * (.ColumnSection.B - .ColumnSection.tw)
            Else
                txtBc.Text = 1.0 * (.ColumnSection.B - 2 * .ColumnSection.tw)
            End If
            ' tc and DF are scaled from DE, which is assigned earlier from the beam flange.
            txttc.Text = 1.25 * CDbl(txtDE.Text)
            txtDF.Text = 0.7 * CDbl(txtDE.Text)
            ' With a diagonal doubler, Bd is 0.9 of the clear width between column webs, halved.
            ' Otherwise it is the full beam depth.
            If rdoIsDiagDoubler.Checked Then
                txtBd.Text = 0.9 * (.ColumnSection.B - 2 * .ColumnSection.tw) / 2
            Else
                txtBd.Text = .BeamSection.H
            End If

            txttd.Text = 0.7 * .ColumnSection.tw
            txtDG.Text = 0.65 * CDbl(txttd.Text)
            Dim W As Double
            ' Val returns 0 for empty or non-numeric text, so the divisions below then produce an
            ' infinite or NaN Double instead of raising an error.
            If ChkIsSeismic.Checked Then
                ' txtM still holds the moment from the previous run here, because it is rewritten
                ' only after M is computed below.
                W = Connection.BeamSection.W * 235.36 * 2 / Val(txtM.Text)
            Else
                W = Connection.BeamSection.s * 0.66 * 235.36 * 2 / Val(txtM.Text)
            End If
            txtV.Text = W / 1000

            ' These span and load settings are fixed here and replace whatever Connection held.
            ' Any later code that reads them sees these defaults.
            Connection.Ln = 6000
            Connection.IsDoubleBeam = False
            Connection.AlphaH = 1
            H = Connection.BeamSection.H
            ' The clear span removes one beam depth at each end. For example, 6000 - 2 * 400 =
            ' 5200.
            Ln = Connection.Ln - 2 * H
            Vg = 20

            ' Connection.W and Connection.Vg are both derived from the local Vg of 20. With H =
            ' 400 and Ln = 5200 this gives W = 20 * 400 / 2 = 4000 and Vg = 5200 * 20 / 2 = 52000.
            Connection.W = Vg * (H * Connection.AlphaH) / 2
            Connection.Vg = Ln * Vg / 2


            ' BeamSection1 is read only when IsDoubleBeam is true; that case fills M2 alongside M.
            Connection.BeamSection1 = (clsSharedParam.Section("IPE400"))
            Connection.IsMidleFrame = False
            ' M, M2 and V are not declared here, so the results outlive this call. The seismic
            ' branch uses the W property with Fy, plus a 1.15 factor unless the frame is a middle
            ' frame. The other branch uses s * Fy * 0.66.
            If ChkIsSeismic.Checked Then
                If Connection.IsMidleFrame Then
                    M = Connection.BeamSection.W * Val(txtFy.Text)

                Else
                    M = Connection.BeamSection.W * 1.15 * Val(txtFy.Text)
                End If

                If Connection.IsDoubleBeam Then
                    If Connection.IsMidleFrame Then
                        M2 = Connection.BeamSection1.W * Val(txtFy.Text)
                    Else
                        M2 = Connection.BeamSection1.W * 1.15 * Val(txtFy.Text)
                    End If

                End If
                ' Shear is the moment term over the clear span plus the two Connection loads. For
                ' a non-seismic case with M = 1e8, Ln = 5200, Vg = 52000 and W = 4000, V = 38461.5
                ' + 56000 ≈ 94461.5.
                If Not Connection.IsMidleFrame Then
                    V = 1.32 * M / Ln + Connection.Vg + Connection.W
                Else
                    V = 1.2 * M / Ln + Connection.Vg + Connection.W
                End If
            Else
                If Connection.IsDoubleBeam Then
                    M2 = Connection.BeamSection1.s * Val(txtFy.Text) * 0.66
                End If
                M = Connection.BeamSection.s * Val(txtFy.Text) * 0.66
                V = 2 * M / Ln + Connection.Vg + Connection.W
            End If

            ' Both results are divided by 1000 and shown with one decimal, so the V above displays
            ' as "94.5". The next run's seismic-independent W formula reads this txtM value.
            txtM.Text = Format(M / 1000, "###0.0")
            txtV.Text = Format(V / 1000, "###0.0")

        End With

        ' The gold marking only affects controls whose value differs from its snapshot. Unchanged
        ' controls keep their current color.
        If Not IsFiersTime Then
            If Not oldIsDoubleD = ChkIsDoubleD.Checked Then ChkIsDoubleD.BackColor = Color.Gold
            If Not oldWBetaTop = Num_W_BetaTop.Value Then Num_W_BetaTop.BackColor = Color.Gold
            If Not oldWBetaBot = Num_W_BetaBot.Value Then Num_W_BetaBot.BackColor = Color.Gold
            If Not oldFBetaTop = Num_F_BetaTop.Value Then Num_F_BetaTop.BackColor = Color.Gold
            If Not oldLp = txtLp.Text Then txtLp.BackColor = Color.Gold
            If Not oldE = txte.Text Then txte.BackColor = Color.Gold
            If Not oldL1 = txtL1.Text Then txtL1.BackColor = Color.Gold
            If Not oldT1 = txtt1.Text Then txtt1.BackColor = Color.Gold
            If Not oldL2 = txtL2.Text Then txtL2.BackColor = Color.Gold
            If Not oldWL = cmbWL.Text Then cmbWL.BackColor = Color.Gold
            If Not oldDA = txtDA.Text Then txtDA.BackColor = Color.Gold
            If Not oldDB = txtDB.Text Then txtDB.BackColor = Color.Gold
            If Not oldL3 = txtL3.Text Then txtL3.BackColor = Color.Gold
            If Not oldL7 = txtL7.Text Then txtL7.BackColor = Color.Gold
            If Not oldL6 = txtL6.Text Then txtL6.BackColor = Color.Gold
            If Not oldT4 = txtt4.Text Then txtt4.BackColor = Color.Gold
            If Not oldFL = cmbFL.Text Then cmbFL.BackColor = Color.Gold
            If Not oldNSTF = NumNSTF.Value Then NumNSTF.BackColor = Color.Gold
            If Not oldL4 = txtL4.Text Then txtL4.BackColor = Color.Gold
            If Not oldDD = txtDD.Text Then txtDD.BackColor = Color.Gold
            If Not oldDC = txtDC.Text Then txtDC.BackColor = Color.Gold
            If Not oldDE = txtDE.Text Then txtDE.BackColor = Color.Gold
            If Not oldLC = txtLC.Text Then txtLC.BackColor = Color.Gold
            If Not oldBc = txtBc.Text Then txtBc.BackColor = Color.Gold
            If Not oldTc = txttc.Text Then txttc.BackColor = Color.Gold
            If Not oldDF = txtDF.Text Then txtDF.BackColor = Color.Gold
            If Not oldBd = txtBd.Text Then txtBd.BackColor = Color.Gold
            If Not oldTd = txttd.Text Then txttd.BackColor = Color.Gold
            If Not oldDG = txtDG.Text Then txtDG.BackColor = Color.Gold
            If Not oldV = txtV.Text Then txtV.BackColor = Color.Gold
            If Not oldIsDoubleW = ChkIsDoubleW.Checked Then ChkIsDoubleW.BackColor = Color.Gold
            ' The first Refresh paints the gold highlights before the backgrounds are reset below.
            Me.Refresh()
            Timer1.Start()
            Me.Refresh()
            ' Textboxes go back to LightYellow, while the numeric spinners, combo boxes and check
            ' boxes go back to White. Each reset uses the same old-versus-new test as the gold
            ' marking, so only highlighted controls are touched.
            If Not oldWBetaTop = Num_W_BetaTop.Value Then Num_W_BetaTop.BackColor = Color.White
            If Not oldWBetaBot = Num_W_BetaBot.Value Then Num_W_BetaBot.BackColor = Color.White
            If Not oldFBetaTop = Num_F_BetaTop.Value Then Num_F_BetaTop.BackColor = Color.White
            If Not oldLp = txtLp.Text Then txtLp.BackColor = Color.LightYellow
            If Not oldE = txte.Text Then txte.BackColor = Color.LightYellow
            If Not oldL1 = txtL1.Text Then txtL1.BackColor = Color.LightYellow
            If Not oldT1 = txtt1.Text Then txtt1.BackColor = Color.LightYellow
            If Not oldL2 = txtL2.Text Then txtL2.BackColor = Color.LightYellow
            If Not oldWL = cmbWL.Text Then cmbWL.BackColor = Color.White
            If Not oldDA = txtDA.Text Then txtDA.BackColor = Color.LightYellow
            If Not oldDB = txtDB.Text Then txtDB.BackColor = Color.LightYellow
            If Not oldL3 = txtL3.Text Then txtL3.BackColor = Color.LightYellow
            If Not oldL7 = txtL7.Text Then txtL7.BackColor = Color.LightYellow
            If Not oldL6 = txtL6.Text Then txtL6.BackColor = Color.LightYellow
            If Not oldT4 = txtt4.Text Then txtt4.BackColor = Color.LightYellow
            If Not oldDC = txtDC.Text Then txtDC.BackColor = Color.LightYellow
            If Not oldFL = cmbFL.Text Then cmbFL.BackColor = Color.White
            If Not oldNSTF = NumNSTF.Value Then NumNSTF.BackColor = Color.White
            If Not oldL4 = txtL4.Text Then txtL4.BackColor = Color.LightYellow
            If Not oldDD = txtDD.Text Then txtDD.BackColor = Color.LightYellow
            If Not oldDE = txtDE.Text Then txtDE.BackColor = Color.LightYellow
            If Not oldLC = txtLC.Text Then txtLC.BackColor = Color.LightYellow
            If Not oldBc = txtBc.Text Then txtBc.BackColor = Color.LightYellow
            If Not oldTc = txttc.Text Then txttc.BackColor = Color.LightYellow
            If Not oldDF = txtDF.Text Then txtDF.BackColor = Color.LightYellow
            If Not oldBd = txtBd.Text Then txtBd.BackColor = Color.LightYellow
            If Not oldTd = txttd.Text Then txttd.BackColor = Color.LightYellow
            If Not oldDG = txtDG.Text Then txtDG.BackColor = Color.LightYellow
            If Not oldV = txtV.Text Then txtV.BackColor = Color.LightYellow
            If Not oldIsDoubleW = ChkIsDoubleW.Checked Then ChkIsDoubleW.BackColor = Color.White
            If Not oldIsDoubleD = ChkIsDoubleD.Checked Then ChkIsDoubleD.BackColor = Color.White
        End If
    End Sub


End Class
End Namespace
