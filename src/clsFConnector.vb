' Checks a beam-to-column seat connection, built either from an angle or from one or more
' stiffener plates, and stores every intermediate stress, ratio and error flag in public fields
' for the caller to read. SetConnection must be called first to load geometry, material strengths
' and weld size. DoDesign then routes to DesignAngle, DesignVerticalStiffners or
' DesignTriangularStiffners. Each of these sets DesignIsGood from its own error array. The
' ASD-or-other choice is read from frmMain.Connection.DsignType at design time, not stored here,
' and it switches between two sets of allowable-stress factors.
Namespace ConnectionDesign
Public Class clsFConnector
    Public IsLType As Boolean
    Public L1 As Double
    Public LSection As SSection
    Public StiffPlate As SPlate
    Public StiffNumbers As Integer
    Public IsVerticalStiffness As Boolean
    Public HorizPlate As SPlate
    ''' <summary>
    ''' DC is the weld size used by every weld-strength formula. DC_Min and DC_Max are passed to
    ''' clsSharedParam.WeldLimit and then shown in DCHint.
    ''' </summary>
    Public DC As Double, DC_Max As Double, DC_Min As Double
    Public IsConnected As Boolean
    Public e0 As Double
    Public V As Double
    Private Fy As Double, Fe As Double
    Public BBeam As Double, BCol As Double
    Public twBeam As Double, tfCol As Double
    Public KBeam As Double, tfBeam As Double
    Public HBeam As Double, BeamType As Sectype
    Public PhiWeld As Double
    'Angle
    Public N1 As Double, N2 As Double, N As Double
    Public M1_Ang As Double, fb_Ang As Double, Fbbig_Ang As Double, Ratio1_Ang As Double
    Public Ratio2_Ang As Double
    Public M2_Ang As Double, Ybar_Ang As Double, Ix_Ang As Double, Aw_Ang As Double
    Public BetaTop As Integer, LwTop As Double
    Public Fy1_Ang As Double, Ft1_Ang As Double, Fr_Ang As Double, Fweld_C As Double
    Public RatioAVG_Ang As Double, RatioAVGPercent_Ang As Double
    ''' <summary>
    ''' Angle error flags: 0 weld size, 1 angle length, 2 angle bending, 3 weld stress. Only indices
    ''' 0 to 3 are checked when DesignIsGood is set.
    ''' </summary>
    Public err(4) As Boolean
    'Vertical Stiff
    Public L2 As Double, L3 As Double, t2 As Double, t1 As Double, es_Vert As Double, es2_Vert As Double
    Public fp1_Vert As Double, fp2_Vert As Double
    Public Fp As Double, Ratio1_Vert As Double, Ratio2_Vert As Double
    Public L3tot1_vert As Double, L3tot1Limit_vert As Double, Ratio3_vert As Double
    Public Ratio4_vert As Double
    Public Ratio5_vert As Double
    Public Ratio6_Vert As Double, Fv As Double, fys_vert As Double
    Public Aw_vert As Double, Ybar_vert As Double, Ix_vert As Double, fy1_vert As Double
    Public ft1_vert As Double, ft2_vert As Double, M1_Vert As Double, ft_vert As Double
    Public fr_vert As Double
    Public RatioAVG_vert As Double, RatioAVGPercent_vert As Double
    ''' <summary>
    ''' Flags are stored as Double: 0 means pass and -1 means fail. CDbl of a True Boolean gives -1,
    ''' so the WeldLimit results fit the same convention.
    ''' </summary>
    Public err_vert(11) As Double
    'Triangular Stiff
    Public err_Tri(11) As Double
    Public Z_Tri As Double, fp_Tri As Double, Fp_big_Tri As Double
    Public L3toL2_Tri As Double, L3tot1_Tri As Double, BuklLimit1_Tri As Double, BuklLimit2_Tri As Double
    Public Ratio1_Tri As Double, Ratio2_Tri As Double, Ratio3_Tri As Double, Ratio4_Tri As Double
    Public es_Tri As Double, fy1_Tri As Double, M1_Tri As Double, ft1_Tri As Double, ft2_Tri As Double
    Public ft_Tri As Double, fr_Tri As Double
    Public Aw_Tri As Double, Ybar_Tri As Double, Ix_Tri As Double
    Public RatioAVG_Tri As Double, RatioAVGPercent_Tri As Double
    'General
    Public DCHint As String
    Public DesignIsGood As Boolean
