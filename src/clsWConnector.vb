' Checks a welded shear connection that uses either a single plate or an angle section. A caller
' first stores all inputs with SetConnection, then calls DoDesign, which runs DesignAngle or
' DesignPlate. Each design computes three utilisation ratios, sets pass/fail flags and averages
' the ratios. The three ratios cover shear in the connecting element, weld A under direct shear
' plus torsion, and weld B under shear plus bending. Every result is left in public fields for the
' caller. The ASD or alternative factors are chosen from frmMain.Connection.DsignType on each run.
Imports System.math
Namespace ConnectionDesign
Public Class clsWConnector
    Public IsLType As Boolean
    Public LSection As SSection
    Public Plate As SPlate
    Public DA As Double
    Public DB As Double
    Public BetaTop As Integer
    Public BetaBot As Integer
    Public LwTop As Double
    Public LwBot As Double
    Public MaxLwTopBot As Double
    Public IsConnected As Boolean
    Public IsdoubleConnection As Boolean
    Public e0 As Double
    Public V As Double
    Public LWeldTop As Double
    Private Fy As Double
    Private Fe As Double
    Public twBeam As Double
    Public tfCol As Double
    Public H_2CBeam As Double
    Public BCol As Double

    Public DA_min, DA_max As Double
    Public DB_min, DB_max As Double

    Public Ybar_B As Double
    Public Aw_B, Ix_B As Double

    Public Xbar_A, Aw_A, J_A As Double
    Public e1 As Double
    Public T As Double
    Public fvX_A As Double
    Public fvY1_A As Double
    Public fvY2_A As Double
    Public Fr_A As Double
    Public Fweld_A, Fweld_B As Double
    Public Ratio1_A, Ratio2_A, RatioAvg, RatioAvgPercent As Double

    ''''Beam design->Critical section()
    Public M As Double
    Public fy_B, ft_B As Double
    Public Fr_B As Double
    Public Ratio3_B As Double

    Public Fv As Double
    Public PhiWeld As Double
    Public fvPl As Double
    ''' <summary>
    ''' Seven flags, indices 0 to 6; DesignPlate writes err and DesignAngle writes errW, and each
    ''' scans all seven to set DesignIsGood.
    ''' </summary>
    Public err(6), errW(6) As Boolean
    Public BeamType As Sectype
    Public BBeam As Double


    Public Warning(0) As Boolean
    Public DAHint, DBHint As String
    Public DesignIsGood As Boolean

    ''' <summary>
    ''' Only copies values into fields with no checks, so it must precede DoDesign for the results
    ''' to reflect these inputs.
    ''' </summary>
    Public Sub SetConnection(ByVal MyILType As Boolean, ByVal MyLSection As SSection, ByVal MyPlate As SPlate, ByVal MyIsConnected As Boolean, ByVal Mye As Double, ByVal MyDA As Double, ByVal MyDB As Double, ByVal MyV As Double, ByVal MyFy As Double, ByVal MyFe As Double, ByVal MytwBeam As Double, ByVal MytfCol As Double, ByVal MyH_2CBeam As Double, ByVal MyBCol As Double, ByVal MyIsDoubleConnection As Boolean, ByVal MyPhiWeld As Double, ByVal MyBetaTop As Integer, ByVal MyBetaBot As Integer, ByVal MyBeamType As Sectype, ByVal MyBBeam As Double)
        IsLType = MyILType
        LSection = MyLSection
        Plate = MyPlate
        IsConnected = MyIsConnected
        e0 = Mye
        DA = MyDA
        DB = MyDB
        V = MyV
        Fy = MyFy
        Fe = MyFe
        twBeam = MytwBeam
        tfCol = MytfCol
        H_2CBeam = MyH_2CBeam
        BCol = MyBCol
        IsdoubleConnection = MyIsDoubleConnection
        PhiWeld = MyPhiWeld
        BetaBot = MyBetaBot
        BetaTop = MyBetaTop
        BeamType = MyBeamType
        BBeam = MyBBeam

    End Sub

    ''' <summary>
    ''' When IsConnected is False nothing is computed and all result fields keep whatever they held
    ''' before.
    ''' </summary>
    Public Sub DoDesign()
        If IsConnected Then
            If IsLType Then
                DesignAngle()

            Else
                DesignPlate()

            End If
        End If
    End Sub

    Private Sub DesignPlate()

        'region of WeldLimit is t end of Angle or Plate
        err(0) = Not clsSharedParam.WeldLimit(Plate.t, twBeam, DA, DA_min, DA_max, True)
        err(1) = Not clsSharedParam.WeldLimit(Plate.t, tfCol, DB, DB_min, DB_max, False)


        Dim dd, AAw, IIx As Double
        Dim VTemp As Double
        ' In a double connection each side carries half the shear, e.g. V = 100 gives 50 per side.
        If IsdoubleConnection Then
            VTemp = V / 2
        Else
            VTemp = V
        End If

        If Plate.L > H_2CBeam Then
            err(2) = True
        End If

        ' Allowable shear stress is 0.4·Fy for ASD and 0.6·Fy otherwise, e.g. Fy = 240 gives 96 or
        ' 144.
        If frmMain.Connection.DsignType = eDesignType.ASD Then
            Fv = 0.4 * Fy
        Else
            Fv = 0.6 * Fy
        End If
        ' Peak shear on a rectangular section is 1.5 times the average, e.g. VTemp = 50, L = 20, t
        ' = 1 gives 3·50/40 = 3.75.
        fvPl = 3 * VTemp / (2 * Plate.L * Plate.t)
        Ratio1_A = fvPl / (Fv)
        If Ratio1_A > 1 Then
            err(3) = True
        End If


        Dim weldPropOk As Boolean

        ' Of the outputs, only Xbar_A, Aw_A and J_A are read afterwards; dd, AAw and IIx serve as
        ' scratch and are reused by the second call.
        weldPropOk = clsSharedParam.BoxWeldProp(Plate.B - e0, Plate.L, Plate.L, 0, 0, 0, Xbar_A, dd, Aw_A, AAw, IIx, J_A)
        ' Eccentricity of the shear about the weld centroid, e.g. Xbar_A = 3, B = 10, e0 = 2 gives
        ' 3 + 6 = 9.
        e1 = Xbar_A + (Plate.B + e0) / 2
        T = VTemp * e1
        ' Elastic torsion method: each torsional component is T times its distance from the
        ' centroid over J_A. The vertical torsional part is added to the direct share V/Aw_A
        ' before the resultant is formed.
        fvX_A = (T * (Plate.L / 2)) / J_A
        fvY1_A = VTemp / Aw_A
        fvY2_A = T * ((Plate.B - e0) / 2 + Xbar_A) / J_A
        Fr_A = (fvX_A ^ 2 + (fvY1_A + fvY2_A) ^ 2) ^ 0.5

        ' Weld strength per unit length uses throat 0.707·D and 0.3·Fe, with a further 2·0.75 =
        ' 1.5 factor in the non-ASD branch. For example, PhiWeld = 1, Fe = 480, DA = 0.6 gives
        ' 61.08 for ASD and 91.62 otherwise.
        If frmMain.Connection.DsignType = eDesignType.ASD Then
            Fweld_A = PhiWeld * 0.3 * 0.707 * Fe * DA
        Else
            Fweld_A = PhiWeld * 2 * 0.75 * 0.3 * 0.707 * Fe * DA
        End If
        Ratio2_A = Fr_A / Fweld_A
        If Ratio2_A > 1 Then
            err(4) = True
        End If

        ' Only a single vertical line of length Plate.L is described, yielding Ybar_B, Aw_B and
        ' Ix_B for the bending check.
        weldPropOk = clsSharedParam.BoxWeldProp(0, Plate.L, 0, 0, 0, 0, dd, Ybar_B, Aw_B, Ix_B, AAw, IIx)
        M = VTemp * e0
        fy_B = VTemp / Aw_B
        ' Bending stress is taken at the extreme fibre, half the weld length from the centroid.
        ft_B = (M * (Plate.L / 2)) / Ix_B
        Fr_B = (fy_B ^ 2 + ft_B ^ 2) ^ 0.5

        If frmMain.Connection.DsignType = eDesignType.ASD Then
            Fweld_B = PhiWeld * 0.3 * 0.707 * Fe * DB
        Else
            Fweld_B = PhiWeld * 2 * 0.75 * 0.3 * 0.707 * Fe * DB
        End If
        Ratio3_B = Fr_B / Fweld_B
        If Ratio3_B > 1 Then
            err(5) = True
        End If

        ' E.g. ratios 0.5, 0.8, 0.9 average to 0.733, shown as 73.3 percent.
        RatioAvg = (Ratio1_A + Ratio2_A + Ratio3_B) / 3
        RatioAvgPercent = RatioAvg * 100
        DAHint = ("محدوده مجاز" & vbCrLf & "بعد حداقل: " & DA_min & vbTab & "بعد حداکثر: " & DA_max)
        DBHint = ("محدوده مجاز" & vbCrLf & "بعد حداقل: " & DB_min & vbTab & "بعد حداکثر: " & DB_max)

        ' The loop stops at the first raised flag.
        DesignIsGood = True
        For i = 0 To 6
            If err(i) Then
                DesignIsGood = False
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Mirrors DesignPlate with LSection.tw and LSection.H in place of Plate.t and Plate.B. It adds
    ''' a leg-fit check and sizes weld B from BetaTop and BetaBot.
    ''' </summary>
    Private Sub DesignAngle()

        Dim unused As Double
        Dim VVTemp As Double
        Dim LLength As Double = Plate.L

        errW(0) = Not clsSharedParam.WeldLimit(LSection.tw, twBeam, DA, DA_min, DA_max, True)
        errW(1) = Not clsSharedParam.WeldLimit(LSection.tw, tfCol, DB, DB_min, DB_max, False)


        If BeamType = Sectype.I Then
            If (twBeam / 2 + Lsection.H) > BCol / 2 Then
                errw(6) = True
            End If
        Else
            If (BBeam + Lsection.H) > BCol / 2 Then
                errw(6) = True
            End If

        End If
        If IsdoubleConnection Then
            VVTemp = V / 2
        Else
            VVTemp = V
        End If

        If LLength > H_2CBeam Then
            errW(2) = True
        End If

        If frmMain.Connection.DsignType = eDesignType.ASD Then
            Fv = 0.4 * Fy
        Else
            Fv = 0.6 * Fy
        End If

        fvPl = 3 * VVTemp / (2 * LLength * LSection.tw)
        Ratio1_A = fvPl / (Fv)
        If Ratio1_A > 1 Then
            Me.errW(3) = True
        End If

        LwBot = BetaBot * DB
        LwTop = BetaTop * DB

        Dim weldPropOk As Boolean

        ' unused only receives outputs that are never read afterwards.
        weldPropOk = clsSharedParam.BoxWeldProp(LSection.H - e0, LLength, LLength, 0, 0, 0, Xbar_A, unused, Aw_A, unused, unused, J_A)
        e1 = Xbar_A + (Lsection.H + e0) / 2
        T = VVTemp * e1
        fvX_A = (T * (LLength / 2)) / J_A
        fvY1_A = VVTemp / Aw_A
        fvY2_A = T * ((Lsection.H - e0) / 2 + Xbar_A) / J_A
        Fr_A = (fvX_A ^ 2 + (fvY1_A + fvY2_A) ^ 2) ^ 0.5

        If frmMain.Connection.DsignType = eDesignType.ASD Then
            Fweld_A = PhiWeld * 0.3 * 0.707 * Fe * DA
        Else
            Fweld_A = PhiWeld * 2 * 0.75 * 0.3 * 0.707 * Fe * DA
        End If
        Ratio2_A = Fr_A / Fweld_A
        If Ratio2_A > 1 Then
            Me.errW(4) = True
        End If

        ' Each weld length is Beta times DB, capped at the leg H, e.g. BetaTop = 4, DB = 0.6 gives
        ' 2.4, cut to 2 when H = 2.
        LwBot = BetaBot * DB
        LwTop = BetaTop * DB

        If LwBot > LSection.H Then
            LwBot = LSection.H
        End If
        If LwTop > LSection.H Then
            LwTop = LSection.H
        End If


        ' The shorter length is passed first and the difference as the sixth argument, so that
        ' argument is never positive. For example, LwBot = 1.5 and LwTop = 2.4 pass 1.5 and -0.9.
        If LwBot <= LwTop Then
            weldPropOk = clsSharedParam.BoxWeldProp(LwBot, LLength, 0, 0, 0, LwBot - LwTop, unused, Ybar_B, Aw_B, Ix_B, unused, unused)
        Else
            weldPropOk = clsSharedParam.BoxWeldProp(LwTop, LLength, 0, 0, 0, LwTop - LwBot, unused, Ybar_B, Aw_B, Ix_B, unused, unused)
        End If


        M = VVTemp * e0
        fy_B = VVTemp / Aw_B
        ft_B = (M * (LLength / 2)) / Ix_B
        Fr_B = (fy_B ^ 2 + ft_B ^ 2) ^ 0.5

        If frmMain.Connection.DsignType = eDesignType.ASD Then
            Fweld_B = PhiWeld * 0.3 * 0.707 * Fe * DB
        Else
            Fweld_B = PhiWeld * 2 * 0.75 * 0.3 * 0.707 * Fe * DB
        End If
        Ratio3_B = Fr_B / Fweld_B
        If Ratio3_B > 1 Then
            Me.errW(5) = True
        End If

        RatioAvg = (Ratio1_A + Ratio2_A + Ratio3_B) / 3
        RatioAvgPercent = RatioAvg * 100

        DAHint = ("محدوده مجاز" & vbCrLf & "بعد حداقل: " & DA_min & vbTab & "بعد حداکثر: " & DA_max)
        DBHint = ("محدوده مجاز" & vbCrLf & "بعد حداقل: " & DB_min & vbTab & "بعد حداکثر: " & DB_max)


        DesignIsGood = True
        For i = 0 To 6
            If errW(i) Then
                DesignIsGood = False
                Exit For
            End If
        Next

    End Sub

End Class
End Namespace
