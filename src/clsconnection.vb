' Runs a three-part steel connection design and pushes its results to the main form. DoDesign
' first hides every error marker, then runs each connector's own design, shows markers and ratio
' colours from the connectors' error flags and average ratios, rebuilds the numbered error list,
' builds a Persian name for the connection, and finally asks the form to redraw. The three
' connector objects are the shared state: each later step reads flags and ratios that the
' connector designs have just written. NewAllObjects, called by the constructor, must run before
' any design step because every step reads those objects.
Namespace ConnectionDesign
''' <summary>
''' Holds one connection: its sections, its three connector objects, and the merged error, status
''' and naming results that DoDesign produces from them.
''' </summary>
Public Class clsConnection

    Public BeamSection, ColumnSection, BeamSection1 As SSection
    ''' <summary>
    ''' Set by NewAllObjects; its IsConnected, IsLType, IsdoubleConnection, err, errW and
    ''' RatioAvgPercent values feed the name, the markers and error slots 0 to 12.
    ''' </summary>
    Public WConnector As clsWConnector
    ''' <summary>
    ''' Set by NewAllObjects; supplies error slots 13 to 39 from three flag arrays and one of three
    ''' average ratios, depending on the radio buttons on frmMain.
    ''' </summary>
    Public FConnector As clsFConnector
    ''' <summary>
    ''' Set by NewAllObjects; supplies error slots 40 to 65 from err, err_st and err_Panel, plus
    ''' three average ratios for end plate, continuity and panel.
    ''' </summary>
    Public SeismicConnector As clsSeismicConnector

    ''' <summary>
    ''' Bounds 0 to 65 give 66 slots, filled by SetErrorListAll; a True slot marks the design as
    ''' failed, and its index plus one is the number shown in ErrorListStr.
    ''' </summary>
    Public ErrListBool(65) As Boolean
    ''' <summary>
    ''' Persian component label for each error slot, parallel to ErrListBool by index, so slot i's
    ''' message, label and flag always describe the same check.
    ''' </summary>
    Public DesignMode(65) As String
    ''' <summary>
    ''' Persian message for each error slot; index i matches ErrListBool(i) and DesignMode(i), and
    ''' the user sees it under the number i + 1.
    ''' </summary>
    Public strErrList(65) As String

    ''' <summary>
    ''' Rebuilt from empty on every DoDesign by CreateFarsiName, so it reflects only the most recent
    ''' connection flags.
    ''' </summary>
    Public ConnectionName_Farsi As String
    ''' <summary>
    ''' True only when no ErrListBool slot is True after the last SetErrorListAll call.
    ''' </summary>
    Public DesignIsGood As Boolean
    ''' <summary>
    ''' Comma-separated 1-based numbers of failed checks, for example "4,41"; empty when
    ''' DesignIsGood is True.
    ''' </summary>
    Public ErrorListStr As String

    Public AlphaH, Ln, W, Vg, VCol As Double
    Public IsDoubleBeam, IsMidleFrame, IsSeismic As Boolean
    Public V, M, e, M2 As Double
    Public TotalStrange As Boolean
    Public ImageName As String
    Public IsWConnected, IsFConnected, IsSeismicConnected As Boolean

    Public DsignType As eDesignType

    ''' <summary>
    ''' Entry point for one full design pass. The order matters: markers are cleared before
    ''' ShowErrANdRatioOnConnectionImage can only switch them on, and the summary, error list and
    ''' name steps read results that the three connector designs must have written first.
    ''' </summary>
    Sub DoDesign()
        ' Must come first, because the marker step only ever sets Visible to True; without this
        ' reset, markers from an earlier failed design would stay on screen.
        Call HideErrConnectionImages()
        ' Each connector design fills its own error arrays and ratio fields, which every later
        ' call in this method reads.
        Call WConnector.DoDesign()
        Call FConnector.DoDesign()
        Call SeismicConnector.DoDesign()
        ' Reads the connector results just computed, so it has to follow the three design calls.
        Call ShowErrANdRatioOnConnectionImage()
        ' Copies the connector flags into ErrListBool and recomputes DesignIsGood and
        ' ErrorListStr; before this runs those fields still hold the previous pass.
        Call SetErrorListAll()
        Call CreateFarsiName()
        ' Redraw runs last, so the form draws the connection from fully updated objects.
        Call frmMain.RealTimeDXF()
    End Sub

    ''' <summary>
    ''' Builds the Persian connection name by appending one fragment per connected part in a fixed
    ''' order: first the first connector, then the second, then the seismic pieces. Each of the
    ''' first two parts adds exactly one fragment ending in " + ". The seismic part adds two fixed
    ''' fragments and then one of four doubler fragments, chosen by IsVerticalDBLPlates and
    ''' IsDoubleDoubler.
    ''' </summary>
    Private Sub CreateFarsiName()
        ' Reset so that repeated design passes do not pile fragments onto the name from the last
        ' run.
        ConnectionName_Farsi = ""
        ' Picks one of four fragments: the L-type flag chooses between two base words, and
        ' IsdoubleConnection chooses the double or single wording of each.
        If WConnector.IsConnected = True Then
            If WConnector.IsLType = True Then
                If WConnector.IsdoubleConnection = True Then ConnectionName_Farsi &= "نبشی جان دوبل + " Else ConnectionName_Farsi &= "نبشی جان + "
            Else
                If WConnector.IsdoubleConnection = True Then ConnectionName_Farsi &= "ورق جان دوبل + " Else ConnectionName_Farsi &= "ورق جان + "

            End If
        End If

        ' An L-type flange connector always gets one fixed fragment and ignores
        ' IsVerticalStiffness; only a non-L-type connector chooses between the vertical and
        ' triangular fragments.
        If FConnector.IsConnected = True Then
            If FConnector.IsLType = True Then
                ConnectionName_Farsi &= "نبشی نشیمن + "
            Else
                If FConnector.IsVerticalStiffness = True Then
                    ConnectionName_Farsi &= "نشیمن قائم + "
                Else
                    ConnectionName_Farsi &= "نشیمن مثلثی + "
                End If
            End If
        End If

        ' When this part is connected, its fragments always come last. For example, with only
        ' FConnector connected as L-type, the name is that single fragment with its trailing " +
        ' ".
        If SeismicConnector.IsConnected = True Then
            ConnectionName_Farsi &= "ورق های انتهائی + "
            ConnectionName_Farsi &= "ورق پیوستگی + "
            ' Two flags give four possible endings, for example vertical plates with
            ' IsDoubleDoubler False gives the single vertical doubler fragment.
            If SeismicConnector.IsVerticalDBLPlates = True Then
                If SeismicConnector.IsDoubleDoubler = True Then
                    ConnectionName_Farsi &= "ورق مضاعف قائم دوبل "
                Else
                    ConnectionName_Farsi &= "ورق مضاعف قائم "
                End If
            Else
                If SeismicConnector.IsDoubleDoubler = True Then
                    ConnectionName_Farsi &= "ورق مضاعف قطری دوبل "
                Else
                    ConnectionName_Farsi &= "ورق مضاعف قطری "
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Rebuilds the 66-slot error table. It writes fixed messages and component labels, then copies
    ''' each connector's flags into fixed slots, then scans every slot to set DesignIsGood and
    ''' ErrorListStr. The messages and labels are rewritten on each call even though they never
    ''' change, so strErrList and DesignMode are only populated after the first design pass.
    ''' </summary>
    Private Sub SetErrorListAll()

        ' Message order must stay in step with the flag copies below and the labels in DesignMode;
        ' inserting or moving one entry shifts the number users see for every later check.
        strErrList(0) = "بعد جوش ورق جان به جان تیر در محدوده مجاز نیست"
        strErrList(1) = "بعد جوش ورق جان به بال ستون در محدوده مجاز نیست"
        strErrList(2) = "ارتفاع ورق جان بزرگتر از حد مجاز ارتفاع تیر است"
        strErrList(3) = "نسبت تنش در ورق جان بیش از حد مجاز است"
        strErrList(4) = "نسبت تنش در جوش ورق جان به جان تیر بیش از حد مجاز است"
        strErrList(5) = "نسبت تنش در جوش ورق جان به بال ستون بیش از حد مجاز است"
        strErrList(6) = "بعد جوش نبشی جان به جان تیر در محدوده مجاز نیست"
        strErrList(7) = "بعد جوش نبشی جان به بال ستون در محدوده مجاز نیست"
        strErrList(8) = "ارتفاع نبشی جان بزرگتر از حد مجاز ارتفاع تیر است"
        strErrList(9) = "نسبت تنش در نبشی جان بیش از حد مجاز است"
        strErrList(10) = "نسبت تنش در جوش نبشی جان به جان تیر بیش از حد مجاز است"
        strErrList(11) = "نسبت تنش در جوش نبشی جان به بال ستون بیش از حد مجاز است"
        strErrList(12) = "عرض اتصال جان بزرگتر از عرض ستون است"
        strErrList(13) = "بعد جوش نبشی نشیمن به بال ستون در محدوده مجاز نیست"
        strErrList(14) = "طول نبشی نشیمن بزرگتر از عرض ستون است"
        strErrList(15) = "نسبت تنش خمشی نبشی حول محور ضعیف آن بیش از حد مجاز است"
        strErrList(16) = "نسبت تنش در جوش نبشی نشیمن به بال ستون بزرگتر از حد مجاز است"
        strErrList(17) = "بعد جوش سخت کننده به بال ستون در محدوده مجاز نیست"
        strErrList(18) = "بعد جوش ورق نشیمن به بال ستون در محدوده مجاز نیست"
        strErrList(19) = "طول ورق نشیمن بزرگتر از عرض ستون است"
        strErrList(20) = "عرض سخت کننده برای نشیمن تیر کافی نیست"
        strErrList(21) = "تنش لهیدگی نوع اول سخت کننده بیش از حد مجاز است"
        strErrList(22) = "تنش لهیدگی نوع دوم سخت کننده بیش از حد مجاز است"
        strErrList(23) = "نسبت کمانشی در سخت کننده بیش از حد مجاز است"
        strErrList(24) = "نسبت تنش برشی در سخت کننده بیش از حد مجاز است"
        strErrList(25) = "ضخامت جان تیر کوچکتر از سخت کننده و سخت کننده کوچکتر از ورق نشیمن نیست"
        strErrList(26) = "تعداد ورق های سخت کننده متناسب با عرض نشیمن نیست"
        strErrList(27) = "تنش جوش سخت کننده به بال ستون بیش از حد مجاز است "
        strErrList(28) = "نسبت نیروی برشی سخت کننده  به جوش آن بیش از حد مجاز است"
        strErrList(29) = "بعد جوش سخت کننده به بال ستون در محدوده مجاز نیست"
        strErrList(30) = "بعد جوش ورق نشیمن به بال ستون در محدوده مجاز نیست"
        strErrList(31) = "طول ورق نشیمن بزرگتر از عرض ستون است"
        strErrList(32) = "عرض سخت کننده برای نشیمن تیر کافی نیست"
        strErrList(33) = "نسبت عرض به طول سخت کننده بیش از حد مجاز است"
        strErrList(34) = "نسبت کمانشی عرض به صخامت نوع اول بیش از حد مجاز است"
        strErrList(35) = "نسبت کمانشی عرض به ضخامت نوع دوم بیش از حد مجاز است"
        strErrList(36) = "نسبت تنش لهیدگی الاستیک سخت کننده بیش از حد مجاز است"
        strErrList(37) = "ضخامت جان تیر کوچکتر از سخت کننده و سخت کننده کوچکتر از ورق نشیمن نیست"
        strErrList(38) = "تعداد سخت کننده ها مناسب با عرض نشیمن نیست"
        strErrList(39) = "تنش جوش سخت کننده به بال ستون بیش از حد مجاز است"
        strErrList(40) = "عرض بزرگتر ورق از عرض تیر کوچکتر است"
        strErrList(41) = "عرض بزرگتر ورق از عرض ستون بزرگتر است"
        strErrList(42) = "بعد جوش گوشه ورق  در محدوده مجاز نیست"
        strErrList(43) = "نسبت تنش کششی ورق بیش از حد مجاز است"
        strErrList(44) = "ضخامت ورق مناسب نیست"
        strErrList(45) = "طول بدون جوش ورق در محدوده مجاز نیست"
        strErrList(46) = "طول جوش گوشه ورق انتهائی از عرض آن کمتر است"
        strErrList(47) = "نسبت تنش کششی جوش گوشه ورق بیش از حد مجاز است"
        strErrList(48) = "ضخامت جوش نفوذی بیش از ضخامت ورق است"
        strErrList(49) = "نسبت تنش کششی در جوش نفوذی بیش از حد مجاز است"
        strErrList(50) = "عرض ورق از عرض خالص ستون بیشتر است"
        strErrList(51) = "طول ورق پیوستگی از ارتفاع خالص ستون بیشتر است"
        strErrList(52) = "در هر دو سمت ستون تیر است ولی طول سخت کننده کمتر از حد مجاز است"
        strErrList(53) = "عرض ورق به همراه ضخامت جان ستون از یک سوم عرض تیر بیشتر است"
        strErrList(54) = "ضخامت ورق از حداقل ضخامت ورق انتهائی و ضخامت بال ستون کمتر است"
        strErrList(55) = "ضخامت ورق از یک پانزدهم عرض آن کمتر است"
        strErrList(56) = "نسبت عرض به ضخامت ورق از حد مجاز بیشتر است"
        strErrList(57) = "نسبت تنش کششی ورق بیش از حد مجاز است"
        strErrList(58) = "نسبت تنش برشی جوش ورق پیوستگی بیش از حد مجاز است"
        strErrList(59) = "بعد جوش ورق پیوستگی در محدوده مجاز نیست"
        strErrList(60) = "بعد جوش ورق مضاعف در محدوده مجاز نیست"
        strErrList(61) = "ضخامت ورق مضاعف کوچکتر از حد مجاز لرزه ای آن است"
        strErrList(62) = "نسبت تنش برشی در چشمه اتصال بیش از حد مجاز است"
        strErrList(63) = "نسبت تنش برشی جوش ورق مضاعف بیش از حد مجاز است"
        strErrList(64) = "نسبت کمانشی ورق مضاعف قطری بیش از حد مجاز است"
        strErrList(65) = "بعد جوش شیاری ورق انتهایی مناسب نیست"

        ' Slots 0 to 5 come from WConnector.err and slots 6 to 12 from WConnector.errW, so both
        ' connector styles report under their own numbers whichever one is in use.
        ErrListBool(0) = WConnector.err(0)
        ErrListBool(1) = WConnector.err(1)
        ErrListBool(2) = WConnector.err(2)
        ErrListBool(3) = WConnector.err(3)
        ErrListBool(4) = WConnector.err(4)
        ErrListBool(5) = WConnector.err(5)
        ErrListBool(6) = WConnector.errW(0)
        ErrListBool(7) = WConnector.errW(1)
        ErrListBool(8) = WConnector.errW(2)
        ErrListBool(9) = WConnector.errW(3)
        ErrListBool(10) = WConnector.errW(4)
        ErrListBool(11) = WConnector.errW(5)
        ErrListBool(12) = WConnector.errW(6)
        ' Slots 13 to 16 take FConnector.err, slots 17 to 28 take err_vert(0..11), and slots 29 to
        ' 39 take err_Tri(0..10).
        ErrListBool(13) = FConnector.err(0)
        ErrListBool(14) = FConnector.err(1)
        ErrListBool(15) = FConnector.err(2)
        ErrListBool(16) = FConnector.err(3)
        ErrListBool(17) = FConnector.err_vert(0)
        ErrListBool(18) = FConnector.err_vert(1)
        ErrListBool(19) = FConnector.err_vert(2)
        ErrListBool(20) = FConnector.err_vert(3)
        ErrListBool(21) = FConnector.err_vert(4)
        ErrListBool(22) = FConnector.err_vert(5)
        ErrListBool(23) = FConnector.err_vert(6)
        ErrListBool(24) = FConnector.err_vert(7)
        ErrListBool(25) = FConnector.err_vert(8)
        ErrListBool(26) = FConnector.err_vert(9)
        ErrListBool(27) = FConnector.err_vert(10)
        ErrListBool(28) = FConnector.err_vert(11)
        ErrListBool(29) = FConnector.err_Tri(0)
        ErrListBool(30) = FConnector.err_Tri(1)
        ErrListBool(31) = FConnector.err_Tri(2)
        ErrListBool(32) = FConnector.err_Tri(3)
        ErrListBool(33) = FConnector.err_Tri(4)
        ErrListBool(34) = FConnector.err_Tri(5)
        ErrListBool(35) = FConnector.err_Tri(6)
        ErrListBool(36) = FConnector.err_Tri(7)
        ErrListBool(37) = FConnector.err_Tri(8)
        ErrListBool(38) = FConnector.err_Tri(9)
        ErrListBool(39) = FConnector.err_Tri(10)
        ' Slots 40 to 49 take SeismicConnector.err(0..9), 50 to 58 take err_st(0..8), and 60 to 64
        ' take err_Panel(0..4).
        ErrListBool(40) = SeismicConnector.err(0)
        ErrListBool(41) = SeismicConnector.err(1)
        ErrListBool(42) = SeismicConnector.err(2)
        ErrListBool(43) = SeismicConnector.err(3)
        ErrListBool(44) = SeismicConnector.err(4)
        ErrListBool(45) = SeismicConnector.err(5)
        ErrListBool(46) = SeismicConnector.err(6)
        ErrListBool(47) = SeismicConnector.err(7)
        ErrListBool(48) = SeismicConnector.err(8)
        ErrListBool(49) = SeismicConnector.err(9)
        ErrListBool(50) = SeismicConnector.err_st(0)
        ErrListBool(51) = SeismicConnector.err_st(1)
        ErrListBool(52) = SeismicConnector.err_st(2)
        ErrListBool(53) = SeismicConnector.err_st(3)
        ErrListBool(54) = SeismicConnector.err_st(4)
        ErrListBool(55) = SeismicConnector.err_st(5)
        ErrListBool(56) = SeismicConnector.err_st(6)
        ErrListBool(57) = SeismicConnector.err_st(7)
        ErrListBool(58) = SeismicConnector.err_st(8)
        ' This slot takes err_st(12), not err_st(9), and slot 65 takes err(10). Numbering
        ' therefore follows this table rather than the source array index, and any new flag must
        ' be wired here by hand.
        ErrListBool(59) = SeismicConnector.err_st(12)
        ErrListBool(60) = SeismicConnector.err_Panel(0)
        ErrListBool(61) = SeismicConnector.err_Panel(1)
        ErrListBool(62) = SeismicConnector.err_Panel(2)
        ErrListBool(63) = SeismicConnector.err_Panel(3)
        ErrListBool(64) = SeismicConnector.err_Panel(4)
        ErrListBool(65) = SeismicConnector.err(10)

        ' Labels repeat per block to match the source arrays above, for example slots 6 to 12
        ' share one label because they all come from errW; slot 65 returns to the end-plate label
        ' because its flag comes from SeismicConnector.err.
        DesignMode(0) = "ورق جان"
        DesignMode(1) = "ورق جان"
        DesignMode(2) = "ورق جان"
        DesignMode(3) = "ورق جان"
        DesignMode(4) = "ورق جان"
        DesignMode(5) = "ورق جان"
        DesignMode(6) = "نبشی جان"
        DesignMode(7) = "نبشی جان"
        DesignMode(8) = "نبشی جان"
        DesignMode(9) = "نبشی جان"
        DesignMode(10) = "نبشی جان"
        DesignMode(11) = "نبشی جان"
        DesignMode(12) = "نبشی جان"
        DesignMode(13) = "نبشی نشیمن"
        DesignMode(14) = "نبشی نشیمن"
        DesignMode(15) = "نبشی نشیمن"
        DesignMode(16) = "نبشی نشیمن"
        DesignMode(17) = "نشیمن قائم"
        DesignMode(18) = "نشیمن قائم"
        DesignMode(19) = "نشیمن قائم"
        DesignMode(20) = "نشیمن قائم"
        DesignMode(21) = "نشیمن قائم"
        DesignMode(22) = "نشیمن قائم"
        DesignMode(23) = "نشیمن قائم"
        DesignMode(24) = "نشیمن قائم"
        DesignMode(25) = "نشیمن قائم"
        DesignMode(26) = "نشیمن قائم"
        DesignMode(27) = "نشیمن قائم"
        DesignMode(28) = "نشیمن قائم"
        DesignMode(29) = "نشیمن مثلثی"
        DesignMode(30) = "نشیمن مثلثی"
        DesignMode(31) = "نشیمن مثلثی"
        DesignMode(32) = "نشیمن مثلثی"
        DesignMode(33) = "نشیمن مثلثی"
        DesignMode(34) = "نشیمن مثلثی"
        DesignMode(35) = "نشیمن مثلثی"
        DesignMode(36) = "نشیمن مثلثی"
        DesignMode(37) = "نشیمن مثلثی"
        DesignMode(38) = "نشیمن مثلثی"
        DesignMode(39) = "نشیمن مثلثی"
        DesignMode(40) = "ورق انتهائی"
        DesignMode(41) = "ورق انتهائی"
        DesignMode(42) = "ورق انتهائی"
        DesignMode(43) = "ورق انتهائی"
        DesignMode(44) = "ورق انتهائی"
        DesignMode(45) = "ورق انتهائی"
        DesignMode(46) = "ورق انتهائی"
        DesignMode(47) = "ورق انتهائی"
        DesignMode(48) = "ورق انتهائی"
        DesignMode(49) = "ورق انتهائی"
        DesignMode(50) = "ورق پیوستگی"
        DesignMode(51) = "ورق پیوستگی"
        DesignMode(52) = "ورق پیوستگی"
        DesignMode(53) = "ورق پیوستگی"
        DesignMode(54) = "ورق پیوستگی"
        DesignMode(55) = "ورق پیوستگی"
        DesignMode(56) = "ورق پیوستگی"
        DesignMode(57) = "ورق پیوستگی"
        DesignMode(58) = "ورق پیوستگی"
        DesignMode(59) = "ورق پیوستگی"
        DesignMode(60) = "ورق مضاعف"
        DesignMode(61) = "ورق مضاعف"
        DesignMode(62) = "ورق مضاعف"
        DesignMode(63) = "ورق مضاعف"
        DesignMode(64) = "ورق مضاعف"
        DesignMode(65) = "ورق انتهائی"


        Dim i As Integer
        ' Tracks whether a number has been written yet, so commas go only between numbers and
        ' never lead the string.
        Dim IsFirst As Boolean = True
        ErrorListStr = ""

        ' Assumed good until the scan finds a True slot; with no True slot the design stays good
        ' and ErrorListStr stays empty.
        DesignIsGood = True

        ' Scans in ascending order, so numbers appear sorted; for example, True slots 3 and 40
        ' yield "4,41".
        For i = 0 To 65
            If ErrListBool(i) = True Then
                DesignIsGood = False
                If IsFirst = True Then
                    ErrorListStr &= (i + 1).ToString
                    IsFirst = False
                Else
                    ErrorListStr &= "," & (i + 1).ToString
                End If

            End If
        Next
    End Sub

    ''' <summary>
    ''' Turns connector results into on-screen feedback. It shows error markers on the connection
    ''' picture, moves some markers to fit the chosen layout, and writes each average ratio as a
    ''' percent, coloured by the same five bands on both the form links and the status bar. It only
    ''' sets markers visible, so it relies on HideErrConnectionImages having run first.
    ''' </summary>
    Private Sub ShowErrANdRatioOnConnectionImage()

        ' The L-type layout draws the member in a different place, so this marker is moved before
        ' it may be shown; the position is set on every call whether or not the marker becomes
        ' visible.
        If WConnector.IsLType = True Then
            frmMain.PicW_B_err.Location = New System.Drawing.Point(213, 170)
        Else
            frmMain.PicW_B_err.Location = New System.Drawing.Point(164, 185)
        End If
        ' Several checks share one marker, so any one flag in a group turns it on. The err and
        ' errW groups below write to the same three markers, so either connector style can light
        ' them.
        If WConnector.err(0) = True Or WConnector.err(4) = True Then frmMain.PicW_A_err.Visible = True
        If WConnector.err(1) = True Or WConnector.err(5) = True Then frmMain.PicW_B_err.Visible = True
        If WConnector.err(2) = True Or WConnector.err(3) = True Or WConnector.err(6) = True Then frmMain.PicW_Pl_err.Visible = True

        If WConnector.errW(0) = True Or WConnector.errW(4) = True Then frmMain.PicW_A_err.Visible = True
        If WConnector.errW(1) = True Or WConnector.errW(5) = True Then frmMain.PicW_B_err.Visible = True
        If WConnector.errW(2) = True Or WConnector.errW(3) = True Or WConnector.errW(6) = True Then frmMain.PicW_Pl_err.Visible = True

        ' Only err(2) and err(0)/err(3) of this array have markers here; err(1) appears only in
        ' the numbered error list.
        If FConnector.err(2) = True Then frmMain.PicF_ang_bend.Visible = True
        If FConnector.err(3) = True Or FConnector.err(0) = True Then frmMain.PicF_ang_Dc.Visible = True

        ' Vertical-stiffener flags are grouped onto four shared markers; any one flag in a group
        ' shows its marker.
        If FConnector.err_vert(0) Or FConnector.err_vert(9) Then frmMain.Pic_stf_Vert_L3.Visible = True
        If FConnector.err_vert(1) Or FConnector.err_vert(2) Or FConnector.err_vert(10) Then frmMain.Pic_stf_vert_DC.Visible = True
        If FConnector.err_vert(3) Then frmMain.Pic_stf_Vert_L5.Visible = True
        If FConnector.err_vert(4) Or FConnector.err_vert(5) Or FConnector.err_vert(6) Or FConnector.err_vert(7) Or FConnector.err_vert(8) Or FConnector.err_vert(11) Then
            frmMain.Pic_stfVert.Visible = True
        End If

        ' Triangular-stiffener flags reuse the same four markers as the vertical ones, but with
        ' different index groupings, for example err_Tri(2) and err_Tri(9) map to the marker that
        ' err_vert(0) and err_vert(9) use.
        If FConnector.err_Tri(2) Or FConnector.err_Tri(9) Then frmMain.Pic_stf_Vert_L3.Visible = True
        If FConnector.err_Tri(0) Or FConnector.err_Tri(1) Or FConnector.err_Tri(10) Then frmMain.Pic_stf_vert_DC.Visible = True
        If FConnector.err_Tri(3) Then frmMain.Pic_stf_Vert_L5.Visible = True
        If FConnector.err_Tri(4) Or FConnector.err_Tri(5) Or FConnector.err_Tri(6) Or FConnector.err_Tri(7) Or FConnector.err_Tri(8) Then
            frmMain.Pic_stfVert.Visible = True
        End If

        ' End-plate flags map onto seven markers. err(10) appears in two groups, so that one flag
        ' can show both of those markers at once.
        If SeismicConnector.err(0) = True Or SeismicConnector.err(1) = True Then frmMain.Pic_EndPl_L7.Visible = True
        If SeismicConnector.err(2) = True Or SeismicConnector.err(7) = True Or SeismicConnector.err(10) = True Then frmMain.Pic_EndPl_DD.Visible = True
        If SeismicConnector.err(3) = True Or SeismicConnector.err(4) = True Then
            frmMain.Pic_EndPl_PlBot.Visible = True
            frmMain.Pic_EndPl_PlTop.Visible = True
        End If
        If SeismicConnector.err(5) = True Then frmMain.Pic_EndPl_Lp.Visible = True
        If SeismicConnector.err(6) = True Then frmMain.Pic_EndPl_L6.Visible = True
        If SeismicConnector.err(8) = True Or SeismicConnector.err(9) = True Or SeismicConnector.err(10) = True Then frmMain.Pic_EndPl_DE.Visible = True

        ' Any of err_st(0) through err_st(7) shows the main continuity-plate marker; err_st(8) and
        ' err_st(12) have their own marker on the next line.
        If SeismicConnector.err_st(0) = True Or SeismicConnector.err_st(1) = True Or SeismicConnector.err_st(2) = True Or SeismicConnector.err_st(3) = True Or SeismicConnector.err_st(4) = True Or SeismicConnector.err_st(5) = True Or SeismicConnector.err_st(6) = True Or SeismicConnector.err_st(7) = True Then frmMain.Pic_ContinuetyPlate.Visible = True
        If SeismicConnector.err_st(12) = True Or SeismicConnector.err_st(8) = True Then frmMain.Pic_ContinuetyPlate_DF.Visible = True

        If SeismicConnector.err_Panel(1) = True Or SeismicConnector.err_Panel(2) = True Or SeismicConnector.err_Panel(4) = True Then frmMain.Pic_DblPlate_td.Visible = True
        If SeismicConnector.err_Panel(0) = True Or SeismicConnector.err_Panel(3) = True Then frmMain.Pic_DblPlate_DG.Visible = True
        ' The vertical layout moves both panel markers and gives one a blue background; the other
        ' layout uses different positions and a grey background. Both are set on every call,
        ' whether or not the markers are visible.
        If SeismicConnector.IsVerticalDBLPlates = True Then

            frmMain.Pic_DblPlate_DG.Location = New System.Drawing.Point(327, 209)
            frmMain.Pic_DblPlate_td.Location = New System.Drawing.Point(294, 326)
            frmMain.Pic_DblPlate_DG.BackColor = Color.RoyalBlue
        Else
            frmMain.Pic_DblPlate_DG.Location = New System.Drawing.Point(368, 201)
            frmMain.Pic_DblPlate_td.Location = New System.Drawing.Point(325, 176)
            frmMain.Pic_DblPlate_DG.BackColor = Color.Gainsboro
        End If

        ' Format "###0.0" gives one decimal place, so 62.4 shows as "62.4%".
        frmMain.lnkWRatioAvg.Text = Format(WConnector.RatioAvgPercent, "###0.0") & "%"
        ' Five colour bands: below 25 green, 25 up to 50 orange, 50 up to 75 orange-red, 75 to 100
        ' inclusive red, above 100 brown. For example, 100 is red while 100.1 is brown. Each band
        ' is tested separately, and a NaN value matches none, which leaves the earlier colour
        ' unchanged.
        If WConnector.RatioAvgPercent < 25 Then frmMain.lnkWRatioAvg.LinkColor = Color.Green
        If WConnector.RatioAvgPercent >= 25 And WConnector.RatioAvgPercent < 50 Then frmMain.lnkWRatioAvg.LinkColor = Color.Orange
        If WConnector.RatioAvgPercent >= 50 And WConnector.RatioAvgPercent < 75 Then frmMain.lnkWRatioAvg.LinkColor = Color.OrangeRed
        If WConnector.RatioAvgPercent >= 75 And WConnector.RatioAvgPercent <= 100 Then frmMain.lnkWRatioAvg.LinkColor = Color.Red
        If WConnector.RatioAvgPercent > 100 Then frmMain.lnkWRatioAvg.LinkColor = Color.Brown

        ' The flange ratio shown depends on the form's radio buttons. With rdoIsFstf unchecked the
        ' angle ratio is used; otherwise the vertical ratio if rdoIvertSTF is checked, else the
        ' triangular ratio if rdoIsTriSTF is checked. If neither of those is checked, the link
        ' keeps its previous text and colour.
        If frmMain.rdoIsFstf.Checked = False Then
            frmMain.lnkFRatioAvg.Text = Format(FConnector.RatioAVGPercent_Ang, "###0.0") & "%"
            If FConnector.RatioAVGPercent_Ang < 25 Then frmMain.lnkFRatioAvg.LinkColor = Color.Green
            If FConnector.RatioAVGPercent_Ang >= 25 And FConnector.RatioAVGPercent_Ang < 50 Then frmMain.lnkFRatioAvg.LinkColor = Color.Orange
            If FConnector.RatioAVGPercent_Ang >= 50 And FConnector.RatioAVGPercent_Ang < 75 Then frmMain.lnkFRatioAvg.LinkColor = Color.OrangeRed
            If FConnector.RatioAVGPercent_Ang >= 75 And FConnector.RatioAVGPercent_Ang <= 100 Then frmMain.lnkFRatioAvg.LinkColor = Color.Red
            If FConnector.RatioAVGPercent_Ang > 100 Then frmMain.lnkFRatioAvg.LinkColor = Color.Brown
        Else
            ' Same five colour bands as the web ratio, applied to the vertical-stiffener average.
            If frmMain.rdoIvertSTF.Checked = True Then

                frmMain.lnkFRatioAvg.Text = Format(FConnector.RatioAVGPercent_vert, "###0.0") & "%"
                If FConnector.RatioAVGPercent_vert < 25 Then frmMain.lnkFRatioAvg.LinkColor = Color.Green
                If FConnector.RatioAVGPercent_vert >= 25 And FConnector.RatioAVGPercent_vert < 50 Then frmMain.lnkFRatioAvg.LinkColor = Color.Orange
                If FConnector.RatioAVGPercent_vert >= 50 And FConnector.RatioAVGPercent_vert < 75 Then frmMain.lnkFRatioAvg.LinkColor = Color.OrangeRed
                If FConnector.RatioAVGPercent_vert >= 75 And FConnector.RatioAVGPercent_vert <= 100 Then frmMain.lnkFRatioAvg.LinkColor = Color.Red
                If FConnector.RatioAVGPercent_vert > 100 Then frmMain.lnkFRatioAvg.LinkColor = Color.Brown
            Else
                ' Only reached when rdoIsFstf is checked and rdoIvertSTF is not; shows the
                ' triangular average with the same bands.
                If frmMain.rdoIsTriSTF.Checked = True Then
                    frmMain.lnkFRatioAvg.Text = Format(FConnector.RatioAVGPercent_Tri, "###0.0") & "%"

                    frmMain.lnkFRatioAvg.Text = Format(FConnector.RatioAVGPercent_Tri, "###0.0") & "%"
                    If FConnector.RatioAVGPercent_Tri < 25 Then frmMain.lnkFRatioAvg.LinkColor = Color.Green
                    If FConnector.RatioAVGPercent_Tri >= 25 And FConnector.RatioAVGPercent_Tri < 50 Then frmMain.lnkFRatioAvg.LinkColor = Color.Orange
                    If FConnector.RatioAVGPercent_Tri >= 50 And FConnector.RatioAVGPercent_Tri < 75 Then frmMain.lnkFRatioAvg.LinkColor = Color.OrangeRed
                    If FConnector.RatioAVGPercent_Tri >= 75 And FConnector.RatioAVGPercent_Tri <= 100 Then frmMain.lnkFRatioAvg.LinkColor = Color.Red
                    If FConnector.RatioAVGPercent_Tri > 100 Then frmMain.lnkFRatioAvg.LinkColor = Color.Brown
                End If
            End If
        End If

        ' The three seismic averages each get their own link with the same format and five colour
        ' bands; they are shown whether or not the seismic connector is connected.
        frmMain.lnkEndPlRatioAvg.Text = Format(SeismicConnector.RAtioAVGPercent_EndPl, "###0.0") & "%"
        If SeismicConnector.RAtioAVGPercent_EndPl < 25 Then frmMain.lnkEndPlRatioAvg.LinkColor = Color.Green
        If SeismicConnector.RAtioAVGPercent_EndPl >= 25 And SeismicConnector.RAtioAVGPercent_EndPl < 50 Then frmMain.lnkEndPlRatioAvg.LinkColor = Color.Orange
        If SeismicConnector.RAtioAVGPercent_EndPl >= 50 And SeismicConnector.RAtioAVGPercent_EndPl < 75 Then frmMain.lnkEndPlRatioAvg.LinkColor = Color.OrangeRed
        If SeismicConnector.RAtioAVGPercent_EndPl >= 75 And SeismicConnector.RAtioAVGPercent_EndPl <= 100 Then frmMain.lnkEndPlRatioAvg.LinkColor = Color.Red
        If SeismicConnector.RAtioAVGPercent_EndPl > 100 Then frmMain.lnkEndPlRatioAvg.LinkColor = Color.Brown
        frmMain.lnkContinutyRatioAvg.Text = Format(SeismicConnector.RatioAVGPercent_St, "###0.0") & "%"
        If SeismicConnector.RatioAVGPercent_St < 25 Then frmMain.lnkContinutyRatioAvg.LinkColor = Color.Green
        If SeismicConnector.RatioAVGPercent_St >= 25 And SeismicConnector.RatioAVGPercent_St < 50 Then frmMain.lnkContinutyRatioAvg.LinkColor = Color.Orange
        If SeismicConnector.RatioAVGPercent_St >= 50 And SeismicConnector.RatioAVGPercent_St < 75 Then frmMain.lnkContinutyRatioAvg.LinkColor = Color.OrangeRed
        If SeismicConnector.RatioAVGPercent_St >= 75 And SeismicConnector.RatioAVGPercent_St <= 100 Then frmMain.lnkContinutyRatioAvg.LinkColor = Color.Red
        If SeismicConnector.RatioAVGPercent_St > 100 Then frmMain.lnkContinutyRatioAvg.LinkColor = Color.Brown
        frmMain.lnkDoublerRatioAvg.Text = Format(SeismicConnector.RatioAvgPercent_Panel, "###0.0") & "%"
        If SeismicConnector.RatioAvgPercent_Panel < 25 Then frmMain.lnkDoublerRatioAvg.LinkColor = Color.Green
        If SeismicConnector.RatioAvgPercent_Panel >= 25 And SeismicConnector.RatioAvgPercent_Panel < 50 Then frmMain.lnkDoublerRatioAvg.LinkColor = Color.Orange
        If SeismicConnector.RatioAvgPercent_Panel >= 50 And SeismicConnector.RatioAvgPercent_Panel < 75 Then frmMain.lnkDoublerRatioAvg.LinkColor = Color.OrangeRed
        If SeismicConnector.RatioAvgPercent_Panel >= 75 And SeismicConnector.RatioAvgPercent_Panel <= 100 Then frmMain.lnkDoublerRatioAvg.LinkColor = Color.Red
        If SeismicConnector.RatioAvgPercent_Panel > 100 Then frmMain.lnkDoublerRatioAvg.LinkColor = Color.Brown

        ' The status bar repeats the link values with a Persian caption before the percent and
        ' colours the label background rather than the text, using the same band limits.
        frmMain.ToolStripStatusLabel1.Text = "ظرفیت تنش اتصال جان" & Format(WConnector.RatioAvgPercent, "###0.0") & "%"
        If WConnector.RatioAvgPercent < 25 Then frmMain.ToolStripStatusLabel1.BackColor = Color.Green
        If WConnector.RatioAvgPercent >= 25 And WConnector.RatioAvgPercent < 50 Then frmMain.ToolStripStatusLabel1.BackColor = Color.Orange
        If WConnector.RatioAvgPercent >= 50 And WConnector.RatioAvgPercent < 75 Then frmMain.ToolStripStatusLabel1.BackColor = Color.OrangeRed
        If WConnector.RatioAvgPercent >= 75 And WConnector.RatioAvgPercent <= 100 Then frmMain.ToolStripStatusLabel1.BackColor = Color.Red
        If WConnector.RatioAvgPercent > 100 Then frmMain.ToolStripStatusLabel1.BackColor = Color.Brown

        ' Same radio-button choice as the flange link above, so the status bar and the link always
        ' show the same flange ratio.
        If frmMain.rdoIsFstf.Checked = False Then
            frmMain.ToolStripStatusLabel2.Text = "ظرفیت تنش اتصال بال" & Format(FConnector.RatioAVGPercent_Ang, "###0.0") & "%"
            If FConnector.RatioAVGPercent_Ang < 25 Then frmMain.ToolStripStatusLabel2.BackColor = Color.Green
            If FConnector.RatioAVGPercent_Ang >= 25 And FConnector.RatioAVGPercent_Ang < 50 Then frmMain.ToolStripStatusLabel2.BackColor = Color.Orange
            If FConnector.RatioAVGPercent_Ang >= 50 And FConnector.RatioAVGPercent_Ang < 75 Then frmMain.ToolStripStatusLabel2.BackColor = Color.OrangeRed
            If FConnector.RatioAVGPercent_Ang >= 75 And FConnector.RatioAVGPercent_Ang <= 100 Then frmMain.ToolStripStatusLabel2.BackColor = Color.Red
            If FConnector.RatioAVGPercent_Ang > 100 Then frmMain.ToolStripStatusLabel2.BackColor = Color.Brown
        Else
            If frmMain.rdoIvertSTF.Checked = True Then

                frmMain.ToolStripStatusLabel2.Text = "ظرفیت تنش اتصال بال" & Format(FConnector.RatioAVGPercent_vert, "###0.0") & "%"
                If FConnector.RatioAVGPercent_vert < 25 Then frmMain.ToolStripStatusLabel2.BackColor = Color.Green
                If FConnector.RatioAVGPercent_vert >= 25 And FConnector.RatioAVGPercent_vert < 50 Then frmMain.ToolStripStatusLabel2.BackColor = Color.Orange
                If FConnector.RatioAVGPercent_vert >= 50 And FConnector.RatioAVGPercent_vert < 75 Then frmMain.ToolStripStatusLabel2.BackColor = Color.OrangeRed
                If FConnector.RatioAVGPercent_vert >= 75 And FConnector.RatioAVGPercent_vert <= 100 Then frmMain.ToolStripStatusLabel2.BackColor = Color.Red
                If FConnector.RatioAVGPercent_vert > 100 Then frmMain.ToolStripStatusLabel2.BackColor = Color.Brown
            Else
                If frmMain.rdoIsTriSTF.Checked = True Then

                    frmMain.ToolStripStatusLabel2.Text = "ظرفیت تنش اتصال بال" & Format(FConnector.RatioAVGPercent_Tri, "###0.0") & "%"
                    frmMain.ToolStripStatusLabel2.Text = "ظرفیت تنش اتصال بال" & Format(FConnector.RatioAVGPercent_Tri, "###0.0") & "%"
                    If FConnector.RatioAVGPercent_Tri < 25 Then frmMain.ToolStripStatusLabel2.BackColor = Color.Green
                    If FConnector.RatioAVGPercent_Tri >= 25 And FConnector.RatioAVGPercent_Tri < 50 Then frmMain.ToolStripStatusLabel2.BackColor = Color.Orange
                    If FConnector.RatioAVGPercent_Tri >= 50 And FConnector.RatioAVGPercent_Tri < 75 Then frmMain.ToolStripStatusLabel2.BackColor = Color.OrangeRed
                    If FConnector.RatioAVGPercent_Tri >= 75 And FConnector.RatioAVGPercent_Tri <= 100 Then frmMain.ToolStripStatusLabel2.BackColor = Color.Red
                    If FConnector.RatioAVGPercent_Tri > 100 Then frmMain.ToolStripStatusLabel2.BackColor = Color.Brown

                End If
            End If
        End If
        ' Status labels 3 to 5 show the end-plate, continuity and panel averages in that order,
        ' with the same bands.
        frmMain.ToolStripStatusLabel3.Text = "ظرفیت تنش ورق انتهایی" & Format(SeismicConnector.RAtioAVGPercent_EndPl, "###0.0") & "%"
        If SeismicConnector.RAtioAVGPercent_EndPl < 25 Then frmMain.ToolStripStatusLabel3.BackColor = Color.Green
        If SeismicConnector.RAtioAVGPercent_EndPl >= 25 And SeismicConnector.RAtioAVGPercent_EndPl < 50 Then frmMain.ToolStripStatusLabel3.BackColor = Color.Orange
        If SeismicConnector.RAtioAVGPercent_EndPl >= 50 And SeismicConnector.RAtioAVGPercent_EndPl < 75 Then frmMain.ToolStripStatusLabel3.BackColor = Color.OrangeRed
        If SeismicConnector.RAtioAVGPercent_EndPl >= 75 And SeismicConnector.RAtioAVGPercent_EndPl <= 100 Then frmMain.ToolStripStatusLabel3.BackColor = Color.Red
        If SeismicConnector.RAtioAVGPercent_EndPl > 100 Then frmMain.ToolStripStatusLabel3.BackColor = Color.Brown
        frmMain.ToolStripStatusLabel4.Text = "ظرفیت تنش ورق پیوستگی" & Format(SeismicConnector.RatioAVGPercent_St, "###0.0") & "%"
        If SeismicConnector.RatioAVGPercent_St < 25 Then frmMain.ToolStripStatusLabel4.BackColor = Color.Green
        If SeismicConnector.RatioAVGPercent_St >= 25 And SeismicConnector.RatioAVGPercent_St < 50 Then frmMain.ToolStripStatusLabel4.BackColor = Color.Orange
        If SeismicConnector.RatioAVGPercent_St >= 50 And SeismicConnector.RatioAVGPercent_St < 75 Then frmMain.ToolStripStatusLabel4.BackColor = Color.OrangeRed
        If SeismicConnector.RatioAVGPercent_St >= 75 And SeismicConnector.RatioAVGPercent_St <= 100 Then frmMain.ToolStripStatusLabel4.BackColor = Color.Red
        If SeismicConnector.RatioAVGPercent_St > 100 Then frmMain.ToolStripStatusLabel4.BackColor = Color.Brown
        frmMain.ToolStripStatusLabel5.Text = "ظرفیت تنش ورق مضاعف" & Format(SeismicConnector.RatioAvgPercent_Panel, "###0.0") & "%"
        If SeismicConnector.RatioAvgPercent_Panel < 25 Then frmMain.ToolStripStatusLabel5.BackColor = Color.Green
        If SeismicConnector.RatioAvgPercent_Panel >= 25 And SeismicConnector.RatioAvgPercent_Panel < 50 Then frmMain.ToolStripStatusLabel5.BackColor = Color.Orange
        If SeismicConnector.RatioAvgPercent_Panel >= 50 And SeismicConnector.RatioAvgPercent_Panel < 75 Then frmMain.ToolStripStatusLabel5.BackColor = Color.OrangeRed
        If SeismicConnector.RatioAvgPercent_Panel >= 75 And SeismicConnector.RatioAvgPercent_Panel <= 100 Then frmMain.ToolStripStatusLabel5.BackColor = Color.Red
        If SeismicConnector.RatioAvgPercent_Panel > 100 Then frmMain.ToolStripStatusLabel5.BackColor = Color.Brown


    End Sub

    ''' <summary>
    ''' Clears every marker that ShowErrANdRatioOnConnectionImage can switch on; a marker added
    ''' there but not here would stay visible after its error is fixed.
    ''' </summary>
    Private Sub HideErrConnectionImages()
        frmMain.PicW_B_err.Visible = False
        frmMain.PicW_A_err.Visible = False
        frmMain.PicW_Pl_err.Visible = False
        frmMain.PicF_ang_bend.Visible = False
        frmMain.PicF_ang_Dc.Visible = False
        frmMain.Pic_stf_Vert_L3.Visible = False
        frmMain.Pic_stf_vert_DC.Visible = False
        frmMain.Pic_stf_Vert_L5.Visible = False
        frmMain.Pic_stfVert.Visible = False
        frmMain.Pic_EndPl_L7.Visible = False
        frmMain.Pic_EndPl_DD.Visible = False
        frmMain.Pic_EndPl_PlBot.Visible = False
        frmMain.Pic_EndPl_PlTop.Visible = False
        frmMain.Pic_EndPl_Lp.Visible = False
        frmMain.Pic_EndPl_L6.Visible = False
        frmMain.Pic_EndPl_DE.Visible = False

        frmMain.Pic_ContinuetyPlate.Visible = False
        frmMain.Pic_ContinuetyPlate_DF.Visible = False

        frmMain.Pic_DblPlate_DG.Visible = False
        frmMain.Pic_DblPlate_td.Visible = False
    End Sub
    ''' <summary>
    ''' Replaces all three connectors with fresh instances, so any design results or settings held
    ''' in the old objects are dropped; callers must set inputs again before DoDesign.
    ''' </summary>
    Sub NewAllObjects()
        WConnector = New clsWConnector
        FConnector = New clsFConnector
        SeismicConnector = New clsSeismicConnector
        SeismicConnector = New clsSeismicConnector
    End Sub

    ''' <summary>
    ''' Creates the connectors at construction, so DoDesign and the other steps never find them
    ''' unset on a new object.
    ''' </summary>
    Sub New()
        NewAllObjects()
    End Sub
End Class
End Namespace