#Region "All"
    ''' <summary>
    ''' Only copies inputs into fields and computes nothing. It must run before DoDesign, because
    ''' every design routine reads these fields.
    ''' </summary>
    Public Sub SetConnection(MyIsLtype As Boolean, MyLSection As SSection, MyStiffPlate As SPlate,
                             MyStiffNumbers As Integer, MyIsVerticalStiffness As Boolean, MyHorizPlate As SPlate,
                             MyDC As Double, MyIsConnected As Boolean, Mye0 As Double, MyFy As Double,
                             MyFe As Double, MyV As Double, MyL1 As Double, MyBBeam As Double, MyBCol As Double,
                             MytwBeam As Double, MyKBeam As Double, MytfCol As Double, MytfBeam As Double,
                             MyHBeam As Double, MyBeamType As Sectype, MyPhiWeld As Double,
                             MyBetaTop As Double, MyL2 As Double, MyL3 As Double, Myt1 As Double, Myt2 As Double)
        IsLType = MyIsLtype
        LSection = MyLSection
        StiffPlate = MyStiffPlate
        StiffNumbers = MyStiffNumbers
        IsVerticalStiffness = MyIsVerticalStiffness
        HorizPlate = MyHorizPlate
        DC = MyDC
        IsConnected = MyIsConnected
        e0 = Mye0
        ' An angle carries the whole reaction. Stiffeners share it equally, so V becomes load per
        ' stiffener; for example MyV = 100 with StiffNumbers = 2 gives V = 50. StiffNumbers must
        ' be nonzero here.
        If IsLType Then
            V = MyV
        Else
            V = MyV / StiffNumbers
        End If
        Fy = MyFy
        Fe = MyFe
        L1 = MyL1
        BBeam = MyBBeam
        BCol = MyBCol
        twBeam = MytwBeam
        tfCol = MytfCol
        KBeam = MyKBeam
        tfBeam = MytfBeam
        HBeam = MyHBeam
        BeamType = MyBeamType
        PhiWeld = MyPhiWeld
        ' CInt rounds MyBetaTop to the nearest integer, so 2.5 becomes 2 under banker's rounding.
        BetaTop = CInt(MyBetaTop)
        L2 = MyL2
        L3 = MyL3
        t2 = Myt2
        t1 = Myt1
        t2 = Myt2
    End Sub
    ''' <summary>
    ''' Returns without touching any result field when IsConnected is False, so earlier results stay
    ''' as they were.
    ''' </summary>
    Public Sub DoDesign()
        If Not IsConnected Then Return

        If IsLType Then
            DesignAngle()
        Else
            DesignStiffners()
        End If
    End Sub
#End Region

