' Exposes the results held by one clsConnection as read-only values for display and reporting.
' Every property reads the connection, or one of its beam, column, W, F or seismic connector
' objects, at the moment it is called, so the values always show the connection's current state.
' Check ratios come back as strings with one decimal and a percent sign, yes/no and type flags
' also come back as fixed Farsi labels, and a few sizes are derived here from section dimensions.
' The only required order is construction with a connection before any property is read.
Namespace ConnectionDesign
Public Class clsDesignResults
    ''' <summary>
    ''' The only state in the class; it is set once in the constructor and every getter dereferences
    ''' it, so a Nothing connection makes each property throw a NullReferenceException.
    ''' </summary>
    Dim Con As clsConnection
    ''' <summary>
    ''' Returns True whatever the connection holds; the actual W connector type is reported by
    ''' W_Type_IsL.
    ''' </summary>
    Public ReadOnly Property WConIsLtype As Boolean
        Get
            Return True
        End Get
    End Property
    ''' <summary>
    ''' True only when the connection's design type is eDesignType.ASD; any other enum value gives
    ''' False.
    ''' </summary>
    Public ReadOnly Property IsASD As Boolean
        Get
            If Con.DsignType = eDesignType.ASD Then Return True Else Return False
        End Get
    End Property

    ''' <summary>
    ''' The three connection flags are passed straight through, with no check against the connector
    ''' objects below.
    ''' </summary>
    Public ReadOnly Property IsWConnected As Boolean
        Get
            Return Con.IsWConnected
        End Get
    End Property
    Public ReadOnly Property IsFConnected As Boolean
        Get
            Return Con.IsFConnected
        End Get
    End Property
    Public ReadOnly Property IsSeismicConnected As Boolean
        Get
            Return Con.IsSeismicConnected
        End Get
    End Property

    Public ReadOnly Property ConnectionNameFarsi As String
        Get
            Return Con.ConnectionName_Farsi
        End Get
    End Property
    Public ReadOnly Property BeamName As String
        Get
            Return Con.BeamSection.Name
        End Get
    End Property
    Public ReadOnly Property ColumnName As String
        Get
            Return Con.ColumnSection.Name
        End Get
    End Property
    Public ReadOnly Property ErrListStr As String
        Get
            Return Con.ErrorListStr
        End Get
    End Property
    Public ReadOnly Property DesignIsGood As Boolean
        Get
            Return Con.DesignIsGood
        End Get
    End Property
    ''' <summary>
    ''' Returns the same Con.e value as e_beamtoCol.
    ''' </summary>
    Public ReadOnly Property e0 As Double
        Get
            Return Con.e
        End Get
    End Property


    ''' <summary>
    ''' RatioAvgPercent is already a percentage, so it is not scaled; "###0.0" keeps one decimal and
    ''' at least one integer digit, so 87.34 becomes "87.3 %" (with a space, unlike W_RatioAVG).
    ''' </summary>
    Public ReadOnly Property WRatio As String
        Get
            Return Format(Con.WConnector.RatioAvgPercent, "###0.0") & " %"
        End Get
    End Property
    ''' <summary>
    ''' The ratio is chosen in a fixed order: angle seat first, then vertical stiffener, and
    ''' triangular for anything else. F_ConnectionType_Str uses the same order, so the label and
    ''' this ratio always describe the same seat type.
    ''' </summary>
    Public ReadOnly Property FRatio As String
        Get
            If Con.FConnector.IsLType Then
                Return Format(Con.FConnector.RatioAVGPercent_Ang, "###0.0") & " %"
            ElseIf Con.FConnector.IsVerticalStiffness Then
                Return Format(Con.FConnector.RatioAVGPercent_vert, "###0.0") & " %"
            Else
                Return Format(Con.FConnector.RatioAVGPercent_Tri, "###0.0") & " %"
            End If
        End Get
    End Property
    ''' <summary>
    ''' Same formatting as WRatio, reading the end-plate average percentage of the seismic
    ''' connector.
    ''' </summary>
    Public ReadOnly Property EndPlateRatio As String
        Get
            Return Format(Con.SeismicConnector.RAtioAVGPercent_EndPl, "###0.0") & " %"
        End Get
    End Property
    Public ReadOnly Property ContinutyRatio As String
        Get
            Return Format(Con.SeismicConnector.RatioAVGPercent_St, "###0.0") & " %"
        End Get
    End Property
    Public ReadOnly Property DoublierRatio As String
        Get
            Return Format(Con.SeismicConnector.RatioAvgPercent_Panel, "###0.0") & " %"
        End Get
    End Property

    '------------------------------------------------------------------------------------

    Public ReadOnly Property BeamH As Double
        Get
            Return Con.BeamSection.H
        End Get
    End Property
    Public ReadOnly Property BeamB As Double
        Get
            Return Con.BeamSection.B
        End Get
    End Property
    Public ReadOnly Property Beamtw As Double
        Get
            Return Con.BeamSection.tw
        End Get
    End Property
    Public ReadOnly Property Beamtf As Double
        Get
            Return Con.BeamSection.tf
        End Get
    End Property
    Public ReadOnly Property Beamk As Double
        Get
            Return Con.BeamSection.k
        End Get
    End Property
    Public ReadOnly Property Beame As Double
        Get
            Return Con.BeamSection.e
        End Get
    End Property
    Public ReadOnly Property BeamS As Double
        Get
            Return Con.BeamSection.s
        End Get
    End Property
    Public ReadOnly Property BeamW As Double
        Get
            Return Con.BeamSection.W
        End Get
    End Property

    ''' <summary>
    ''' Clear depth between the k distances: with H = 300 and k = 25, this returns 300 - 2*25 = 250.
    ''' </summary>
    Public ReadOnly Property BeamH2k As Double
        Get
            Return Con.BeamSection.H - 2 * Con.BeamSection.k
        End Get
    End Property
    ''' <summary>
    ''' Depth between flanges: with H = 300 and tf = 10, this returns 280.
    ''' </summary>
    Public ReadOnly Property BeamH2tf As Double
        Get
            Return Con.BeamSection.H - 2 * Con.BeamSection.tf
        End Get
    End Property

    ''' <summary>
    ''' The Beam1 group reads BeamSection1; the beam it describes is present only when Beam1Exists
    ''' (Con.IsDoubleBeam) is True.
    ''' </summary>
    Public ReadOnly Property Beam1Name As String
        Get
            Return Con.BeamSection1.Name
        End Get
    End Property

    Public ReadOnly Property Beam1H As Double
        Get
            Return Con.BeamSection1.H
        End Get
    End Property
    Public ReadOnly Property Beam1B As Double
        Get
            Return Con.BeamSection1.B
        End Get
    End Property
    Public ReadOnly Property Beam1tw As Double
        Get
            Return Con.BeamSection1.tw
        End Get
    End Property
    Public ReadOnly Property Beam1tf As Double
        Get
            Return Con.BeamSection1.tf
        End Get
    End Property
    Public ReadOnly Property Beam1k As Double
        Get
            Return Con.BeamSection1.k
        End Get
    End Property
    Public ReadOnly Property Beam1e As Double
        Get
            Return Con.BeamSection1.e
        End Get
    End Property
    Public ReadOnly Property Beam1S As Double
        Get
            Return Con.BeamSection1.s
        End Get
    End Property
    Public ReadOnly Property Beam1W As Double
        Get
            Return Con.BeamSection1.W
        End Get
    End Property

    ''' <summary>
    ''' Same derivations as BeamH2k and BeamH2tf, applied to BeamSection1.
    ''' </summary>
    Public ReadOnly Property Beam1H2k As Double
        Get
            Return Con.BeamSection1.H - 2 * Con.BeamSection1.k
        End Get
    End Property
    Public ReadOnly Property Beam1H2tf As Double
        Get
            Return Con.BeamSection1.H - 2 * Con.BeamSection1.tf
        End Get
    End Property
    ''' <summary>
    ''' Returns the same flag as IsDoubleBeam.
    ''' </summary>
    Public ReadOnly Property Beam1Exists As Boolean
        Get
            Return Con.IsDoubleBeam
        End Get
    End Property

    Public ReadOnly Property ColH As Double
        Get
            Return Con.ColumnSection.H
        End Get
    End Property
    Public ReadOnly Property ColB As Double
        Get
            Return Con.ColumnSection.B
        End Get
    End Property
    Public ReadOnly Property Coltw As Double
        Get
            Return Con.ColumnSection.tw
        End Get
    End Property
    Public ReadOnly Property Coltf As Double
        Get
            Return Con.ColumnSection.tf
        End Get
    End Property
    Public ReadOnly Property Colk As Double
        Get
            Return Con.ColumnSection.k
        End Get
    End Property
    Public ReadOnly Property Cole As Double
        Get
            Return Con.ColumnSection.e
        End Get
    End Property
    Public ReadOnly Property ColS As Double
        Get
            Return Con.ColumnSection.s
        End Get
    End Property
    Public ReadOnly Property ColW As Double
        Get
            Return Con.ColumnSection.W
        End Get
    End Property

    ''' <summary>
    ''' Used by Doubl_Ld as the doubler length when the doubler plates are vertical.
    ''' </summary>
    Public ReadOnly Property ColH2k As Double
        Get
            Return Con.ColumnSection.H - 2 * Con.ColumnSection.k
        End Get
    End Property
    ''' <summary>
    ''' Used by Doubl_Ld as one leg of the diagonal length when the doubler plates are not vertical.
    ''' </summary>
    Public ReadOnly Property ColH2tf As Double
        Get
            Return Con.ColumnSection.H - 2 * Con.ColumnSection.tf
        End Get
    End Property

    '------------------------------------------------------------------------------------
    Public ReadOnly Property W_Type_str As String
        Get
            ' The two checks are exact opposites, so one of the two Farsi labels is always
            ' returned.
            If Con.WConnector.IsLType Then Return "نبشی"
            If Not Con.WConnector.IsLType Then Return "ورق"
        End Get
    End Property
    ''' <summary>
    ''' Boolean form of W_Type_str, for callers that branch rather than print.
    ''' </summary>
    Public ReadOnly Property W_Type_IsL As Boolean
        Get
            If Con.WConnector.IsLType Then Return True
            If Not Con.WConnector.IsLType Then Return False
        End Get
    End Property

    ''' <summary>
    ''' The W_L properties read the angle section, and W_L1, W_L2 and W_t1 read the plate; which
    ''' group applies follows W_Type_IsL.
    ''' </summary>
    Public ReadOnly Property W_L_Name As String
        Get
            Return Con.WConnector.LSection.Name
        End Get
    End Property

    Public ReadOnly Property W_L_H As Double
        Get
            Return Con.WConnector.LSection.H
        End Get
    End Property
    Public ReadOnly Property W_L_tw As Double
        Get
            Return Con.WConnector.LSection.tw
        End Get
    End Property

    Public ReadOnly Property W_betaT As Double
        Get
            Return Con.WConnector.BetaTop
        End Get
    End Property
    Public ReadOnly Property W_betaB As Double
        Get
            Return Con.WConnector.BetaBot
        End Get
    End Property


    ''' <summary>
    ''' W_L1, W_L2 and W_t1 map to the plate's L, B and t in that order.
    ''' </summary>
    Public ReadOnly Property W_L1 As Double
        Get
            Return Con.WConnector.Plate.L
        End Get
    End Property
    Public ReadOnly Property W_L2 As Double
        Get
            Return Con.WConnector.Plate.B
        End Get
    End Property
    Public ReadOnly Property W_t1 As Double
        Get
            Return Con.WConnector.Plate.t
        End Get
    End Property
    ''' <summary>
    ''' Returns the same value as W_L_tw.
    ''' </summary>
    Public ReadOnly Property W_L_t1 As Double
        Get
            Return Con.WConnector.LSection.tw
        End Get
    End Property


    Public ReadOnly Property W_DA As Double
        Get
            Return Con.WConnector.DA
        End Get
    End Property

    Public ReadOnly Property W_DB As Double
        Get
            Return Con.WConnector.DB
        End Get
    End Property
    ''' <summary>
    ''' Ratio1_A, Ratio2_A and Ratio3_B are fractions, so they are multiplied by 100 before
    ''' formatting: 0.8734 becomes "87.3%".
    ''' </summary>
    Public ReadOnly Property W_RatioV As String
        Get
            Return Format(Con.WConnector.Ratio1_A * 100, "###0.0") & "%"
        End Get
    End Property
    Public ReadOnly Property W_RatioA As String
        Get
            Return Format(Con.WConnector.Ratio2_A * 100, "###0.0") & "%"
        End Get
    End Property
    Public ReadOnly Property W_RatioB As String
        Get
            Return Format(Con.WConnector.Ratio3_B * 100, "###0.0") & "%"
        End Get
    End Property
    ''' <summary>
    ''' Returns the same number as WRatio, but without the space before the percent sign.
    ''' </summary>
    Public ReadOnly Property W_RatioAVG As String
        Get
            Return Format(Con.WConnector.RatioAvgPercent, "###0.0") & "%"
        End Get
    End Property
    ''' <summary>
    ''' The two checks are exact opposites, so one of the two Farsi labels is always returned.
    ''' </summary>
    Public ReadOnly Property W_IsDouble As String
        Get
            If Con.WConnector.IsdoubleConnection Then Return "بله"
            If Not Con.WConnector.IsdoubleConnection Then Return "خیر"
        End Get
    End Property

    Public ReadOnly Property W_DesignIsgood As Boolean
        Get
            Return Con.WConnector.DesignIsGood
        End Get
    End Property

    ''' <summary>
    ''' The checks are in the same order as in FRatio; a connector flagged as both L type and
    ''' vertical stiffener gets the L-type label.
    ''' </summary>
    Public ReadOnly Property F_ConnectionType_Str As String
        Get
            If Con.FConnector.IsLType Then Return "نبشی نشیمن"
            If Con.FConnector.IsVerticalStiffness Then Return "نشیمن قائم"
            Return "نشیمن مثلثی"

        End Get
    End Property
    Public ReadOnly Property F_IsL As Boolean
        Get
            Return Con.FConnector.IsLType
        End Get
    End Property
    ''' <summary>
    ''' When the seat is L type, no Return runs and the getter ends with the Boolean default, False;
    ''' otherwise it reports IsVerticalStiffness.
    ''' </summary>
    Public ReadOnly Property F_IsVert As Boolean
        Get
            If Not Con.FConnector.IsLType Then Return Con.FConnector.IsVerticalStiffness
        End Get
    End Property

    Public ReadOnly Property F_Lname As String
        Get
            Return Con.FConnector.LSection.Name
        End Get
    End Property

    Public ReadOnly Property F_L_tw As Double
        Get
            Return Con.FConnector.LSection.tw
        End Get
    End Property

    ''' <summary>
    ''' F_L3 returns the connector's L1, and the F_VS sizes below are also read from differently
    ''' numbered members (L4 from L2, L5 from L3, t2 from t1, t3 from t2).
    ''' </summary>
    Public ReadOnly Property F_L3 As Double
        Get
            Return Con.FConnector.L1
        End Get
    End Property
    Public ReadOnly Property F_BetaT As Double
        Get
            Return Con.FConnector.BetaTop
        End Get
    End Property
    Public ReadOnly Property F_DC As Double
        Get
            Return Con.FConnector.DC
        End Get
    End Property

    ''' <summary>
    ''' The fraction is scaled to a percentage and rounded to one decimal by Format, then the string
    ''' is converted back to Double for the return type, so 0.8734 gives 87.3. F_L_WeldRatio does
    ''' the same.
    ''' </summary>
    Public ReadOnly Property F_L_FlexRatio As Double
        Get
            Return Format(Con.FConnector.Ratio1_Ang * 100, "###0.0")
        End Get
    End Property
    Public ReadOnly Property F_L_WeldRatio As Double
        Get
            Return Format(Con.FConnector.Ratio2_Ang * 100, "###0.0")
        End Get
    End Property
    ''' <summary>
    ''' Unlike the two properties above, this returns the average percentage unrounded and
    ''' unformatted.
    ''' </summary>
    Public ReadOnly Property F_L_AVGRatio As Double
        Get
            Return Con.FConnector.RatioAVGPercent_Ang
        End Get
    End Property
    Public ReadOnly Property F_DesignIsgood As Boolean
        Get
            Return Con.FConnector.DesignIsGood
        End Get
    End Property

    Public ReadOnly Property F_VS_L4 As Double
        Get
            Return Con.FConnector.L2
        End Get
    End Property

    Public ReadOnly Property F_VS_L5 As Double
        Get
            Return Con.FConnector.L3
        End Get
    End Property
    Public ReadOnly Property F_VS_N As Integer
        Get
            Return Con.FConnector.StiffNumbers
        End Get
    End Property
    Public ReadOnly Property F_VS_t2 As Double
        Get
            Return Con.FConnector.t1
        End Get
    End Property
    Public ReadOnly Property F_VS_t3 As Double
        Get
            Return Con.FConnector.t2
        End Get
    End Property
    ''' <summary>
    ''' The vertical-stiffener check ratios are fractions scaled by 100; F_VS_AVG_Ratio is already a
    ''' percentage and is not scaled.
    ''' </summary>
    Public ReadOnly Property F_VS_FP1_Ratio As String
        Get
            Return Format(Con.FConnector.Ratio1_Vert * 100, "###0.0") & "%"
        End Get
    End Property
    Public ReadOnly Property F_VS_FP2_Ratio As String
        Get
            Return Format(Con.FConnector.Ratio2_Vert * 100, "###0.0") & "%"
        End Get
    End Property
    Public ReadOnly Property F_VS_Buckle_Ratio As String
        Get
            Return Format(Con.FConnector.Ratio3_vert * 100, "###0.0") & "%"
        End Get
    End Property
    Public ReadOnly Property F_VS_Shear_Ratio As String
        Get
            Return Format(Con.FConnector.Ratio4_vert * 100, "###0.0") & "%"
        End Get
    End Property
    Public ReadOnly Property F_VS_Weld_Ratio As String
        Get
            Return Format(Con.FConnector.Ratio5_vert * 100, "###0.0") & "%"
        End Get
    End Property
    Public ReadOnly Property F_VS_plateToWeld_Ratio As String
        Get
            Return Format(Con.FConnector.Ratio6_Vert * 100, "###0.0") & "%"
        End Get
    End Property
    Public ReadOnly Property F_VS_AVG_Ratio As String
        Get
            Return Format(Con.FConnector.RatioAVGPercent_vert, "###0.0") & "%"
        End Get
    End Property

    ''' <summary>
    ''' The triangular-seat ratios follow the same pattern: Ratio1_Tri to Ratio4_Tri are scaled by
    ''' 100, and RatioAVGPercent_Tri is not.
    ''' </summary>
    Public ReadOnly Property F_TS_Bukl1_Ratio As String
        Get
            Return Format(Con.FConnector.Ratio1_Tri * 100, "###0.0") & "%"
        End Get
    End Property
    Public ReadOnly Property F_TS_Bukl2_Ratio As String
        Get
            Return Format(Con.FConnector.Ratio2_Tri * 100, "###0.0") & "%"
        End Get
    End Property
    Public ReadOnly Property F_TS_Plate_Ratio As String
        Get
            Return Format(Con.FConnector.Ratio3_Tri * 100, "###0.0") & "%"
        End Get
    End Property
    Public ReadOnly Property F_TS_Fp_Ratio As String
        Get
            Return Format(Con.FConnector.Ratio4_Tri * 100, "###0.0") & "%"
        End Get
    End Property
    Public ReadOnly Property F_TS_AVG_Ratio As String
        Get
            Return Format(Con.FConnector.RatioAVGPercent_Tri, "###0.0") & "%"
        End Get
    End Property

    ''' <summary>
    ''' The EndPl sizes read the seismic connector's EndPlates and its DD, DE and Lp values.
    ''' </summary>
    Public ReadOnly Property EndPl_L6 As Double
        Get
            Return Con.SeismicConnector.EndPlates.L
        End Get
    End Property
    Public ReadOnly Property EndPl_L7 As Double
        Get
            Return Con.SeismicConnector.EndPlates.B
        End Get
    End Property
    ''' <summary>
    ''' The end-plate width scaled by Phin (the seismic connector's PhiWeld): with B = 200 and
    ''' PhiWeld = 0.75, this returns 150.
    ''' </summary>
    Public ReadOnly Property EndPl_L7b As Double
        Get
            Return Con.SeismicConnector.EndPlates.B * Phin
        End Get
    End Property
    Public ReadOnly Property EndPl_t4 As Double
        Get
            Return Con.SeismicConnector.EndPlates.t
        End Get
    End Property

    Public ReadOnly Property EndPl_DD As Double
        Get
            Return Con.SeismicConnector.DD
        End Get
    End Property
    Public ReadOnly Property EndPl_DE As Double
        Get
            Return Con.SeismicConnector.DE
        End Get
    End Property
    Public ReadOnly Property EndPl_Lp As Double
        Get
            Return Con.SeismicConnector.Lp
        End Get
    End Property

    ''' <summary>
    ''' The end-plate ratios are fractions scaled by 100; EndPl_Ratio_AVG formats the same value as
    ''' EndPlateRatio, without the space.
    ''' </summary>
    Public ReadOnly Property EndPl_Ratio_1 As String
        Get
            Return Format(Con.SeismicConnector.Ratio1_EndPl * 100, "###0.0") & "%"
        End Get
    End Property
    Public ReadOnly Property EndPl_Ratio_2 As String
        Get
            Return Format(Con.SeismicConnector.Ratio2_EndPl * 100, "###0.0") & "%"
        End Get
    End Property
    Public ReadOnly Property EndPl_Ratio_3 As String
        Get
            Return Format(Con.SeismicConnector.Ratio3_EndPl * 100, "###0.0") & "%"
        End Get
    End Property
    Public ReadOnly Property EndPl_Ratio_AVG As String
        Get
            Return Format(Con.SeismicConnector.RAtioAVGPercent_EndPl, "###0.0") & "%"
        End Get
    End Property

    ''' <summary>
    ''' Reports the seismic connector's own IsConnected flag, separate from the connection-level
    ''' IsSeismicConnected.
    ''' </summary>
    Public ReadOnly Property EndPl_HaveConnection As Boolean
        Get
            Return Con.SeismicConnector.IsConnected
        End Get
    End Property

    ''' <summary>
    ''' Despite the EndPl prefix, EndPl_Ratio1 to EndPl_Ratio3 read the continuity-plate ratios (the
    ''' _St members), and EndPl_Ratio_st_AVG matches ContinutyRatio.
    ''' </summary>
    Public ReadOnly Property EndPl_Ratio1 As String
        Get
            Return Format(Con.SeismicConnector.Ratio1_St * 100, "###0.0") & "%"
        End Get
    End Property
    Public ReadOnly Property EndPl_Ratio2 As String
        Get
            Return Format(Con.SeismicConnector.Ratio2_St * 100, "###0.0") & "%"
        End Get
    End Property
    Public ReadOnly Property EndPl_Ratio3 As String
        Get
            Return Format(Con.SeismicConnector.Ratio3_St * 100, "###0.0") & "%"
        End Get
    End Property
    Public ReadOnly Property EndPl_Ratio_st_AVG As String
        Get
            Return Format(Con.SeismicConnector.RatioAVGPercent_St, "###0.0") & "%"
        End Get
    End Property

    ''' <summary>
    ''' EndPl_Lc, EndPl_Bc and EndPl_tc return the same continuity-plate values as Continuty_Lc,
    ''' Continuty_Bc and Continuty_tc.
    ''' </summary>
    Public ReadOnly Property EndPl_Lc As Double
        Get
            Return Con.SeismicConnector.ContinutyPlate.L
        End Get
    End Property
    Public ReadOnly Property EndPl_Bc As Double
        Get
            Return Con.SeismicConnector.ContinutyPlate.B
        End Get
    End Property
    Public ReadOnly Property EndPl_tc As Double
        Get
            Return Con.SeismicConnector.ContinutyPlate.t
        End Get
    End Property
    Public ReadOnly Property EndPl_DF As Double
        Get
            Return Con.SeismicConnector.DF
        End Get
    End Property

    ''' <summary>
    ''' The three flags report the end-plate, continuity-plate and doubler-plate checks separately.
    ''' </summary>
    Public ReadOnly Property EndPl_Isgood As Boolean
        Get
            Return Con.SeismicConnector.EndPlateIsgood
        End Get
    End Property
    Public ReadOnly Property St_Isgood As Boolean
        Get
            Return Con.SeismicConnector.ContinutyPlateIsgood
        End Get
    End Property
    Public ReadOnly Property DoublePl_Isgood As Boolean
        Get
            Return Con.SeismicConnector.DoublierPlateIsgood
        End Get
    End Property

    ''' <summary>
    ''' Text form of Doubl_type: one Farsi label for vertical doubler plates, the other for all
    ''' other cases.
    ''' </summary>
    Public ReadOnly Property Doubl_type_St As String
        Get
            If Con.SeismicConnector.IsVerticalDBLPlates Then Return "قائم"
            Return "قطری"
        End Get
    End Property

    Public ReadOnly Property Doubl_ISDouble_St As String
        Get
            If Con.SeismicConnector.IsDoubleDoubler Then Return "بله"
            Return "خیر"
        End Get
    End Property
    Public ReadOnly Property Doubl_type As Boolean
        Get
            Return Con.SeismicConnector.IsVerticalDBLPlates
        End Get
    End Property
    Public ReadOnly Property Doubl_ISDouble As Boolean
        Get
            Return Con.SeismicConnector.IsDoubleDoubler
        End Get
    End Property

    ''' <summary>
    ''' Diagonal doubler plates take their width from DoublierPlate.B; vertical ones use the beam
    ''' depth BeamH.
    ''' </summary>
    Public ReadOnly Property Doubl_Bd As Double
        Get
            If Not Con.SeismicConnector.IsVerticalDBLPlates Then Return Con.SeismicConnector.DoublierPlate.B
            Return BeamH
        End Get
    End Property

    ''' <summary>
    ''' Diagonal plates get the length of the diagonal of BeamH by ColH2tf, rounded to one decimal
    ''' through Format: BeamH = 300 and ColH2tf = 400 give 500.0. Vertical plates use ColH2k.
    ''' </summary>
    Public ReadOnly Property Doubl_Ld As Double
        Get
            If Not Con.SeismicConnector.IsVerticalDBLPlates Then Return Format(((BeamH ^ 2 + ColH2tf ^ 2) ^ 0.5), "###0.0")
            Return ColH2k
        End Get
    End Property
    ''' <summary>
    ''' Unlike Bd and Ld, the thickness is read from DoublierPlate whatever the orientation.
    ''' </summary>
    Public ReadOnly Property Doubl_td As Double
        Get
            Return Con.SeismicConnector.DoublierPlate.t
        End Get
    End Property

    Public ReadOnly Property Continuty_Lc As Double
        Get
            Return Con.SeismicConnector.ContinutyPlate.L
        End Get
    End Property
    Public ReadOnly Property Continuty_Bc As Double
        Get
            Return Con.SeismicConnector.ContinutyPlate.B
        End Get
    End Property
    Public ReadOnly Property Continuty_tc As Double
        Get
            Return Con.SeismicConnector.ContinutyPlate.t
        End Get
    End Property
    Public ReadOnly Property Doubl_DG As Double
        Get
            Return Con.SeismicConnector.DG
        End Get
    End Property


    ''' <summary>
    ''' Panel-zone ratios are fractions scaled by 100, while Doubl_RatioAVG is already a percentage
    ''' and matches DoublierRatio without the space.
    ''' </summary>
    Public ReadOnly Property Doubl_Ratio_1 As String
        Get
            Return Format(Con.SeismicConnector.Ratio1_Panel * 100, "###0.0") & "%"
        End Get
    End Property
    Public ReadOnly Property Doubl_Ratio_2 As String
        Get
            Return Format(Con.SeismicConnector.Ratio2_Panel * 100, "###0.0") & "%"
        End Get
    End Property
    Public ReadOnly Property Doubl_Ratio_3 As String
        Get
            Return Format(Con.SeismicConnector.Ratio3_Panel * 100, "###0.0") & "%"
        End Get
    End Property
    Public ReadOnly Property Doubl_RatioAVG As String
        Get
            Return Format(Con.SeismicConnector.RatioAvgPercent_Panel, "###0.0") & "%"
        End Get
    End Property

    ''' <summary>
    ''' Fy and Fe are read from the seismic connector, not from the connection or its sections.
    ''' </summary>
    Public ReadOnly Property Fy As Double
        Get
            Return Con.SeismicConnector.Fy
        End Get
    End Property
    Public ReadOnly Property Fe As Double
        Get
            Return Con.SeismicConnector.Fe
        End Get
    End Property
    ''' <summary>
    ''' PhiWeld under another name; EndPl_L7b depends on it.
    ''' </summary>
    Public ReadOnly Property Phin As Double
        Get
            Return Con.SeismicConnector.PhiWeld
        End Get
    End Property

    Public ReadOnly Property IsSeismic As Boolean
        Get
            Return Con.IsSeismic
        End Get
    End Property
    ''' <summary>
    ''' The Farsi label for yes when Con.IsSeismic is True, otherwise the one for no;
    ''' IsDoubleBeam_Str follows the same pattern.
    ''' </summary>
    Public ReadOnly Property IsSeismic_Str As String
        Get
            If Con.IsSeismic Then Return "بله"
            Return "خیر"
        End Get
    End Property
    ''' <summary>
    ''' The connection's forces and related values are passed through unchanged, with no formatting
    ''' or unit handling here.
    ''' </summary>
    Public ReadOnly Property V As Double
        Get
            Return Con.V
        End Get
    End Property
    Public ReadOnly Property M As Double
        Get
            Return Con.M
        End Get
    End Property
    Public ReadOnly Property w As Double
        Get
            Return Con.W
        End Get
    End Property
    Public ReadOnly Property Vg As Double
        Get
            Return Con.Vg
        End Get
    End Property
    Public ReadOnly Property VCol As Double
        Get
            Return Con.VCol
        End Get
    End Property
    Public ReadOnly Property AlphaH As Double
        Get
            Return Con.AlphaH
        End Get
    End Property
    Public ReadOnly Property IsDoubleBeam As Boolean
        Get
            Return Con.IsDoubleBeam
        End Get
    End Property
    Public ReadOnly Property IsDoubleBeam_Str As String
        Get
            If Con.IsDoubleBeam Then Return "بله"
            Return "خیر"
        End Get
    End Property


    Public ReadOnly Property IsMidleFrame As Boolean
        Get
            Return Con.IsMidleFrame
        End Get
    End Property
    ''' <summary>
    ''' One Farsi frame label when IsMidleFrame is True, the other otherwise; there is no third
    ''' case.
    ''' </summary>
    Public ReadOnly Property IsMidleFrame_Str As String
        Get
            If Con.IsMidleFrame Then Return "متوسط"
            Return "ویژه"
        End Get
    End Property

    '---------------------------------------------
    Public ReadOnly Property Ln As Double
        Get
            Return Con.Ln
        End Get
    End Property
    ''' <summary>
    ''' Returns the same Con.e value as e0.
    ''' </summary>
    Public ReadOnly Property e_beamtoCol As Double
        Get
            Return Con.e
        End Get
    End Property

    ''' <summary>
    ''' Passes through whatever image name the connection holds.
    ''' </summary>
    Public ReadOnly Property ImageName As String
        Get
            Return Con.ImageName
        End Get
    End Property

    ''' <summary>
    ''' Stores only a reference to the connection; nothing is copied or computed, so every later
    ''' read reflects changes made to that connection.
    ''' </summary>
    Public Sub New(ByVal MyConnction As clsConnection)
        Con = MyConnction
    End Sub

End Class
End Namespace
