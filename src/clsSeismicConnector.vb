' Checks a welded beam-to-column moment connection in three stages: end plates on the beam
' flanges, continuity plates across the column, and doubler plates on the panel zone.
' SetConnection copies geometry, material and load values into public fields, and DoDesign then
' runs the stages, each writing ratios, error flags, a hint string and a pass flag back into
' fields for callers to read. The stages share state: the doubler stage reads dt1 from the end
' plate stage and BuclRate1 from the continuity stage, so the call order in DoDesign must be kept.
' Every strength switches between ASD and LRFD factors by reading the design type on
' frmMain.Connection.
Namespace ConnectionDesign
Public Class clsSeismicConnector
    Public IsConnected As Boolean

    Public EndPlates As SPlate
    Public ContinutyPlate As SPlate
    Public DD As Double
    Public DE As Double
    Public DF As Double
    Public IsVerticalDBLPlates As Boolean
    Public DoublierPlate As SPlate
    Public DG As Double
    Public DG_Min As Double
    Public DG_Max As Double
    Public LG As Double

    Public Fy As Double
    Public Fe As Double

    Private e As Double

    Public IsDesign As Boolean
    Public IsDoubleBeam As Boolean
    Public dt1 As Double
    Public dt2 As Double
    Public M1 As Double
    Public M2 As Double
    Public Tm As Double
    Public Lp As Double       'Dist From Plastic Section
    Public Bg2 As Double
    Public Lweld_EndPl As Double
    Public VPanel As Double

    ''' <summary>
    ''' End plate flags, indexes 0 to 10; any True entry clears EndPlateIsgood. Most checks only
    ''' ever set a flag to True, while index 2 is assigned both ways from WeldLimit.
    ''' </summary>
    Public err(10) As Boolean
    Public Bbeam As Double
    Public Bcol As Double
    Public HBeam As Double
    Public Ft As Double
    Public ft_EndPl As Double
    Public Ratio1_EndPl As Double
    Public Ratio2_EndPl As Double
    Public Ratio3_EndPl As Double
    Public Fweld_D As Double
    Public PhiWeld As Double
    Public ftWeld_EndPl As Double
    Public Fweld_e As Double
    Public ftEWeld_EndPl As Double
    Public RatioAVG_EndPl As Double
    Public RAtioAVGPercent_EndPl As Double
    Public tfBeam As Double
    Public DD_Max As Double
    Public DD_Min As Double

    '========Continuty Platez===========

    Public IsSeismic As Boolean
    ''' <summary>
    ''' Continuity plate flags, indexes 0 to 12; indexes 9 to 11 are recorded but are skipped when
    ''' ContinutyPlateIsgood is decided.
    ''' </summary>
    Public err_st(12) As Boolean
    Public Ratio1_St As Double
    Public Ratio2_St As Double
    Public Ratio3_St As Double
    Public Ratio4_St As Double
    Public Ratio5_St As Double
    Public Ratio6_St As Double
    Public A_st As Double
    Public DF_Min As Double
    Public DF_Max As Double
    Public Pbf As Double
    Public Vs As Double
    Public ColumnType As Double
    Public twcol As Double
    Public H2 As Double
    Public HCol As Double
    Public tfCol As Double
    Public LeftBeamExists As Boolean
    Public TeloranceL_St As Double
    Public Bstots As Double
    Public BuclRate1 As Double
    Public BuclRate2 As Double
    Public fs_St As Double
    Public Fsbig_St As Double
    Public KCol As Double
    Public VCol As Double
    Public fw_St As Double
    Public fwF As Double
    Public lws As Double
    Public Rw As Double
    Public FRbw As Double
    Public FRbc As Double
    Public RatioAVG_St As Double
    Public RatioAVGPercent_St As Double
    Public eCol As Double

    Public db2 As Double
    Public db1 As Double
    Public bColGros As Double
    Public fatoFy As Double
    '============Double Plate===========
    Public IsDoubleDoubler As Boolean
    Public Nd As Double
    Public twcDesign As Double
    Public twColDesign As Double
    Public FvPanel As Double
    Public Deltat As Double
    Public tZ As Double
    Public wZ As Double
    Public dZ As Double
    Public LZ As Double
    Public VMCol As Double
    Public VMtd As Double
    Public VMPanel As Double

    Public Ratio1_Panel As Double
    Public Ratio2_Panel As Double
    Public Ratio3_Panel As Double
    Public Lwd As Double
    Public CosTeta As Double
    ''' <summary>
    ''' Panel flags 0 to 4; index 4 can only be set when the doubler plates are not vertical.
    ''' </summary>
    Public err_Panel(4) As Boolean
    Public VmWeld As Double
    Public Bdtotd As Double

    Public RatioAvg_Panel As Double
    Public RatioAvgPercent_Panel As Double

    ''' <summary>
    ''' Hint text for each weld size input, rebuilt on every design run from the current minimum and
    ''' maximum values.
    ''' </summary>
    Public DDHint As String
    Public DEHint As String
    Public DFHint As String
    Public DGHint As String
    Public EndPlateIsgood As Boolean
    Public ContinutyPlateIsgood As Boolean
    Public DoublierPlateIsgood As Boolean
    ''' <summary>
    ''' Set True by the end plate stage when either weld ratio exceeds 1 or DE is larger than the
    ''' plate thickness; it never changes EndPlateIsgood.
    ''' </summary>
    Public NeedToStiffness As Boolean

    Public WebNumber As Integer

    ''' <summary>
    ''' Only stores inputs; it computes nothing and clears no flags, so it must run before DoDesign
    ''' for the results to reflect these values.
    ''' </summary>
    Public Sub SetConnection(ByVal MyIsConnected As Boolean, ByVal MyMomentPlate As SPlate, ByVal MyContinutyPlate As SPlate, ByVal MyDD As Double, ByVal MyDE As Double, ByVal MyDF As Double, ByVal MyIsVerticalDBLPlates As Boolean, ByVal MyDoublierPlate As SPlate, ByVal MyDG As Double, ByVal MyLG As Double, ByVal MyFy As Double, ByVal MyFe As Double, ByVal MyBbeam As Double, ByVal MyBcol As Double, ByVal MyHBeam As Double, ByVal MyM1 As Double, ByVal MyLp As Double, ByVal MyPhiWeld As Double, ByVal MytfBeaM As Double, ByVal MyIsSeismic As Double, ByVal MyM2 As Double, ByVal MyColType As Sectype, ByVal MytwCol As Double, ByVal MyH2 As Double, ByVal MyHCol As Double, ByVal MytfCol As Double, ByVal MyLeftBeamExsits As Boolean, ByVal MyKCol As Double, ByVal MyVcol As Double, ByVal MyeCol As Double, ByVal MyIsDoubleDoubler As Boolean)
        Me.IsConnected = MyIsConnected
        Me.EndPlates = MyMomentPlate
        Me.ContinutyPlate = MyContinutyPlate
        Me.DD = MyDD
        Me.IsVerticalDBLPlates = MyIsVerticalDBLPlates
        Me.DoublierPlate = MyDoublierPlate
        Me.DG = MyDG
        Me.DE = MyDE
        Me.DF = MyDF
        Me.LG = MyLG
        Me.Fy = MyFy
        Me.Fe = MyFe
        Me.Bbeam = MyBbeam
        Me.Bcol = MyBcol
        Me.HBeam = MyHBeam
        Me.M1 = MyM1
        Me.M2 = MyM2
        Me.Lp = MyLp
        Me.PhiWeld = MyPhiWeld
        Me.tfBeam = MytfBeaM
        ' The seismic switch arrives as a Double, so any nonzero value turns seismic detailing on.
        Me.IsSeismic = CBool(MyIsSeismic)
        ' The section kind is kept as a number; the design stages compare it with 0 and with
        ' Sectype members.
        Me.ColumnType = CInt(MyColType)
        Me.twcol = MytwCol
        Me.H2 = MyH2
        Me.HCol = MyHCol
        Me.tfCol = MytfCol
        Me.LeftBeamExists = MyLeftBeamExsits
        Me.KCol = MyKCol
        Me.VCol = MyVcol
        Me.eCol = MyeCol
        Me.IsDoubleDoubler = MyIsDoubleDoubler
    End Sub

    ''' <summary>
    ''' When IsConnected is False nothing is computed and every result field keeps its previous
    ''' value.
    ''' </summary>
    Public Sub DoDesign()
        If Me.IsConnected Then
            DesignEndPlates()
            DesignContinutyPlates()
            DesignDoublierPlates()
        End If

    End Sub
    ''' <summary>
    ''' Checks plate width against beam and column widths, plate tension, the weld along the plate
    ''' length and the edge weld, storing each ratio and flag.
    ''' </summary>
    Private Sub DesignEndPlates()
        If Me.EndPlates.B < Me.Bbeam Then Me.err(0) = True
        If Me.EndPlates.B > Me.Bcol Then Me.err(1) = True
        ' DD_Min and DD_Max are handed to WeldLimit here and later shown in DDHint.
        Me.err(2) = Not clsSharedParam.WeldLimit(EndPlates.t, tfBeam, DD, Me.DD_Min, Me.DD_Max, True)
        ' The flange force is the moment over the lever arm; for example HBeam 300 and plate t 20
        ' give dt1 320, and M1 of 160000000 gives Tm 500000.
        Me.dt1 = Me.HBeam + Me.EndPlates.t
        Me.Tm = Me.M1 / Me.dt1
        ' Allowable tension is 0.6 Fy for ASD and 0.9 Fy for LRFD; Fy 240 gives 144 or 216.
        If frmMain.Connection.DsignType = eDesignType.ASD Then
            Me.Ft = 0.6 * Me.Fy
        Else
            Ft = 0.9 * Me.Fy
        End If
        ' With B 200, t 20 and Tm 500000, ft is 125 and the ASD ratio is 125/144, about 0.87.
        Me.ft_EndPl = Me.Tm / (Me.EndPlates.B * Me.EndPlates.t)
        Me.Ratio1_EndPl = Me.ft_EndPl / Me.Ft
        If Me.Ratio1_EndPl > 1 Then Me.err(3) = True
        If 4 * Me.EndPlates.t < 50 Then Me.err(4) = True
        ' Lp must lie between 50 and four plate thicknesses, so a plate thinner than 12.5 cannot
        ' satisfy it, which err(4) reports separately.
        If Lp < 50 Or Lp > 4 * Me.EndPlates.t Then Me.err(5) = True
        ' Only the plate length beyond Lp is counted as weld, and that length must be at least the
        ' plate width.
        Me.Lweld_EndPl = Me.EndPlates.L - Me.Lp
        If Me.Lweld_EndPl < Me.EndPlates.B Then Me.err(6) = True
        ' The LRFD weld strength is the ASD value times 2 times 0.75, that is 1.5 times larger;
        ' two weld lines share the force in ftWeld_EndPl.
        If frmMain.Connection.DsignType = eDesignType.ASD Then
            Me.Fweld_D = Me.PhiWeld * 0.3 * 0.707 * Me.Fe * Me.DD
        Else
            Me.Fweld_D = Me.PhiWeld * 2 * 0.75 * 0.3 * 0.707 * Me.Fe * Me.DD
        End If
        Me.ftWeld_EndPl = 2 * Me.Fweld_D * Me.Lweld_EndPl
        Me.Ratio2_EndPl = Me.Tm / Me.ftWeld_EndPl

        If Me.Ratio2_EndPl > 1 Then Me.NeedToStiffness = True
        If Me.DE > Me.EndPlates.t Then Me.NeedToStiffness = True

        If frmMain.Connection.DsignType = eDesignType.ASD Then
            Me.Fweld_e = 0.6 * Me.Fy
        Else
            Me.Fweld_e = 0.9 * Me.Fy
        End If

        Dim MyTemp_e As Double
        Dim MyTemp_emin As Double
        Dim MyTemp_t As Double

        ' An edge weld smaller than the plate thickness loses 3 from its effective size.
        If Me.DE < Me.EndPlates.t Then
            MyTemp_e = Me.DE - 3
        Else
            MyTemp_e = Me.DE
        End If

        ' The minimum edge weld depends on the thinner of plate and column flange; for example t
        ' 20 and tfCol 15 give 15, so the minimum is 6. Above 40 no tier matches and the minimum
        ' stays 0.
        MyTemp_t = Math.Min(Me.EndPlates.t, Me.tfCol)

        If MyTemp_t <= 6 Then
            MyTemp_emin = 3
        ElseIf MyTemp_t > 6 And MyTemp_t <= 12 Then
            MyTemp_emin = 4
        ElseIf MyTemp_t > 12 And MyTemp_t <= 20 Then
            MyTemp_emin = 6
        ElseIf MyTemp_t > 20 And MyTemp_t <= 40 Then
            MyTemp_emin = 8
        End If

        ' With DE 10 and t 20 the effective size is 7, which passes both the minimum of 6 and the
        ' upper bound of 20.
        If MyTemp_e < MyTemp_emin Then Me.err(10) = True
        If MyTemp_e > Me.EndPlates.t Then Me.err(10) = True

        Me.ftEWeld_EndPl = Me.Fweld_e * Me.EndPlates.B * MyTemp_e
        Me.Ratio3_EndPl = Me.Tm / Me.ftEWeld_EndPl
        If Me.Ratio3_EndPl > 1 Then Me.NeedToStiffness = True


        ' The percentage is the plain mean of the three ratios, so one ratio above 1 can hide
        ' behind two small ones.
        Me.RatioAVG_EndPl = (Me.Ratio1_EndPl + Me.Ratio2_EndPl + Me.Ratio3_EndPl) / 3
        Me.RAtioAVGPercent_EndPl = Me.RatioAVG_EndPl * 100

        Me.DDHint = "محدوده مجاز" & vbCrLf & "بعد حداقل: " & Me.DD_Min & vbTab & "بعد حداکثر: " & Me.DD_Max
        Me.DEHint = "محدوده مجاز" & vbCrLf & "بعد حداقل: 1" & vbTab & "بعد حداکثر: " & Me.EndPlates.t.ToString


        ' The loop stops at the first True flag; only the pass flag is affected.
        Me.EndPlateIsgood = True
        For i As Integer = 0 To 10
            If Me.err(i) Then
                Me.EndPlateIsgood = False
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Checks continuity plate fit, width and thickness limits, local slenderness, axial stress,
    ''' weld shear and three column capacities against the flange force Pbf.
    ''' </summary>
    Private Sub DesignContinutyPlates()
        Me.TeloranceL_St = 30

        ' The stiffener area is taken from the end plate, so Pbf equals the full yield force of
        ' that plate.
        Me.A_st = Me.EndPlates.t * Me.EndPlates.B

        Dim MyTemp_b As Double
        Dim MyTemp_Bstot As Double
        Dim MyTemp_s As Double
        Dim MyTemp_D As Double

        ' Type 0 counts one column web; any other type counts two, which doubles the web thickness
        ' and web capacities below.
        If Me.ColumnType = 0 Then
            MyTemp_b = Me.twcol
            Me.WebNumber = 1
        Else
            MyTemp_b = 2 * Me.twcol
            Me.WebNumber = 2
        End If

        If Me.ContinutyPlate.B > Me.Bcol - MyTemp_b Then Me.err_st(0) = True
        If Me.ContinutyPlate.L > Me.HCol - 2 * Me.tfCol Then Me.err_st(1) = True

        If Me.LeftBeamExists Then
            ' With a beam on the other side the plate length must sit within 30 either side of the
            ' clear depth HCol minus both flanges.
            If Me.ContinutyPlate.L < Me.HCol - 2 * Me.tfCol - Me.TeloranceL_St Or Me.ContinutyPlate.L > Me.HCol - 2 * Me.tfCol + Me.TeloranceL_St Then
                Me.err_st(2) = True
            End If
        End If

        Me.Pbf = Me.A_st * Me.Fy

        If Me.ContinutyPlate.B + MyTemp_b < Me.Bbeam / 3 Then Me.err_st(3) = True

        ' The plate must be at least half the thinner of end plate and beam flange.
        If Me.ContinutyPlate.t < Math.Min(Me.EndPlates.t, Me.tfBeam) / 2 Then Me.err_st(4) = True

        '=========================Seismic Detailing===================

        If Me.IsSeismic Then
            ' In seismic design the plate may fall at most 30 short of the space between the
            ' flange tip and the web.
            If Me.ColumnType = sectype.IShape Then
                If Me.ContinutyPlate.B < Me.Bcol - Me.twcol - 30 Then Me.err_st(0) = True
            ElseIf Me.ColumnType = sectype.BoxShape Or Me.ColumnType = sectype.TubeShape Then
                If Me.ContinutyPlate.B < Me.Bcol - 2 * Me.twcol - 30 Then Me.err_st(0) = True
            End If
        End If

        If Me.ColumnType = sectype.DoupleIShape Then

            MyTemp_s = (Me.Bcol - Me.eCol) / 2

            If Me.ContinutyPlate.B < Me.Bcol - Me.twcol Then
                Me.lws = 4 * Me.ContinutyPlate.L
                MyTemp_D = Me.ContinutyPlate.B / 2
                MyTemp_Bstot = 0
            Else
                Me.lws = 8 * Me.ContinutyPlate.L
                MyTemp_D = Me.ContinutyPlate.B - MyTemp_s / 2
                MyTemp_Bstot = (Bcol - MyTemp_s) / 2
            End If

            ' Width over thickness is limited to 15, so a half width of 90 needs a plate at least
            ' 6 thick.
            If Me.ContinutyPlate.t < Math.Max(MyTemp_D, MyTemp_Bstot) / 15 Then Me.err_st(5) = True

            Me.Bstots = Math.Max(MyTemp_D, MyTemp_Bstot) / Me.ContinutyPlate.t
        Else
            If Me.ContinutyPlate.t < Me.ContinutyPlate.B / 2 / 15 Then Me.err_st(5) = True
            Me.lws = 4 * Me.ContinutyPlate.L
            Me.Bstots = Me.ContinutyPlate.B / 2 / Me.ContinutyPlate.t
        End If

        Me.BuclRate1 = 250 / (Me.Fy ^ 0.5)
        If Me.IsSeismic Then
            If Me.ColumnType = sectype.IShape Then
                Me.BuclRate2 = 0.55 * ((196133 / (Me.Fy)) ^ 0.5)
            Else
                Me.BuclRate2 = 1.4 * ((196133 / (Me.Fy)) ^ 0.5)
            End If

        Else
            Me.BuclRate2 = Me.BuclRate1
        End If

        Me.Ratio1_St = Me.Bstots / Math.Min(Me.BuclRate1, Me.BuclRate2)
        If Me.Ratio1_St > 1 Then Me.err_st(6) = True

        ' The flange force is spread over 0.9 of the plate area plus the web length under the
        ' plate and five KCol distances.
        Me.fs_St = Me.Pbf / (0.9 * Me.A_st + MyTemp_b * (Me.EndPlates.t + 5 * Me.KCol))
        Me.Fsbig_St = Me.Fy
        Me.Ratio2_St = Me.fs_St / Me.Fsbig_St
        If Me.Ratio2_St > 1 Then Me.err_st(7) = True


        ' Shear from both beam moments minus the column shear; the same expression is repeated as
        ' VPanel in the doubler stage.
        Me.Vs = Me.M1 / (Me.HBeam + Me.EndPlates.t) + Me.M2 / (Me.H2 + Me.EndPlates.t) - VCol
        If frmMain.Connection.DsignType = eDesignType.ASD Then
            Me.fw_St = Me.PhiWeld * 0.3 * 0.707 * Me.Fe * Me.DF
        Else
            Me.fw_St = Me.PhiWeld * 2 * 0.75 * 0.3 * 0.707 * Me.Fe * Me.DF
        End If
        Me.fwF = Me.fw_St * Me.lws
        Me.Ratio3_St = Me.Vs / Me.fwF
        If Me.Ratio3_St > 1 Then Me.err_st(8) = True

        ' ASD divides the web capacity by 1.67 where LRFD multiplies by 0.9, and the crippling
        ' term is 1.5 times larger for LRFD.
        If frmMain.Connection.DsignType = eDesignType.ASD Then
            Me.Rw = Me.WebNumber * (566 * (Me.twcol ^ 2) * (1 + 3 * (Me.EndPlates.t / Me.HCol) * ((Me.twcol / Me.tfCol) ^ 1.5)) * ((Me.Fy * Me.tfCol / Me.twcol) ^ 0.5))
            Me.FRbw = Me.WebNumber * 33941 / 1.67 * (Me.twcol ^ 3) * (Me.Fy ^ 0.5) / Me.HCol
        Else
            Me.Rw = Me.WebNumber * 1.5 * (566 * (Me.twcol ^ 2) * (1 + 3 * (Me.EndPlates.t / Me.HCol) * ((Me.twcol / Me.tfCol) ^ 1.5)) * ((Me.Fy * Me.tfCol / Me.twcol) ^ 0.5))
            Me.FRbw = Me.WebNumber * 33941 * 0.9 * (Me.twcol ^ 3) * (Me.Fy ^ 0.5) / Me.HCol
        End If

        Me.Ratio4_St = Me.Pbf / Me.Rw
        If Me.Ratio4_St > 1 Then Me.err_st(9) = True
        Me.Ratio5_St = Me.Pbf / Me.FRbw
        If Me.Ratio5_St > 1 Then Me.err_st(10) = True

        If frmMain.Connection.DsignType = eDesignType.ASD Then
            Me.FRbc = (Me.tfCol / 0.4) ^ 2 * Me.Fy / 1.67
        Else
            Me.FRbc = (Me.tfCol / 0.4) ^ 2 * Me.Fy * 0.9
        End If

        Me.Ratio6_St = Me.Pbf / Me.FRbc
        If Me.Ratio6_St > 1 Then Me.err_st(11) = True

        ' DF_Min and DF_Max come through WeldLimit and feed DFHint.
        Me.err_st(12) = Not clsSharedParam.WeldLimit(Me.ContinutyPlate.t, twcol, Me.DF, Me.DF_Min, Me.DF_Max, False)

        ' Only the first three ratios enter the average; ratios 4 to 6 are reported but not
        ' averaged.
        Me.RatioAVG_St = (Me.Ratio1_St + Me.Ratio2_St + Me.Ratio3_St) / 3
        Me.RatioAVGPercent_St = Me.RatioAVG_St * 100

        Me.DFHint = "محدوده مجاز" & vbCrLf & "بعد حداقل: " & Me.DF_Min & vbTab & "بعد حداکثر: " & Me.DF_Max
        ' Flags 9, 10 and 11 are skipped, so a failed column capacity alone leaves the plate
        ' marked good.
        Me.ContinutyPlateIsgood = True
        For i As Integer = 0 To 12
            If Me.err_st(i) Then
                If (i <> 9) And (i <> 10) And (i <> 11) Then
                    Me.ContinutyPlateIsgood = False
                    Exit For
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Compares panel shear from the beam moments with the capacity of the column web plus one or
    ''' two doubler plates, then checks the doubler weld and, for diagonal plates, plate
    ''' slenderness.
    ''' </summary>
    Private Sub DesignDoublierPlates()
        ' DG_Min and DG_Max come through WeldLimit and feed DGHint.
        Me.err_Panel(0) = Not clsSharedParam.WeldLimit(Me.DoublierPlate.t, twcol, Me.DG, Me.DG_Min, Me.DG_Max, True)

        Me.dt2 = Me.H2 + Me.EndPlates.t

        If Me.IsDoubleDoubler Then
            Me.Nd = 2
        Else
            Me.Nd = 1
        End If

        If Me.ColumnType = sectype.IShape Then
            Me.twColDesign = Me.twcol
        Else
            Me.twColDesign = 2 * Me.twcol
        End If

        Me.twcDesign = Me.Nd * Me.DoublierPlate.t + Me.twColDesign

        ' Panel width is the clear column depth and panel depth grows by the end plate and
        ' continuity plate thickness difference; HCol 300, tfCol 15, t 20 and 12 give wZ 270, dZ
        ' 308, LZ about 409.6 and CosTeta about 0.659.
        Me.Deltat = Me.EndPlates.t - Me.ContinutyPlate.t

        Me.wZ = Me.HCol - 2 * Me.tfCol
        Me.dZ = Me.HCol + Me.Deltat
        Me.LZ = (Me.wZ ^ 2 + Me.dZ ^ 2) ^ 0.5
        Me.tZ = Math.Min(twcol, Me.DoublierPlate.t)
        Me.CosTeta = Me.wZ / Me.LZ

        ' Shear stress is 0.16 Fy for ASD and 0.216 Fy for LRFD; Fy 240 gives 38.4 or 51.84.
        If frmMain.Connection.DsignType = eDesignType.ASD Then
            Me.FvPanel = 0.4 * 0.4 * Me.Fy
        Else

            Me.FvPanel = 0.4 * 0.6 * Me.Fy * 0.9
        End If

        ' Minimum panel thickness is (dZ+wZ)/90. For example, 560/90 gives 6.2.
        If Me.tZ < (Me.dZ + Me.wZ) / 90 Then Me.err_Panel(1) = True

        ' dt1 here is the value left by DesignEndPlates.
        Me.VPanel = Me.M1 / Me.dt1 + Me.M2 / Me.dt2 - Me.VCol

        Me.VMCol = Me.FvPanel * Me.wZ * Me.twColDesign

        ' Vertical plates add web-like shear area over wZ and weld along the shorter panel side;
        ' otherwise the plate force is projected by CosTeta and the weld runs the full diagonal.
        If Me.IsVerticalDBLPlates Then
            Me.VMtd = Me.FvPanel * Me.Nd * Me.DoublierPlate.t * Me.wZ
            Me.Lwd = 2 * Me.Nd * Math.Min(Me.dZ, wZ)
        Else
            If frmMain.Connection.DsignType = eDesignType.ASD Then
                Me.VMtd = 0.6 * Me.Fy * Me.Nd * Me.DoublierPlate.B * Me.DoublierPlate.t * Me.CosTeta
            Else
                Me.VMtd = 0.9 * Me.Fy * Me.Nd * Me.DoublierPlate.B * Me.DoublierPlate.t * Me.CosTeta
            End If
            Me.Lwd = 2 * Me.Nd * Me.LZ
        End If

        Me.VMPanel = Me.VMCol + Me.VMtd
        Me.Ratio1_Panel = Me.VPanel / (Me.VMPanel)
        If Me.Ratio1_Panel > 1 Then Me.err_Panel(2) = True

        ' As in the other welds, the LRFD weld strength is 1.5 times the ASD value.
        If frmMain.Connection.DsignType = eDesignType.ASD Then
            Me.VmWeld = Me.PhiWeld * Me.Lwd * Me.DG * 0.707 * 0.3 * Me.Fe
        Else
            Me.VmWeld = Me.PhiWeld * Me.Lwd * Me.DG * 0.707 * 0.3 * Me.Fe * 1.5
        End If
        ' The weld carries only the shear the column web cannot; when the web alone suffices the
        ' ratio is held at 0.
        Me.Ratio2_Panel = (Me.VPanel - Me.VMCol) / (Me.VmWeld)

        If Me.Ratio2_Panel < 0 Then Me.Ratio2_Panel = 0
        If Me.Ratio2_Panel > 1 Then Me.err_Panel(3) = True

        ' BuclRate1 here is the value left by DesignContinutyPlates; vertical plates skip this
        ' check and average two ratios instead of three.
        If Me.IsVerticalDBLPlates = False Then
            Me.Bdtotd = Me.DoublierPlate.B / Me.DoublierPlate.t
            Me.Ratio3_Panel = Me.Bdtotd / Me.BuclRate1
            If Me.Ratio3_Panel > 1 Then Me.err_Panel(4) = True

            Me.RatioAvg_Panel = (Me.Ratio1_Panel + Me.Ratio2_Panel + Me.Ratio3_Panel) / 3
        Else
            Me.RatioAvg_Panel = (Me.Ratio1_Panel + Me.Ratio2_Panel) / 2
        End If

        Me.RatioAvgPercent_Panel = Me.RatioAvg_Panel * 100
        Me.DGHint = "محدوده مجاز" & vbCrLf & "بعد حداقل: " & Me.DG_Min & vbTab & "بعد حداکثر: " & Me.DG_Max


        Me.DoublierPlateIsgood = True
        For i As Integer = 0 To 4
            If Me.err_Panel(i) Then
                Me.DoublierPlateIsgood = False
                Exit For
            End If
        Next
    End Sub
End Class
End Namespace