#Region "Angle"
    Private Sub DesignAngle()
        ' WeldLimit returns True when the weld size fits the angle thickness and column flange.
        ' The Not turns a False result into an error flag.
        err(0) = Not clsSharedParam.WeldLimit(LSection.tw, tfCol, DC, DC_Min, DC_Max, True)
        If L1 > BCol Then err(1) = True
        Dim err10 As Boolean
        Dim twBeamTotal As Double
        If BeamType = Sectype.I Then
            twBeamTotal = twBeam
        Else
            twBeamTotal = twBeam * 2
        End If
        ' N1 and N2 are required bearing lengths under the beam. A non-I section splits V in half
        ' across its two webs.
        If frmMain.Connection.DsignType = eDesignType.ASD Then
            If BeamType = Sectype.I Then
                N1 = 1.5 * V / (Fy * twBeam - 2.5 * KBeam)
                If N1 < KBeam Then N1 = KBeam
                N2 = (((V / (0.4 * twBeam ^ 2) / Math.Pow((200000 * Fy * tfBeam / twBeam), 0.5)) - 1) / (twBeam / tfBeam) ^ 1.5 + 0.2) _
                    * HBeam / 4 * 2
            Else
                N1 = 1.5 * (V / 2) / (Fy * twBeam - 2.5 * KBeam)
                If N1 < KBeam Then N1 = KBeam
                N2 = (((V / 2 / (0.4 * twBeam ^ 2) / Math.Pow((200000 * Fy * tfBeam / twBeam), 0.5)) - 1) / (twBeam / tfBeam) ^ 1.5 + 0.2) _
                        * HBeam / 4 * 2
            End If
        Else
            If BeamType = Sectype.I Then
                N1 = 1 * V / (Fy * twBeam - 2.5 * KBeam)
                If N1 < KBeam Then N1 = KBeam
                N2 = (((V / (0.4 * twBeam ^ 2) / Math.Pow((200000 * Fy * tfBeam / twBeam), 0.5)) - 1) / (twBeam / tfBeam) ^ 1.5 + 0.2) _
                        * HBeam / 4 / 0.75
            Else
                N1 = 1 * V / 2 / (Fy * twBeam - 2.5 * KBeam)
                If N1 < KBeam Then N1 = KBeam
                N2 = (((V / 2 / (0.4 * twBeam ^ 2) / Math.Pow((200000 * Fy * tfBeam / twBeam), 0.5)) - 1) / (twBeam / tfBeam) ^ 1.5 + 0.2) _
                        * HBeam / 4 / 0.75
            End If
        End If
        ' The bearing length is the larger of the two requirements, but never less than KBeam.
        N = Math.Max(N1, N2)
        If N < KBeam Then
            N = KBeam
        End If
        ' The angle leg bends about its root, with a lever arm from mid-bearing plus the setback
        ' e0, less the leg thickness.
        M1_Ang = V * (N / 2 + e0 - LSection.tw)
        ' Dividing by tw²·L1/4, the plastic section modulus of an L1-wide plate of thickness tw,
        ' gives the bending stress.
        fb_Ang = M1_Ang / (LSection.tw ^ 2 * L1) * 4
        ' Allowable bending stress is Fy/1.67 for ASD and 0.9·Fy otherwise. For example, Fy = 400
        ' gives 239.5 or 360.
        If frmMain.Connection.DsignType = eDesignType.ASD Then
            Fbbig_Ang = Fy / 1.67
        Else
            Fbbig_Ang = Fy * 0.9
        End If
        Ratio1_Ang = fb_Ang / Fbbig_Ang
        If Ratio1_Ang > 1 Then err(2) = True
        'Ratio
        M2_Ang = V * (N / 2 + e0)
        ' Top weld length is twice BetaTop times the weld size, capped at L1. For example, BetaTop
        ' = 2 and DC = 6 give 24.
        LwTop = 2 * BetaTop * DC
        If LwTop > L1 Then LwTop = L1

        ' Fills Ybar_Ang, Aw_Ang and Ix_Ang for the weld group, passing L1 - LwTop as one segment
        ' length. The returned flag is not used afterwards.
        err10 = clsSharedParam.BoxWeldProp(L1, LSection.H, 0, 0, 0, L1 - LwTop, 0, Ybar_Ang, Aw_Ang, Ix_Ang, 0, 0)

        Fy1_Ang = V / Aw_Ang
        ' Bending stress at the extreme weld fibre: distance half the leg height plus the absolute
        ' centroid offset, over Ix_Ang.
        Ft1_Ang = M2_Ang * (LSection.H / 2 + Math.Abs(Ybar_Ang)) / Ix_Ang
        ' Direct shear and bending stress are combined as a vector resultant.
        Fr_Ang = (Fy1_Ang ^ 2 + Ft1_Ang ^ 2) ^ 0.5
        ' Weld capacity per unit length. For PhiWeld = 1, Fe = 400 and DC = 6, ASD gives
        ' 0.3·0.707·400·6 = 509.04, and the other type multiplies by 2·0.75 to get 763.56.
        If frmMain.Connection.DsignType = eDesignType.ASD Then
            Fweld_C = PhiWeld * 0.3 * 0.707 * Fe * DC
        Else
            Fweld_C = PhiWeld * 2 * 0.75 * 0.3 * 0.707 * Fe * DC
        End If
        Ratio2_Ang = Fr_Ang / Fweld_C
        If Ratio2_Ang > 1 Then err(3) = True

        ' The overall ratio is the plain mean of the bending and weld ratios. It is not the
        ' governing maximum.
        RatioAVG_Ang = (Ratio1_Ang + Ratio2_Ang) / 2
        RatioAVGPercent_Ang = RatioAVG_Ang * 100
        ' Builds a display hint from the weld-size bounds found by WeldLimit.
        DCHint = "محدوده مجاز" & vbCrLf & "بعد حداقل: " & DC_Min & vbTab & "بعد حداکثر: " & DC_Max

        DesignIsGood = True
        ' A single raised flag among indices 0 to 3 marks the design as failing.
        For i = 0 To 3
            If err(i) Then
                DesignIsGood = False
                Exit For
            End If
        Next
    End Sub
#End Region

#Region "Stiffners"
    Private Sub DesignStiffners()
        If IsVerticalStiffness = True Then
            DesignVerticalStiffners()
        Else
            DesignTriangularStiffners()
        End If
    End Sub

    Private Sub DesignVerticalStiffners()
        ' Both stiffener thicknesses, t1 and t2, are checked against the column flange for the
        ' current weld size.
        err_vert(0) = CDbl(Not clsSharedParam.WeldLimit(t1, tfCol, DC, DC_Min, DC_Max, False))
        err_vert(1) = CDbl(Not clsSharedParam.WeldLimit(t2, tfCol, DC, DC_Min, DC_Max, False))

        ' Setting an entry to -1 matches the CDbl(True) value used for the weld flags, so the
        ' final check only tests for nonzero.
        If L1 > BCol Then err_vert(2) = -1
        Dim err10_Vert As Boolean
        Dim twBeamTotal As Double
        If BeamType = Sectype.I Then
            twBeamTotal = twBeam
        Else
            twBeamTotal = twBeam * 2
        End If
        ' Uses the same bearing-length idea as the angle design, with different coefficients:
        ' 0.66/90 for ASD and 0.99/135 otherwise.
        If frmMain.Connection.DsignType = eDesignType.ASD Then
            If BeamType = Sectype.I Then
                N1 = V / (0.66 * Fy * (twBeam - 2.5 * KBeam))
                N2 = (V / (90 * twBeam ^ 2 * (Fy * tfBeam / twBeam) ^ 0.5) - 1) * (HBeam / (3 * (twBeam / tfBeam) ^ 1.5))
            Else
                N1 = V / 2 / (0.66 * Fy * (twBeam - 2.5 * KBeam))
                N2 = (V / 2 / (90 * twBeam ^ 2 * (Fy * tfBeam / twBeam) ^ 0.5) - 1) * (HBeam / (3 * (twBeam / tfBeam) ^ 1.5))
            End If
        Else
            If BeamType = Sectype.I Then
                N1 = V / (0.99 * Fy * (twBeam - 2.5 * KBeam))
                N2 = (V / (135 * twBeam ^ 2 * (Fy * tfBeam / twBeam) ^ 0.5) - 1) * (HBeam / (3 * (twBeam / tfBeam) ^ 1.5))
            Else
                N1 = V / 2 / (0.99 * Fy * (twBeam - 2.5 * KBeam))
                N2 = (V / 2 / (135 * twBeam ^ 2 * (Fy * tfBeam / twBeam) ^ 0.5) - 1) * (HBeam / (3 * (twBeam / tfBeam) ^ 1.5))
            End If

        End If
        N = Math.Max(N1, N2)
        If N < KBeam Then
            N = KBeam
        End If
        ' The stiffener must be at least as long as the bearing length plus setback.
        If L3 < N + e0 Then
            err_vert(3) = -1
        End If
        ' es_Vert places the load at mid-bearing measured from the column face. es2_Vert is its
        ' offset from the stiffener mid-length.
        es_Vert = L3 - N / 2
        es2_Vert = es_Vert - L3 / 2
        fp1_Vert = V / ((L3 - e0) * t1)
        ' Axial plus bending stress on the t1 × L3 section, using the section modulus t1·L3²/6.
        fp2_Vert = V / (L3 * t1) + 6 * V * es2_Vert / (t1 * L3 ^ 2)
        If frmMain.Connection.DsignType = eDesignType.ASD Then
            Fp = 0.9 * Fy
        Else
            Fp = 1.35 * Fy
        End If
        Ratio1_Vert = fp1_Vert / Fp         'بر شدن لبه مضاعف تنش 
        If Ratio1_Vert > 1 Then
            err_vert(4) = -1
        End If
        Ratio2_Vert = fp2_Vert / Fp         'کمانش لبه بحرانی
        If Ratio2_Vert > 1 Then
            err_vert(5) = -1
        End If
        L3tot1_vert = L3 / t1
        ' Slenderness limit 250/√Fy. For example, Fy = 400 gives 12.5, so L3/t1 above 12.5 fails.
        L3tot1Limit_vert = 250 / Math.Pow(Fy, 0.5)
        Ratio3_vert = L3tot1_vert / L3tot1Limit_vert  'کمانش پلیست
        If Ratio3_vert > 1 Then
            err_vert(6) = -1
        End If
        If frmMain.Connection.DsignType = eDesignType.ASD Then
            Fv = 0.4 * Fy
        Else
            Fv = 0.6 * Fy
        End If
        ' 1.5·V/area is the peak shear stress in a rectangular section.
        fys_vert = 3 * V / (2 * (t1 * L3))
        Ratio4_vert = fys_vert / Fv      'تنش برشی در ناحیه سخت کننده
        If Ratio4_vert > 1 Then
            err_vert(7) = -1
        End If
        ' The stiffener must be no thinner than the total beam web thickness and no thicker than
        ' t2.
        If twBeamTotal > t1 Or t1 > t2 Then
            err_vert(8) = -1
        End If
        ' Same capped top-weld length as in the angle design.
        LwTop = 2 * BetaTop * DC
        If LwTop > L1 Then LwTop = L1

        ' Gets the weld-group area, centroid and inertia for all stiffeners together. A False
        ' result is recorded as error flag 9.
        err10_Vert = clsSharedParam.STFWeldProp(L1, L2, t2, t1, L1 - LwTop, StiffNumbers, Aw_vert, Ybar_vert, Ix_vert)

        If err10_Vert = False Then
            err_vert(9) = -1
        End If
        ' Multiplying by StiffNumbers restores the full reaction, because V was divided per
        ' stiffener in SetConnection.
        fy1_vert = StiffNumbers * V / Aw_vert
        M1_Vert = StiffNumbers * V * es_Vert
        ' Bending stress uses Ybar_vert directly as the fibre distance.
        ft_vert = M1_Vert * Ybar_vert / Ix_vert
        fr_vert = (fy1_vert ^ 2 + ft_vert ^ 2) ^ 0.5
        If frmMain.Connection.DsignType = eDesignType.ASD Then
            Fweld_C = PhiWeld * 0.3 * 0.707 * Fe * DC
        Else
            Fweld_C = PhiWeld * 2 * 0.75 * 0.3 * 0.707 * Fe * DC
        End If
        Ratio5_vert = fr_vert / Fweld_C     'تنش برشی در جوش
        If Ratio5_vert > 1 Then
            err_vert(10) = -1
        End If
        ' Compares twice the weld capacity with the plate shear capacity t1·Fv.
        Ratio6_Vert = 2 * Fweld_C / (t1 * Fv)  'کنترل ضخامت سخت کننده
        If Ratio6_Vert > 1 Then
            err_vert(11) = -1
        End If
        ' Mean of the six ratios, scaled to a percentage on the next line.
        RatioAVG_vert = (Ratio1_Vert + Ratio2_Vert + Ratio3_vert + Ratio4_vert + Ratio5_vert + Ratio6_Vert) / 6
        RatioAVGPercent_vert = RatioAVG_vert * 100
        ' All twelve flags, 0 to 11, are scanned.
        DesignIsGood = True
        For i = 0 To 11
            If err_vert(i) <> 0 Then
                DesignIsGood = False
                Exit For
            End If
        Next
    End Sub

    Private Sub DesignTriangularStiffners()
        err_Tri(0) = CDbl(Not clsSharedParam.WeldLimit(t1, tfCol, DC, DC_Min, DC_Max, False))
        err_Tri(1) = CDbl(Not clsSharedParam.WeldLimit(t2, tfCol, DC, DC_Min, DC_Max, False))

        If L1 > BCol Then err_Tri(2) = -1
        Dim err10_Tri As Boolean
        Dim twBeamTotal As Double
        If BeamType = Sectype.I Then
            twBeamTotal = twBeam
        Else
            twBeamTotal = twBeam * 2
        End If
        If frmMain.Connection.DsignType = eDesignType.ASD Then
            If BeamType = Sectype.I Then
                N1 = V / (0.66 * Fy * (twBeam - 2.5 * KBeam))
                N2 = (V / (90 * twBeam ^ 2 * (Fy * tfBeam / twBeam) ^ 0.5) - 1) * (HBeam / (3 * (twBeam / tfBeam) ^ 1.5))
            Else
                N1 = V / 2 / (0.66 * Fy * (twBeam - 2.5 * KBeam))
                N2 = (V / 2 / (90 * twBeam ^ 2 * (Fy * tfBeam / twBeam) ^ 0.5) - 1) * (HBeam / (3 * (twBeam / tfBeam) ^ 1.5))
            End If
        Else
            If BeamType = Sectype.I Then
                N1 = V / (0.99 * Fy * (twBeam - 2.5 * KBeam))
                N2 = (V / (135 * twBeam ^ 2 * (Fy * tfBeam / twBeam) ^ 0.5) - 1) * (HBeam / (3 * (twBeam / tfBeam) ^ 1.5))
            Else
                N1 = V / 2 / (0.99 * Fy * (twBeam - 2.5 * KBeam))
                N2 = (V / 2 / (135 * twBeam ^ 2 * (Fy * tfBeam / twBeam) ^ 0.5) - 1) * (HBeam / (3 * (twBeam / tfBeam) ^ 1.5))
            End If

        End If
        N = Math.Max(N1, N2)
        If N < KBeam Then
            N = KBeam
        End If
        ' The load is assumed to act at 0.6·L3 from the column face.
        es_Tri = 0.6 * L3
        If L3 < es_Tri + N / 2 Then
            err_Tri(3) = -1
        End If
        ' L3/L2 above 2 is flagged. That ratio also picks the buckling check and drives Z_Tri.
        L3toL2_Tri = L3 / L2
        L3tot1_Tri = L3 / t1
        If L3toL2_Tri > 2 Then
            err_Tri(4) = -1
        End If
        ' The second limit scales the first by L3/L2. For example, Fy = 400 gives 33.02, and with
        ' L3/L2 = 1.5 the second limit is 49.53.
        BuklLimit1_Tri = 660.4 / Math.Pow(Fy, 0.5)
        BuklLimit2_Tri = 660.4 * L3toL2_Tri / Math.Pow(Fy, 0.5)

        Dim R1 As Double = L3tot1_Tri / BuklLimit1_Tri
        Dim R2 As Double = L3tot1_Tri / BuklLimit2_Tri
        ' For L3/L2 from 0.5 to 1 the first limit applies, and above 1 up to 2 the second.
        ' Ratio1_Tri is assigned only inside these ranges.
        If L3toL2_Tri >= 0.5 And L3toL2_Tri <= 1 Then
            If R1 > 1 Then err_Tri(5) = -1
            Ratio1_Tri = R1

        End If
        If L3toL2_Tri > 1 And L3toL2_Tri <= 2 Then
            If R2 > 1 Then err_Tri(6) = -1
            Ratio1_Tri = R2
        End If

        If frmMain.Connection.DsignType = eDesignType.ASD Then
            Fp_big_Tri = 0.6 * Fy
        Else
            Fp_big_Tri = 0.9 * Fy
        End If
        ' A cubic factor in L3/L2. For example, a ratio of 1 gives 1.39 - 2.2 + 1.27 - 0.25 =
        ' 0.21.
        Z_Tri = 1.39 - 2.2 * L3toL2_Tri + 1.27 * L3toL2_Tri ^ 2 - 0.25 * L3toL2_Tri ^ 3

        ' Plate stress is the load over L3·t1·Z_Tri, so a smaller Z_Tri raises the stress.
        fp_Tri = V / (L3 * t1 * Z_Tri)
        Ratio2_Tri = fp_Tri / Fp_big_Tri
        If Ratio2_Tri > 1 Then
            err_Tri(7) = -1
        End If
        If twBeamTotal > t1 Or t1 > t2 Then
            err_Tri(8) = -1
        End If
        ' Top-weld length and weld properties follow the same steps as the vertical stiffener.
        LwTop = 2 * BetaTop * DC
        If LwTop > L1 Then LwTop = L1
        err10_Tri = clsSharedParam.STFWeldProp(L1, L2, t2, t1, L1 - LwTop, StiffNumbers, Aw_Tri, Ybar_Tri, Ix_Tri)

        If Not err10_Tri Then
            err_Tri(9) = -1
        End If
        ' The full reaction is restored from the per-stiffener V, and the moment uses the 0.6·L3
        ' eccentricity.
        fy1_Tri = StiffNumbers * V / Aw_Tri
        M1_Tri = StiffNumbers * V * es_Tri
        ft_Tri = M1_Tri * Ybar_Tri / Ix_Tri
        fr_Tri = (fy1_Tri ^ 2 + ft_Tri ^ 2) ^ 0.5
        If frmMain.Connection.DsignType = eDesignType.ASD Then
            Fweld_C = PhiWeld * 0.3 * 0.707 * Fe * DC
        Else
            Fweld_C = PhiWeld * 2 * 0.75 * 0.3 * 0.707 * Fe * DC
        End If
        Ratio3_Tri = fr_Tri / Fweld_C       'تنش برشی در جوش
        If Ratio3_Tri > 1 Then
            err_Tri(10) = -1
        End If
        ' Mean of the buckling, plate-stress and weld ratios.
        RatioAVG_Tri = (Ratio1_Tri + Ratio2_Tri + Ratio3_Tri) / 3
        RatioAVGPercent_Tri = RatioAVG_Tri * 100
        ' Flags 0 to 10 are scanned, and the first nonzero one marks the design as failing.
        DesignIsGood = True
        For i = 0 To 10
            If err_Tri(i) <> 0 Then
                DesignIsGood = False
                Exit For
            End If
        Next
    End Sub

#End Region


End Class
End Namespace
