' Keeps shared in-memory tables of steel profile data and three weld-geometry calculations.
' CreateSectionList and CreateLSectionList fill the Shared Sections and LSections arrays slot by
' slot. They must run before Section, LSection or tBBasedAngle read those arrays, because the
' properties only scan them linearly up to SectionNumber or LNumber. The weld functions WeldLimit,
' BoxWeldProp and STFWeldProp read nothing from the tables. Each takes dimensions by value, writes
' its results into ByRef parameters and returns a Boolean that says whether the inputs passed its
' geometric check.
Namespace ConnectionDesign

''' <summary>
''' The tables, lookups and weld functions are Shared, so callers reach them through the class name
''' without an instance; the instance fields that follow share no data with them.
''' </summary>
Public Class clsSharedParam
    Private YesPlease As ValueType
    Public Secrets As AccessibleStates
    Public Images As Image
    Public Notes As RichTextBox
    Public Dreams As ImageAnimator
    Public Love As ActivationContext
    Public Passwords As NumericUpDown
    Public Facemoush As MonitoringDescriptionAttribute
    Public Speaks As AudioPlayMode
    Public Events As ControlEventArgs
    Public emmmm As AutoScaleMode

#Region "Section Database"

    ''' <summary>
    ''' Index range 0 to 98 gives 99 slots, which must stay equal to SectionNumber. Adding a profile
    ''' means raising both the array bound and SectionNumber, because Section only searches up to
    ''' SectionNumber - 1.
    ''' </summary>
    Public Shared Sections(98) As SSection
    ''' <summary>
    ''' Section compares its loop counter with this field to decide between found and not found.
    ''' Because it is a public mutable field, lowering it hides the trailing slots from Section
    ''' without changing the array itself.
    ''' </summary>
    Public Shared SectionNumber As Integer = 99

    ''' <summary>
    ''' Search bound for both LSection and tBBasedAngle. CreateLSectionList fills indices 0 to 55,
    ''' which is exactly 56 slots, so this count matches the filled entries. LSections has room up
    ''' to index 93, but slots from 56 upward are never searched unless this value is raised as
    ''' well.
    ''' </summary>
    Public Shared LNumber As Integer = 56
    ''' <summary>
    ''' Only Name, H, tw and k are written into these slots. Every other SSection field in them
    ''' keeps its default value.
    ''' </summary>
    Public Shared LSections(93) As SSection

    ''' <summary>
    ''' Returns the first slot, in index order, whose Name equals the argument. If no slot in 0 to
    ''' LNumber - 1 matches, the Get ends without a Return, and Visual Basic then yields the default
    ''' value of SSection. When two slots share a name, the lower index wins. For example, "L120X10"
    ''' resolves to index 39 and never to index 40.
    ''' </summary>
    Shared ReadOnly Property LSection(ByVal Name As String) As SSection
        Get
            Dim i As Integer
            For i = 0 To LNumber - 1
                If LSections(i).Name = Name Then
                    Exit For
                End If
            Next i

            ' After a For loop that runs to completion, i holds LNumber. Exit For leaves i at the
            ' matching index instead, so this comparison is what tells a hit from a miss.
            If Not i = LNumber Then
                Return LSections(i)
            End If
        End Get
    End Property

    ''' <summary>
    ''' Picks the first slot, in table order rather than by size, whose tw is at least t_min and
    ''' whose H is at least B_min. Example: t_min = 5 and B_min = 40 fail on indices 0 to 10, for
    ''' instance L30X5 (H 30) and L40X4 (tw 4). The search then stops at index 11, L40X5, even
    ''' though larger entries further on also qualify. If nothing qualifies, the last searched slot
    ''' is returned instead of a default.
    ''' </summary>
    Shared ReadOnly Property tBBasedAngle(ByVal t_min As Double, ByVal B_min As Double) As SSection
        Get
            Dim i As Integer
            For i = 0 To LNumber - 1
                ' Both bounds are inclusive, so an entry that equals t_min and B_min exactly is
                ' accepted. Reordering the entries in CreateLSectionList changes which profile
                ' this returns.
                If t_min <= LSections(i).tw And B_min <= LSections(i).H Then
                    Exit For
                End If
            Next i

            If Not i = LNumber Then
                Return LSections(i)
            Else
                ' Fallback for demands no entry meets. With the table as filled this is L200X24,
                ' the entry with the largest tw. LNumber must be at least 1 here, or the index -1
                ' raises IndexOutOfRangeException.
                Return LSections(LNumber - 1)
            End If
        End Get
    End Property

    ''' <summary>
    ''' Linear search by exact Name over indices 0 to SectionNumber - 1, returning the first match.
    ''' All 99 names written by CreateSectionList are distinct, so each name maps to one slot. A
    ''' name that is absent falls through without a Return and gives the default SSection.
    ''' </summary>
    Shared ReadOnly Property Section(ByVal Name As String) As SSection
        Get
            Dim i As Integer
            For i = 0 To SectionNumber - 1
                If Sections(i).Name = Name Then
                    Exit For
                End If
            Next i

            ' This uses the same completed-loop test as LSection: i reaches SectionNumber only
            ' when no Name matched.
            If Not i = SectionNumber Then
                Return Sections(i)
            End If
        End Get
    End Property

    ''' <summary>
    ''' Fills all 99 slots in fixed index groups. Indices 0–16 are IPE and 17–40 are IPB, both
    ''' Sectype.I. Indices 41–57 are 2IPE and 58–81 are 2IPB, both Sectype.II. Indices 82–97 are
    ''' 2UNP, Sectype.UU, and index 98 is Box. Calling it again overwrites the same slots with the
    ''' same values, so repeated calls are harmless.
    ''' </summary>
    Public Shared Sub CreateSectionList()
        ' Every block sets i and then writes all eight fields of that slot. A new profile needs
        ' the next free index and all eight assignments, because any field left out keeps whatever
        ' that slot held before.
        Dim i As Integer = 0
        Sections(i).Name = "IPE100"
        Sections(i).H = 100
        Sections(i).B = 55
        Sections(i).tf = 5.7
        Sections(i).tw = 4.1
        Sections(i).k = 13
        Sections(i).s = 34200
        Sections(i).W = 39400
        Sections(i).type = Sectype.I

        i = 1
        Sections(i).Name = "IPE120"
        Sections(i).H = 120
        Sections(i).B = 64
        Sections(i).tf = 6.3
        Sections(i).tw = 4.4
        Sections(i).k = 13.5
        Sections(i).s = 53000
        Sections(i).W = 60700
        Sections(i).type = Sectype.I

        i = 2
        Sections(i).Name = "IPE140"
        Sections(i).H = 140
        Sections(i).B = 73
        Sections(i).tf = 6.9
        Sections(i).tw = 4.7
        Sections(i).k = 14.0
        Sections(i).s = 77300
        Sections(i).W = 88300
        Sections(i).type = Sectype.I

        i = 3
        Sections(i).Name = "IPE160"
        Sections(i).H = 160
        Sections(i).B = 82
        Sections(i).tf = 7.4
        Sections(i).tw = 5
        Sections(i).k = 16.5
        Sections(i).s = 108625
        Sections(i).W = 124000
        Sections(i).type = Sectype.I

        i = 4
        Sections(i).Name = "IPE180"
        Sections(i).H = 180
        Sections(i).B = 91
        Sections(i).tf = 8.0
        Sections(i).tw = 5.3
        Sections(i).k = 17.0
        Sections(i).s = 146333.333333333
        Sections(i).W = 166000
        Sections(i).type = Sectype.I

        i = 5
        Sections(i).Name = "IPE200"
        Sections(i).H = 200
        Sections(i).B = 100.0
        Sections(i).tf = 8.5
        Sections(i).tw = 5.6
        Sections(i).k = 20.5
        Sections(i).s = 194300.0
        Sections(i).W = 221000.0
        Sections(i).type = Sectype.I

        i = 6
        Sections(i).Name = "IPE220"
        Sections(i).H = 220.0
        Sections(i).B = 110.0
        Sections(i).tf = 9.2
        Sections(i).tw = 5.9
        Sections(i).k = 21.5
        Sections(i).s = 252000.0
        Sections(i).W = 285000
        Sections(i).type = Sectype.I

        i = 7
        Sections(i).Name = "IPE240"
        Sections(i).H = 240.0
        Sections(i).B = 120.0
        Sections(i).tf = 9.8
        Sections(i).tw = 6.2
        Sections(i).k = 25.0
        Sections(i).s = 324333.333333333
        Sections(i).W = 367000
        Sections(i).type = Sectype.I

        i = 8
        Sections(i).Name = "IPE270"
        Sections(i).H = 270.0
        Sections(i).B = 135.0
        Sections(i).tf = 10.2
        Sections(i).tw = 6.6
        Sections(i).k = 25.5
        Sections(i).s = 428888.888888889
        Sections(i).W = 484000
        Sections(i).type = Sectype.I

        i = 9
        Sections(i).Name = "IPE300"
        Sections(i).H = 300.0
        Sections(i).B = 150.0
        Sections(i).tf = 10.7
        Sections(i).tw = 7.1
        Sections(i).k = 26.0
        Sections(i).s = 557066.666666667
        Sections(i).W = 628000
        Sections(i).type = Sectype.I

        i = 10
        Sections(i).Name = "IPE330"
        Sections(i).H = 330.0
        Sections(i).B = 160.0
        Sections(i).tf = 11.5
        Sections(i).tw = 7.5
        Sections(i).k = 29.5
        Sections(i).s = 713333.333333333
        Sections(i).W = 804000
        Sections(i).type = Sectype.I

        i = 11
        Sections(i).Name = "IPE360"
        Sections(i).H = 360.0
        Sections(i).B = 170.0
        Sections(i).tf = 12.7
        Sections(i).tw = 8.0
        Sections(i).k = 31.0
        Sections(i).s = 903888.888888889
        Sections(i).W = 1.019E+06
        Sections(i).type = Sectype.I

        i = 12
        Sections(i).Name = "IPE400"
        Sections(i).H = 400
        Sections(i).B = 180.0
        Sections(i).tf = 13.5
        Sections(i).tw = 8.6
        Sections(i).k = 34.5
        Sections(i).s = 1156500.0
        Sections(i).W = 1307000
        Sections(i).type = Sectype.I

        i = 13
        Sections(i).Name = "IPE450"
        Sections(i).H = 450
        Sections(i).B = 190.0
        Sections(i).tf = 14.6
        Sections(i).tw = 9.4
        Sections(i).k = 36
        Sections(i).s = 1499555.55555556
        Sections(i).W = 1702000
        Sections(i).type = Sectype.I

        i = 14
        Sections(i).Name = "IPE500"
        Sections(i).H = 500
        Sections(i).B = 200
        Sections(i).tf = 16
        Sections(i).tw = 10.2
        Sections(i).k = 37
        Sections(i).s = 1928000.0
        Sections(i).W = 2194000
        Sections(i).type = Sectype.I

        i = 15
        Sections(i).Name = "IPE550"
        Sections(i).H = 550
        Sections(i).B = 210
        Sections(i).tf = 17.2
        Sections(i).tw = 11.1
        Sections(i).k = 41.5
        Sections(i).s = 2440727.27272727
        Sections(i).W = 2787000
        Sections(i).type = Sectype.I

        i = 16
        Sections(i).Name = "IPE600"
        Sections(i).H = 600
        Sections(i).B = 220
        Sections(i).tf = 19
        Sections(i).tw = 12
        Sections(i).k = 43
        Sections(i).s = 3069333.33333333
        Sections(i).W = 3512000
        Sections(i).type = Sectype.I


        ' The IPB group starts here and keeps Sectype.I. Within it, B grows with H up to IPB300
        ' (300 by 300). From IPB320 on, B stays fixed at 300 while H keeps rising.
        i = 17
        Sections(i).Name = "IPB100"
        Sections(i).H = 100
        Sections(i).B = 100.0
        Sections(i).tf = 10.0
        Sections(i).tw = 6
        Sections(i).k = 22.0
        Sections(i).s = 90000.0
        Sections(i).W = 104000
        Sections(i).type = Sectype.I

        i = 18
        Sections(i).Name = "IPB120"
        Sections(i).H = 120.0
        Sections(i).B = 120.0
        Sections(i).tf = 11.0
        Sections(i).tw = 6.5
        Sections(i).k = 23.0
        Sections(i).s = 144000
        Sections(i).W = 165000
        Sections(i).type = Sectype.I

        i = 19
        Sections(i).Name = "IPB140"
        Sections(i).H = 140
        Sections(i).B = 140
        Sections(i).tf = 12.0
        Sections(i).tw = 7.0
        Sections(i).k = 24
        Sections(i).s = 215571.428571429
        Sections(i).W = 245000
        Sections(i).type = Sectype.I

        i = 20
        Sections(i).Name = "IPB160"
        Sections(i).H = 160
        Sections(i).B = 160
        Sections(i).tf = 13.0
        Sections(i).tw = 8
        Sections(i).k = 28
        Sections(i).s = 311500
        Sections(i).W = 354000
        Sections(i).type = Sectype.I

        i = 21
        Sections(i).Name = "IPB180"
        Sections(i).H = 180
        Sections(i).B = 180
        Sections(i).tf = 14.0
        Sections(i).tw = 8.5
        Sections(i).k = 29
        Sections(i).s = 425666.666666667
        Sections(i).W = 481000
        Sections(i).type = Sectype.I

        i = 22
        Sections(i).Name = "IPB200"
        Sections(i).H = 200
        Sections(i).B = 200
        Sections(i).tf = 15.0
        Sections(i).tw = 9.0
        Sections(i).k = 33
        Sections(i).s = 569600
        Sections(i).W = 643000
        Sections(i).type = Sectype.I

        i = 23
        Sections(i).Name = "IPB220"
        Sections(i).H = 220
        Sections(i).B = 220
        Sections(i).tf = 16
        Sections(i).tw = 9.5
        Sections(i).k = 34
        Sections(i).s = 735545.454545455
        Sections(i).W = 827000
        Sections(i).type = Sectype.I

        i = 24
        Sections(i).Name = "IPB240"
        Sections(i).H = 240
        Sections(i).B = 240
        Sections(i).tf = 17
        Sections(i).tw = 10
        Sections(i).k = 38
        Sections(i).s = 938333.333333333
        Sections(i).W = 1053000
        Sections(i).type = Sectype.I

        i = 25
        Sections(i).Name = "IPB260"
        Sections(i).H = 260
        Sections(i).B = 260
        Sections(i).tf = 17.5
        Sections(i).tw = 10
        Sections(i).k = 41.5
        Sections(i).s = 1147692.30769231
        Sections(i).W = 1283000
        Sections(i).type = Sectype.I

        i = 26
        Sections(i).Name = "IPB280"
        Sections(i).H = 280
        Sections(i).B = 280
        Sections(i).tf = 18.0
        Sections(i).tw = 10.5
        Sections(i).k = 42
        Sections(i).s = 1376428.57142857
        Sections(i).W = 1534000
        Sections(i).type = Sectype.I

        i = 27
        Sections(i).Name = "IPB300"
        Sections(i).H = 300
        Sections(i).B = 300
        Sections(i).tf = 19
        Sections(i).tw = 11
        Sections(i).k = 46
        Sections(i).s = 1678000
        Sections(i).W = 1869000
        Sections(i).type = Sectype.I

        i = 28
        Sections(i).Name = "IPB320"
        Sections(i).H = 320
        Sections(i).B = 300
        Sections(i).tf = 20.5
        Sections(i).tw = 11.5
        Sections(i).k = 47.5
        Sections(i).s = 1926250
        Sections(i).W = 2149000
        Sections(i).type = Sectype.I

        i = 29
        Sections(i).Name = "IPB340"
        Sections(i).H = 340
        Sections(i).B = 300
        Sections(i).tf = 21.5
        Sections(i).tw = 12
        Sections(i).k = 48.5
        Sections(i).s = 2156470.58823529
        Sections(i).W = 2408000
        Sections(i).type = Sectype.I

        i = 30
        Sections(i).Name = "IPB360"
        Sections(i).H = 360
        Sections(i).B = 300
        Sections(i).tf = 22.5
        Sections(i).tw = 12.5
        Sections(i).k = 49.5
        Sections(i).s = 2399444.44444444
        Sections(i).W = 2683000
        Sections(i).type = Sectype.I

        i = 31
        Sections(i).Name = "IPB400"
        Sections(i).H = 400
        Sections(i).B = 300
        Sections(i).tf = 24
        Sections(i).tw = 13.5
        Sections(i).k = 51
        Sections(i).s = 2884000
        Sections(i).W = 3232000
        Sections(i).type = Sectype.I

        i = 32
        Sections(i).Name = "IPB450"
        Sections(i).H = 450
        Sections(i).B = 300
        Sections(i).tf = 26
        Sections(i).tw = 14
        Sections(i).k = 53
        Sections(i).s = 3550666.52444444
        Sections(i).W = 3982000
        Sections(i).type = Sectype.I

        i = 33
        Sections(i).Name = "IPB500"
        Sections(i).H = 500
        Sections(i).B = 300
        Sections(i).tf = 28
        Sections(i).tw = 14.5
        Sections(i).k = 55
        Sections(i).s = 4288000
        Sections(i).W = 4815000
        Sections(i).type = Sectype.I

        i = 34
        Sections(i).Name = "IPB550"
        Sections(i).H = 550
        Sections(i).B = 300
        Sections(i).tf = 29
        Sections(i).tw = 15
        Sections(i).k = 56
        Sections(i).s = 4970909.32363636
        Sections(i).W = 5591000
        Sections(i).type = Sectype.I

        i = 35
        Sections(i).Name = "IPB600"
        Sections(i).H = 600
        Sections(i).B = 300
        Sections(i).tf = 30
        Sections(i).tw = 15.5
        Sections(i).k = 57
        Sections(i).s = 5700000
        Sections(i).W = 6425000
        Sections(i).type = Sectype.I

        i = 36
        Sections(i).Name = "IPB650"
        Sections(i).H = 650
        Sections(i).B = 300
        Sections(i).tf = 31
        Sections(i).tw = 16
        Sections(i).k = 58
        Sections(i).s = 6480000
        Sections(i).W = 7320000
        Sections(i).type = Sectype.I

        i = 37
        Sections(i).Name = "IPB700"
        Sections(i).H = 700
        Sections(i).B = 300
        Sections(i).tf = 32
        Sections(i).tw = 17
        Sections(i).k = 59
        Sections(i).s = 7339999.81714286
        Sections(i).W = 8327000
        Sections(i).type = Sectype.I

        i = 38
        Sections(i).Name = "IPB800"
        Sections(i).H = 800
        Sections(i).B = 300
        Sections(i).tf = 33
        Sections(i).tw = 17.5
        Sections(i).k = 63
        Sections(i).s = 8977500.16
        Sections(i).W = 10230000
        Sections(i).type = Sectype.I

        i = 39
        Sections(i).Name = "IPB900"
        Sections(i).H = 900
        Sections(i).B = 300
        Sections(i).tf = 35
        Sections(i).tw = 18.5
        Sections(i).k = 65
        Sections(i).s = 10980000.4266667
        Sections(i).W = 12580000
        Sections(i).type = Sectype.I

        i = 40
        Sections(i).Name = "IPB1000"
        Sections(i).H = 1000
        Sections(i).B = 300
        Sections(i).tf = 36
        Sections(i).tw = 19
        Sections(i).k = 68.5
        Sections(i).s = 12894000.128
        Sections(i).W = 14860000
        Sections(i).type = Sectype.I

        i = 41
        ' Doubled entries copy H, tf, tw and k unchanged from the single profile of the same size.
        ' B, s and W are twice the single values. Example: IPE100 gives B 55 to 110, s 34200 to
        ' 68400 and W 39400 to 78800. The multiplications run each time this method runs.
        Sections(i).Name = "2IPE100"
        Sections(i).H = 100
        Sections(i).B = 110
        Sections(i).tf = 5.7
        Sections(i).tw = 4.1
        Sections(i).k = 13
        Sections(i).s = 2 * 34200
        Sections(i).W = 2 * 39400
        Sections(i).type = Sectype.II


        i = 42
        Sections(i).Name = "2IPE120"
        Sections(i).H = 120
        Sections(i).B = 128
        Sections(i).tf = 6.3
        Sections(i).tw = 4.4
        Sections(i).k = 13.5
        Sections(i).s = 2 * 53000
        Sections(i).W = 2 * 60700
        Sections(i).type = Sectype.II

        i = 43
        Sections(i).Name = "2IPE140"
        Sections(i).H = 140
        Sections(i).B = 146
        Sections(i).tf = 6.9
        Sections(i).tw = 4.7
        Sections(i).k = 14
        Sections(i).s = 2 * 77300
        Sections(i).W = 2 * 88300
        Sections(i).type = Sectype.II

        i = 44
        Sections(i).Name = "2IPE160"
        Sections(i).H = 160
        Sections(i).B = 164
        Sections(i).tf = 7.4
        Sections(i).tw = 5
        Sections(i).k = 16.5
        Sections(i).s = 2 * 108625
        Sections(i).W = 2 * 124000
        Sections(i).type = Sectype.II

        i = 45
        Sections(i).Name = "2IPE180"
        Sections(i).H = 180
        Sections(i).B = 182
        Sections(i).tf = 8
        Sections(i).tw = 5.3
        Sections(i).k = 17
        Sections(i).s = 2 * 146333.33335
        Sections(i).W = 2 * 166000
        Sections(i).type = Sectype.II

        i = 46
        Sections(i).Name = "2IPE200"
        Sections(i).H = 200
        Sections(i).B = 200
        Sections(i).tf = 8.5
        Sections(i).tw = 5.6
        Sections(i).k = 20.5
        Sections(i).s = 2 * 194300
        Sections(i).W = 2 * 221000
        Sections(i).type = Sectype.II

        i = 47
        Sections(i).Name = "2IPE220"
        Sections(i).H = 220
        Sections(i).B = 220
        Sections(i).tf = 9.2
        Sections(i).tw = 5.9
        Sections(i).k = 21.5
        Sections(i).s = 2 * 252000
        Sections(i).W = 2 * 285000
        Sections(i).type = Sectype.II

        i = 48
        Sections(i).Name = "2IPE240"
        Sections(i).H = 240
        Sections(i).B = 240
        Sections(i).tf = 9.8
        Sections(i).tw = 6.2
        Sections(i).k = 25
        Sections(i).s = 2 * 324333.33335
        Sections(i).W = 2 * 367000
        Sections(i).type = Sectype.II

        i = 49
        Sections(i).Name = "2IPE270"
        Sections(i).H = 270
        Sections(i).B = 270
        Sections(i).tf = 10.2
        Sections(i).tw = 6.6
        Sections(i).k = 25.5
        Sections(i).s = 2 * 428888.8889
        Sections(i).W = 2 * 484000
        Sections(i).type = Sectype.II

        i = 50
        Sections(i).Name = "2IPE300"
        Sections(i).H = 300
        Sections(i).B = 300
        Sections(i).tf = 10.7
        Sections(i).tw = 7.1
        Sections(i).k = 26
        Sections(i).s = 2 * 557066.6665
        Sections(i).W = 2 * 628000
        Sections(i).type = Sectype.II

        i = 51
        Sections(i).Name = "2IPE330"
        Sections(i).H = 330
        Sections(i).B = 320
        Sections(i).tf = 11.5
        Sections(i).tw = 7.5
        Sections(i).k = 29.5
        Sections(i).s = 2 * 713333.3335
        Sections(i).W = 2 * 804000
        Sections(i).type = Sectype.II

        i = 52
        Sections(i).Name = "2IPE360"
        Sections(i).H = 360
        Sections(i).B = 340
        Sections(i).tf = 12.7
        Sections(i).tw = 8
        Sections(i).k = 31
        Sections(i).s = 2 * 903888.889
        Sections(i).W = 2 * 1019000
        Sections(i).type = Sectype.II

        i = 53
        Sections(i).Name = "2IPE400"
        Sections(i).H = 400
        Sections(i).B = 360
        Sections(i).tf = 13.5
        Sections(i).tw = 8.6
        Sections(i).k = 34.5
        Sections(i).s = 2 * 1156500
        Sections(i).W = 2 * 1307000
        Sections(i).type = Sectype.II

        i = 54
        Sections(i).Name = "2IPE450"
        Sections(i).H = 450
        Sections(i).B = 380
        Sections(i).tf = 14.6
        Sections(i).tw = 9.4
        Sections(i).k = 36
        Sections(i).s = 2 * 1499555.5555
        Sections(i).W = 2 * 1702000
        Sections(i).type = Sectype.II

        i = 55
        Sections(i).Name = "2IPE500"
        Sections(i).H = 500
        Sections(i).B = 400
        Sections(i).tf = 16
        Sections(i).tw = 10.2
        Sections(i).k = 37
        Sections(i).s = 2 * 1928000
        Sections(i).W = 2 * 2194000
        Sections(i).type = Sectype.II

        i = 56
        Sections(i).Name = "2IPE550"
        Sections(i).H = 550
        Sections(i).B = 420
        Sections(i).tf = 17.2
        Sections(i).tw = 11.1
        Sections(i).k = 41.5
        Sections(i).s = 2 * 2440727.2725
        Sections(i).W = 2 * 2787000
        Sections(i).type = Sectype.II

        i = 57
        Sections(i).Name = "2IPE600"
        Sections(i).H = 600
        Sections(i).B = 440
        Sections(i).tf = 19
        Sections(i).tw = 12
        Sections(i).k = 43
        Sections(i).s = 2 * 3069333.3335
        Sections(i).W = 2 * 3512000
        Sections(i).type = Sectype.II


        i = 58
        ' The 2IPB group follows the same rule as 2IPE but starts from the IPB blocks. For
        ' example, 2IPB300 takes IPB300's B of 300 to 600 and its W of 1869000 to 3738000. From
        ' 2IPB300 on, B therefore stays at 600.
        Sections(i).Name = "2IPB100"
        Sections(i).H = 100
        Sections(i).B = 200
        Sections(i).tf = 10
        Sections(i).tw = 6
        Sections(i).k = 22
        Sections(i).s = 2 * 90000
        Sections(i).W = 2 * 104000
        Sections(i).type = Sectype.II

        i = 59
        Sections(i).Name = "2IPB120"
        Sections(i).H = 120
        Sections(i).B = 240
        Sections(i).tf = 11
        Sections(i).tw = 6.5
        Sections(i).k = 23
        Sections(i).s = 2 * 144000
        Sections(i).W = 2 * 165000
        Sections(i).type = Sectype.II

        i = 60
        Sections(i).Name = "2IPB140"
        Sections(i).H = 140
        Sections(i).B = 280
        Sections(i).tf = 12
        Sections(i).tw = 7
        Sections(i).k = 24
        Sections(i).s = 2 * 215571.42855
        Sections(i).W = 2 * 245000
        Sections(i).type = Sectype.II

        i = 61
        Sections(i).Name = "2IPB160"
        Sections(i).H = 160
        Sections(i).B = 320
        Sections(i).tf = 13
        Sections(i).tw = 8
        Sections(i).k = 28
        Sections(i).s = 2 * 311500
        Sections(i).W = 2 * 354000
        Sections(i).type = Sectype.II

        i = 62
        Sections(i).Name = "2IPB180"
        Sections(i).H = 180
        Sections(i).B = 360
        Sections(i).tf = 14
        Sections(i).tw = 8.5
        Sections(i).k = 29
        Sections(i).s = 2 * 425666.66665
        Sections(i).W = 2 * 481000
        Sections(i).type = Sectype.II

        i = 63
        Sections(i).Name = "2IPB200"
        Sections(i).H = 200
        Sections(i).B = 400
        Sections(i).tf = 15
        Sections(i).tw = 9
        Sections(i).k = 33
        Sections(i).s = 2 * 569600
        Sections(i).W = 2 * 643000
        Sections(i).type = Sectype.II

        i = 64
        Sections(i).Name = "2IPB220"
        Sections(i).H = 220
        Sections(i).B = 440
        Sections(i).tf = 16
        Sections(i).tw = 9.5
        Sections(i).k = 34
        Sections(i).s = 2 * 735545.4545
        Sections(i).W = 2 * 827000
        Sections(i).type = Sectype.II

        i = 65
        Sections(i).Name = "2IPB240"
        Sections(i).H = 240
        Sections(i).B = 480
        Sections(i).tf = 17
        Sections(i).tw = 10
        Sections(i).k = 38
        Sections(i).s = 2 * 938333.3335
        Sections(i).W = 2 * 1053000
        Sections(i).type = Sectype.II

        i = 66
        Sections(i).Name = "2IPB260"
        Sections(i).H = 260
        Sections(i).B = 520
        Sections(i).tf = 17.5
        Sections(i).tw = 10
        Sections(i).k = 41.5
        Sections(i).s = 2 * 1147692.3075
        Sections(i).W = 2 * 1283000
        Sections(i).type = Sectype.II

        i = 67
        Sections(i).Name = "2IPB280"
        Sections(i).H = 280
        Sections(i).B = 560
        Sections(i).tf = 18
        Sections(i).tw = 10.5
        Sections(i).k = 42
        Sections(i).s = 2 * 1376428.5715
        Sections(i).W = 2 * 1534000
        Sections(i).type = Sectype.II

        i = 68
        Sections(i).Name = "2IPB300"
        Sections(i).H = 300
        Sections(i).B = 600
        Sections(i).tf = 19
        Sections(i).tw = 11
        Sections(i).k = 46
        Sections(i).s = 2 * 1678000
        Sections(i).W = 2 * 1869000
        Sections(i).type = Sectype.II

        i = 69
        Sections(i).Name = "2IPB320"
        Sections(i).H = 320
        Sections(i).B = 600
        Sections(i).tf = 20.5
        Sections(i).tw = 11.5
        Sections(i).k = 47.5
        Sections(i).s = 2 * 1926250
        Sections(i).W = 2 * 2149000
        Sections(i).type = Sectype.II

        i = 70
        Sections(i).Name = "2IPB340"
        Sections(i).H = 340
        Sections(i).B = 600
        Sections(i).tf = 21.5
        Sections(i).tw = 12
        Sections(i).k = 48.5
        Sections(i).s = 2 * 2156470.588
        Sections(i).W = 2 * 2408000
        Sections(i).type = Sectype.II

        i = 71
        Sections(i).Name = "2IPB360"
        Sections(i).H = 360
        Sections(i).B = 600
        Sections(i).tf = 22.5
        Sections(i).tw = 12.5
        Sections(i).k = 49.5
        Sections(i).s = 2 * 2399444.4445
        Sections(i).W = 2 * 2683000
        Sections(i).type = Sectype.II

        i = 72
        Sections(i).Name = "2IPB400"
        Sections(i).H = 400
        Sections(i).B = 600
        Sections(i).tf = 24
        Sections(i).tw = 13.5
        Sections(i).k = 51
        Sections(i).s = 2 * 2884000
        Sections(i).W = 2 * 3232000
        Sections(i).type = Sectype.II

        i = 73
        Sections(i).Name = "2IPB450"
        Sections(i).H = 450
        Sections(i).B = 600
        Sections(i).tf = 26
        Sections(i).tw = 14
        Sections(i).k = 53
        Sections(i).s = 2 * 3550666.5245
        Sections(i).W = 2 * 3982000
        Sections(i).type = Sectype.II

        i = 74
        Sections(i).Name = "2IPB500"
        Sections(i).H = 500
        Sections(i).B = 600
        Sections(i).tf = 28
        Sections(i).tw = 14.5
        Sections(i).k = 55
        Sections(i).s = 2 * 4288000
        Sections(i).W = 2 * 4815000
        Sections(i).type = Sectype.II

        i = 75
        Sections(i).Name = "2IPB550"
        Sections(i).H = 550
        Sections(i).B = 600
        Sections(i).tf = 29
        Sections(i).tw = 15
        Sections(i).k = 56
        Sections(i).s = 2 * 4970909.3235
        Sections(i).W = 2 * 5591000
        Sections(i).type = Sectype.II

        i = 76
        Sections(i).Name = "2IPB600"
        Sections(i).H = 600
        Sections(i).B = 600
        Sections(i).tf = 30
        Sections(i).tw = 15.5
        Sections(i).k = 57
        Sections(i).s = 2 * 5700000
        Sections(i).W = 2 * 6425000
        Sections(i).type = Sectype.II

        i = 77
        Sections(i).Name = "2IPB650"
        Sections(i).H = 650
        Sections(i).B = 600
        Sections(i).tf = 31
        Sections(i).tw = 16
        Sections(i).k = 58
        Sections(i).s = 2 * 6480000
        Sections(i).W = 2 * 7320000
        Sections(i).type = Sectype.II

        i = 78
        Sections(i).Name = "2IPB700"
        Sections(i).H = 700
        Sections(i).B = 600
        Sections(i).tf = 32
        Sections(i).tw = 17
        Sections(i).k = 59
        Sections(i).s = 2 * 7339999.815
        Sections(i).W = 2 * 8327000
        Sections(i).type = Sectype.II

        i = 79
        Sections(i).Name = "2IPB800"
        Sections(i).H = 800
        Sections(i).B = 600
        Sections(i).tf = 33
        Sections(i).tw = 17.5
        Sections(i).k = 63
        Sections(i).s = 2 * 8977500.16
        Sections(i).W = 2 * 10230000
        Sections(i).type = Sectype.II

        i = 80
        Sections(i).Name = "2IPB900"
        Sections(i).H = 900
        Sections(i).B = 600
        Sections(i).tf = 35
        Sections(i).tw = 18.5
        Sections(i).k = 65
        Sections(i).s = 2 * 10980000.425
        Sections(i).W = 2 * 12580000
        Sections(i).type = Sectype.II

        i = 81
        Sections(i).Name = "2IPB1000"
        Sections(i).H = 1000
        Sections(i).B = 600
        Sections(i).tf = 36
        Sections(i).tw = 19
        Sections(i).k = 68.5
        Sections(i).s = 2 * 12894000.13
        Sections(i).W = 2 * 14860000
        Sections(i).type = Sectype.II

        i = 82
        ' The 2UNP group, Sectype.UU, holds literal values throughout. Unlike the 2IPE and 2IPB
        ' groups, none are formed by multiplying another entry, so a change to one 2UNP slot
        ' affects no other slot.
        Sections(i).Name = "2UNP80"
        Sections(i).H = 80
        Sections(i).B = 90
        Sections(i).tf = 8
        Sections(i).tw = 6
        Sections(i).k = 16.5
        Sections(i).s = 52900
        Sections(i).W = 65620
        Sections(i).type = Sectype.UU

        i = 83
        Sections(i).Name = "2UNP100"
        Sections(i).H = 100
        Sections(i).B = 100
        Sections(i).tf = 8.5
        Sections(i).tw = 6
        Sections(i).k = 18
        Sections(i).s = 82120
        Sections(i).W = 100660
        Sections(i).type = Sectype.UU

        i = 84
        Sections(i).Name = "2UNP120"
        Sections(i).H = 120
        Sections(i).B = 110
        Sections(i).tf = 9
        Sections(i).tw = 7
        Sections(i).k = 19
        Sections(i).s = 121366.6667
        Sections(i).W = 149380
        Sections(i).type = Sectype.UU

        i = 85
        Sections(i).Name = "2UNP140"
        Sections(i).H = 140
        Sections(i).B = 120
        Sections(i).tf = 10
        Sections(i).tw = 7
        Sections(i).k = 21.5
        Sections(i).s = 172685.7143
        Sections(i).W = 210800
        Sections(i).type = Sectype.UU

        i = 86
        Sections(i).Name = "2UNP160"
        Sections(i).H = 160
        Sections(i).B = 130
        Sections(i).tf = 10.5
        Sections(i).tw = 7.5
        Sections(i).k = 22
        Sections(i).s = 231150
        Sections(i).W = 282200
        Sections(i).type = Sectype.UU

        i = 87
        Sections(i).Name = "2UNP180"
        Sections(i).H = 180
        Sections(i).B = 140
        Sections(i).tf = 11
        Sections(i).tw = 8
        Sections(i).k = 23.5
        Sections(i).s = 300666.6667
        Sections(i).W = 367200
        Sections(i).type = Sectype.UU

        i = 88
        Sections(i).Name = "2UNP200"
        Sections(i).H = 200
        Sections(i).B = 150
        Sections(i).tf = 11.5
        Sections(i).tw = 8.5
        Sections(i).k = 24.5
        Sections(i).s = 382200
        Sections(i).W = 467000
        Sections(i).type = Sectype.UU

        i = 89
        Sections(i).Name = "2UNP220"
        Sections(i).H = 220
        Sections(i).B = 160
        Sections(i).tf = 12.5
        Sections(i).tw = 9
        Sections(i).k = 27
        Sections(i).s = 489272.7273
        Sections(i).W = 597600
        Sections(i).type = Sectype.UU

        i = 90
        Sections(i).Name = "2UNP240"
        Sections(i).H = 240
        Sections(i).B = 170
        Sections(i).tf = 13
        Sections(i).tw = 9.5
        Sections(i).k = 27.5
        Sections(i).s = 599500
        Sections(i).W = 732800
        Sections(i).type = Sectype.UU

        i = 91
        Sections(i).Name = "2UNP260"
        Sections(i).H = 260
        Sections(i).B = 180
        Sections(i).tf = 14
        Sections(i).tw = 10
        Sections(i).k = 29.5
        Sections(i).s = 741692.3077
        Sections(i).W = 906200
        Sections(i).type = Sectype.UU

        i = 92
        Sections(i).Name = "2UNP280"
        Sections(i).H = 280
        Sections(i).B = 190
        Sections(i).tf = 15
        Sections(i).tw = 10
        Sections(i).k = 32
        Sections(i).s = 896000
        Sections(i).W = 1089000
        Sections(i).type = Sectype.UU

        i = 93
        Sections(i).Name = "2UNP300"
        Sections(i).H = 300
        Sections(i).B = 200
        Sections(i).tf = 16
        Sections(i).tw = 10
        Sections(i).k = 34
        Sections(i).s = 1069600
        Sections(i).W = 1293800
        Sections(i).type = Sectype.UU

        i = 94
        Sections(i).Name = "2UNP320"
        Sections(i).H = 320
        Sections(i).B = 200
        Sections(i).tf = 17.5
        Sections(i).tw = 14
        Sections(i).k = 36.5
        Sections(i).s = 1358750
        Sections(i).W = 1664200
        Sections(i).type = Sectype.UU

        i = 95
        Sections(i).Name = "2UNP350"
        Sections(i).H = 350
        Sections(i).B = 200
        Sections(i).tf = 16
        Sections(i).tw = 14
        Sections(i).k = 33.5
        Sections(i).s = 1467428.571
        Sections(i).W = 1810800
        Sections(i).type = Sectype.UU

        i = 96
        Sections(i).Name = "2UNP380"
        Sections(i).H = 380
        Sections(i).B = 204
        Sections(i).tf = 16
        Sections(i).tw = 13.5
        Sections(i).k = 33.5
        Sections(i).s = 1658947.368
        Sections(i).W = 2042000
        Sections(i).type = Sectype.UU

        i = 97
        Sections(i).Name = "2UNP400"
        Sections(i).H = 400
        Sections(i).B = 220
        Sections(i).tf = 18
        Sections(i).tw = 14
        Sections(i).k = 37.5
        Sections(i).s = 2035000
        Sections(i).W = 2490000
        Sections(i).type = Sectype.UU

        i = 98
        ' This is the final slot, index 98, which equals SectionNumber - 1, so Section can still
        ' reach it. Its s and W carry the same literals as 2UNP400 at index 97, and its k equals
        ' its tf of 18.
        Sections(i).Name = "Box"
        Sections(i).H = 400
        Sections(i).B = 400
        Sections(i).tf = 18
        Sections(i).tw = 14
        Sections(i).k = 18
        Sections(i).s = 2035000
        Sections(i).W = 2490000
        Sections(i).type = Sectype.Box

    End Sub

    ''' <summary>
    ''' Fills LSections indices 0 to 55 with Name, H, tw and k only. The list is not sorted by H, tw
    ''' or name, and tBBasedAngle depends on this exact order because it returns the first entry
    ''' that qualifies. Slots 56 to 93 are left untouched.
    ''' </summary>
    Public Shared Sub CreateLSectionList()
        Dim i As Integer = 0
        LSections(i).Name = "L20X3"
        LSections(i).H = 20
        LSections(i).tw = 3
        LSections(i).k = 6.5

        i = 1
        LSections(i).Name = "L25X3"
        LSections(i).H = 25
        LSections(i).tw = 3
        LSections(i).k = 6.5

        i = 2
        LSections(i).Name = "L30X3"
        LSections(i).H = 30
        LSections(i).tw = 3
        LSections(i).k = 8.0

        i = 3
        LSections(i).Name = "L25X4"
        LSections(i).H = 25
        LSections(i).tw = 4
        LSections(i).k = 7.5

        i = 4
        LSections(i).Name = "L30X4"
        LSections(i).H = 30
        LSections(i).tw = 4
        LSections(i).k = 9

        i = 5
        LSections(i).Name = "L35X4"
        LSections(i).H = 35
        LSections(i).tw = 4
        LSections(i).k = 10.0

        i = 6
        LSections(i).Name = "L30X5"
        LSections(i).H = 30
        LSections(i).tw = 5
        LSections(i).k = 10.0

        i = 7
        LSections(i).Name = "L40X4"
        LSections(i).H = 40
        LSections(i).tw = 4
        LSections(i).k = 10.0

        i = 8
        LSections(i).Name = "L30X6"
        LSections(i).H = 30
        LSections(i).tw = 6
        LSections(i).k = 11.0

        i = 9
        LSections(i).Name = "L35X5"
        LSections(i).H = 35
        LSections(i).tw = 5
        LSections(i).k = 10.0

        i = 10
        LSections(i).Name = "L45X4"
        LSections(i).H = 45
        LSections(i).tw = 4
        LSections(i).k = 11

        i = 11
        LSections(i).Name = "L40X5"
        LSections(i).H = 40
        LSections(i).tw = 5
        LSections(i).k = 11

        i = 12
        LSections(i).Name = "L35X6"
        LSections(i).H = 35
        LSections(i).tw = 6
        LSections(i).k = 11


        i = 13
        LSections(i).Name = "L50X4"
        LSections(i).H = 50
        LSections(i).tw = 4
        LSections(i).k = 11

        i = 14
        LSections(i).Name = "L45X4.5"
        LSections(i).H = 45
        LSections(i).tw = 4.5
        LSections(i).k = 11.5

        i = 15
        LSections(i).Name = "L45X5"
        LSections(i).H = 45
        LSections(i).tw = 5
        LSections(i).k = 12

        i = 16
        LSections(i).Name = "L50X5"
        LSections(i).H = 50
        LSections(i).tw = 5
        LSections(i).k = 12

        i = 17
        LSections(i).Name = "L50X6"
        LSections(i).H = 50
        LSections(i).tw = 6
        LSections(i).k = 13

        i = 18
        LSections(i).Name = "L60X5"
        LSections(i).H = 60
        LSections(i).tw = 5
        LSections(i).k = 13

        i = 19
        LSections(i).Name = "L50X7"
        LSections(i).H = 50
        LSections(i).tw = 7
        LSections(i).k = 14

        i = 20
        LSections(i).Name = "L60X6"
        LSections(i).H = 60
        LSections(i).tw = 6
        LSections(i).k = 14

        i = 21
        LSections(i).Name = "L70X6"
        LSections(i).H = 70
        LSections(i).tw = 6
        LSections(i).k = 15

        i = 22
        LSections(i).Name = "L65X7"
        LSections(i).H = 65
        LSections(i).tw = 7
        LSections(i).k = 16


        i = 23
        LSections(i).Name = "L75X6"
        LSections(i).H = 75
        LSections(i).tw = 6
        LSections(i).k = 15

        i = 24
        LSections(i).Name = "L60X8"
        LSections(i).H = 60
        LSections(i).tw = 8
        LSections(i).k = 16

        i = 25
        LSections(i).Name = "L80X6"
        LSections(i).H = 80
        LSections(i).tw = 6
        LSections(i).k = 16

        i = 26
        LSections(i).Name = "L70X7"
        LSections(i).H = 70
        LSections(i).tw = 7
        LSections(i).k = 16

        i = 27
        LSections(i).Name = "L75X7"
        LSections(i).H = 75
        LSections(i).tw = 7
        LSections(i).k = 17

        i = 28
        LSections(i).Name = "L100X6"
        LSections(i).H = 100
        LSections(i).tw = 6
        LSections(i).k = 18

        i = 29
        LSections(i).Name = "L90X7"
        LSections(i).H = 90
        LSections(i).tw = 7
        LSections(i).k = 18

        i = 30
        LSections(i).Name = "L80X8"
        LSections(i).H = 80
        LSections(i).tw = 8
        LSections(i).k = 18

        i = 31
        LSections(i).Name = "L110X6"
        LSections(i).H = 110
        LSections(i).tw = 6
        LSections(i).k = 16

        i = 32
        LSections(i).Name = "L90X8"
        LSections(i).H = 90
        LSections(i).tw = 8
        LSections(i).k = 19

        i = 33
        LSections(i).Name = "L80X10"
        LSections(i).H = 80
        LSections(i).tw = 10
        LSections(i).k = 20

        i = 34
        LSections(i).Name = "L100X8"
        LSections(i).H = 100
        LSections(i).tw = 8
        LSections(i).k = 20

        i = 35
        LSections(i).Name = "L90X9"
        LSections(i).H = 90
        LSections(i).tw = 9
        LSections(i).k = 20

        i = 36
        LSections(i).Name = "L90X10"
        LSections(i).H = 90
        LSections(i).tw = 10
        LSections(i).k = 21

        i = 37
        LSections(i).Name = "L110X10"
        LSections(i).H = 110
        LSections(i).tw = 10
        LSections(i).k = 22

        i = 38
        LSections(i).Name = "L100X12"
        LSections(i).H = 100
        LSections(i).tw = 12
        LSections(i).k = 24

        i = 39
        LSections(i).Name = "L120X10"
        LSections(i).H = 120
        LSections(i).tw = 10
        LSections(i).k = 23

        i = 40
        ' This slot repeats the name and values of index 39. LSection therefore always returns
        ' index 39 for this name, and tBBasedAngle also reaches index 39 first, since both slots
        ' have the same H and tw.
        LSections(i).Name = "L120X10"
        LSections(i).H = 120
        LSections(i).tw = 10
        LSections(i).k = 23


        i = 41
        LSections(i).Name = "L110X12"
        LSections(i).H = 110
        LSections(i).tw = 12
        LSections(i).k = 25

        i = 42
        LSections(i).Name = "L120X11"
        LSections(i).H = 120
        LSections(i).tw = 11
        LSections(i).k = 24

        i = 43
        LSections(i).Name = "L100X14"
        LSections(i).H = 100
        LSections(i).tw = 14
        LSections(i).k = 26

        i = 44
        LSections(i).Name = "L120X12"
        LSections(i).H = 120
        LSections(i).tw = 12
        LSections(i).k = 25

        i = 45
        LSections(i).Name = "L120X13"
        LSections(i).H = 120
        LSections(i).tw = 13
        LSections(i).k = 26

        i = 46
        LSections(i).Name = "L120X15"
        LSections(i).H = 120
        LSections(i).tw = 15
        LSections(i).k = 28

        i = 47
        LSections(i).Name = "L150X12"
        LSections(i).H = 150
        LSections(i).tw = 12
        LSections(i).k = 28

        i = 48
        LSections(i).Name = "L150X15"
        LSections(i).H = 150
        LSections(i).tw = 15
        LSections(i).k = 31

        i = 49
        LSections(i).Name = "L150X18"
        LSections(i).H = 150
        LSections(i).tw = 18
        LSections(i).k = 34

        i = 50
        LSections(i).Name = "L200X16"
        LSections(i).H = 200
        LSections(i).tw = 16
        LSections(i).k = 34

        i = 51
        LSections(i).Name = "L180X18"
        LSections(i).H = 180
        LSections(i).tw = 18
        LSections(i).k = 36

        i = 52
        LSections(i).Name = "L180X20"
        LSections(i).H = 180
        LSections(i).tw = 20
        LSections(i).k = 38

        i = 53
        LSections(i).Name = "L200X18"
        LSections(i).H = 200
        LSections(i).tw = 18
        LSections(i).k = 36

        i = 54
        LSections(i).Name = "L200X20"
        LSections(i).H = 200
        LSections(i).tw = 20
        LSections(i).k = 38

        i = 55
        ' As the entry at LNumber - 1, L200X24 is what tBBasedAngle returns when no entry meets
        ' both bounds. Appending entries after it, and raising LNumber, changes that fallback.
        LSections(i).Name = "L200X24"
        LSections(i).H = 200
        LSections(i).tw = 24
        LSections(i).k = 42
    End Sub

    ''' <summary>
    ''' Checks a size D against a lower and an upper limit derived from two thicknesses, and returns
    ''' both limits through D_min and D_max. The lower limit depends only on the thicker value and
    ''' the upper limit only on the thinner one. The result is True only when the range is
    ''' non-empty, D_max is not negative and D lies inside [D_min, D_max].
    ''' </summary>
    Public Shared Function WeldLimit(ByVal t1 As Double, ByVal t2 As Double, ByVal D As Double _
                                     , ByRef D_min As Double, ByRef D_max As Double _
                                     , Optional ByVal IsLap As Boolean = True) As Boolean
        Dim t_p, t_c As Double
        ' When t1 equals t2, t1 becomes t_p, so equal inputs go through the same code as unequal
        ' ones. The order of the arguments never changes the result.
        If t1 >= t2 Then
            t_p = t1
            t_c = t2
        Else
            t_p = t2
            t_c = t1
        End If

        ' With IsLap True, a thinner value above 7 loses 2: t_c = 10 gives D_max = 8, while t_c =
        ' 6 gives D_max = 6. With IsLap False, D_max is always t_c itself. IsLap defaults to True
        ' when the caller omits it.
        If IsLap = True Then
            If t_c <= 7 Then
                D_max = t_c
            Else
                D_max = t_c - 2
            End If
        Else
            D_max = t_c
        End If
        ' D_min comes from bands on the thicker value: up to 7 gives 3, over 7 up to 12 gives 5,
        ' over 12 up to 20 gives 6, and over 20 gives 8. Each band's upper edge is inclusive, so
        ' t_p = 12 gives 5 and t_p = 12.1 gives 6.
        If t_p <= 7 Then
            D_min = 3
        ElseIf t_p > 7 And t_p <= 12 Then
            D_min = 5
        ElseIf t_p > 12 And t_p <= 20 Then
            D_min = 6
        ElseIf t_p > 20 Then
            D_min = 8
        End If

        ' Example: t1 = 10, t2 = 15, lap. Then t_p = 15 and t_c = 10, so D_min = 6 and D_max = 8;
        ' D = 7 returns True and D = 9 returns False. With t1 = 25 and t2 = 5, D_min = 8 exceeds
        ' D_max = 5, and every D returns False. D_min and D_max are written in all these cases.
        If D_min > D_max Or D_max < 0 Or D > D_max Or D < D_min Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Treats a rectangle B wide and H high as four weld lines of unit width. The vertical sides at
    ''' x = -B/2 and +B/2 are shortened by e1 and e2, and the horizontal sides at y = -H/2 and +H/2
    ''' by e3 and e4. The function returns the total length, the centroid offset from the rectangle
    ''' centre, the two second moments about that centroid and their sum. The lines are treated as
    ''' thin, so only each line's own length enters the result.
    ''' </summary>
    Public Shared Function BoxWeldProp(ByVal B As Double, ByVal H As Double, ByVal e1 As Double, ByVal e2 As Double,
                                       ByVal e3 As Double, ByVal e4 As Double, ByRef Xbar As Double, ByRef Ybar As Double,
                                       ByRef Aw As Double, ByRef Ix As Double, ByRef Iy As Double, ByRef J As Double) As Boolean
        ' Total length is the perimeter minus the four deductions. Example: B = 200, H = 300 and
        ' no deductions give Aw = 1000. Aw is written before the check, so it holds this value
        ' even when the function returns False.
        Aw = 2 * (B + H) - (e1 + e2 + e3 + e4)
        If Aw > 0 Then
            ' This reduces to (e1 - e2) * B / (2 * Aw): the first moment of the two vertical lines
            ' about the centre, divided by Aw. Example: B = 200, H = 300, e1 = 100 and the others
            ' 0 give Aw = 900 and Xbar = 100 * 200 / 1800 ≈ 11.1. The shift is toward the +B/2
            ' side, because the line at -B/2 is the shorter one.
            Dim Xbar_w As Double = ((e1 - H + (H - e2)) * (B / (2 * Aw)))
            ' This is the same construction for the horizontal lines: (e3 - e4) * H / (2 * Aw). A
            ' positive Ybar means the line at y = -H/2 is the shorter one and the centroid moves
            ' toward +H/2.
            Dim Ybar_w As Double = ((e3 - B + (B - e4)) * (H / (2 * Aw)))

            ' The vertical lines add their own L^3/12 terms plus a parallel-axis term. That term
            ' uses Ybar because their midpoints lie on y = 0. The horizontal lines add only length
            ' times distance squared, with distances H/2 + Ybar and H/2 - Ybar. Example: B = 200,
            ' H = 300, no deductions: 2 * 2250000 + 2 * 200 * 150^2 = 13500000.
            Dim Ix_w As Double = ((H - e1) ^ 3 + (H - e2) ^ 3) / 12 + (H - e1 + (H - e2)) * (Ybar_w ^ 2) _
                                   + (B - e3) * ((H / 2 + Ybar_w) ^ 2) + (B - e4) * ((H / 2 - Ybar_w) ^ 2)
            ' This mirrors Ix with the axes swapped. For B = 200 and H = 300 with no deductions it
            ' gives 2 * 200^3/12 + 2 * 300 * 100^2 ≈ 7333333.3.
            Dim Iy_w As Double = ((B - e3) ^ 3 + (B - e4) ^ 3) / 12 + (B - e3 + (B - e4)) * (Xbar_w ^ 2) _
                                   + (H - e1) * ((B / 2 + Xbar_w) ^ 2) + (H - e2) * ((B / 2 - Xbar_w) ^ 2)

            Ix = Ix_w
            Iy = Iy_w
            Xbar = Xbar_w
            ' J is taken as Ix + Iy about the same centroid. For the 200 by 300 example that is
            ' about 20833333.3.
            J = Ix_w + Iy_w
            Ybar = Ybar_w
            Return True
        Else
            ' Reached when the deductions use up the whole perimeter. Xbar, Ybar, Ix, Iy and J
            ' keep the values the caller passed in; only Aw has been overwritten.
            Return False
        End If
    End Function

    ''' <summary>
    ''' Models unit-width weld lines measured from a base line at y = 0. There are 2N vertical lines
    ''' of length L2 from y = 0 up to L2, and a line of total length N*t2 at y = 0. A line of length
    ''' L1 - N*t2 sits at y = L2. Two vertical lines of length t1 rise from L2 to L2 + t1, and a
    ''' line of length L1 - e sits at y = L2 + t1. The function returns the total length, the
    ''' centroid height and the second moment about the centroid.
    ''' </summary>
    Public Shared Function STFWeldProp(ByVal L1 As Double, ByVal L2 As Double, ByVal t1 As Double, ByVal t2 As Double,
                              ByVal e As Double, ByVal N As Double, ByRef Aw As Double, ByRef Ybar As Double,
                              ByRef Ix As Double) As Boolean
        ' This guard requires L1 to exceed (N + 2) * t2. For positive t2 that leaves the line at y
        ' = L2, of length L1 - N*t2, longer than 2 * t2. When the check fails, Aw, Ybar and Ix
        ' keep the caller's values.
        If (N + 2) * t2 < L1 Then
            ' This is the sum of all line lengths. The N*t2 taken from the line at y = L2 is
            ' balanced by the N*t2 line at y = 0, so t2 drops out. Example: L1 = 200, L2 = 100, t1
            ' = 10, t2 = 10, e = 0 and N = 2 give Aw = 2 * (200 + 200 + 10) = 820.
            Aw = 2 * (N * L2 + L1 + t1) - e
            ' The numerator is the first moment of each line about y = 0. The line at y = 0 adds
            ' nothing, and the two t1 lines add 2 * t1 * (L2 + t1/2) = t1^2 + 2*t1*L2. For the
            ' same example the terms are 20000 + 18000 + 100 + 2000 + 22000 = 62100, so Ybar =
            ' 62100 / 820 ≈ 75.7.
            Ybar = ((N * L2 ^ 2 + (L1 - (N * t2)) * L2 + t1 ^ 2 + 2 * t1 * L2 + (L1 - e) * (L2 + t1)) / Aw)
            ' N * L2^3 / 6 is 2N lines each contributing L2^3/12, and t1^3/6 is the pair of t1
            ' lines. Each remaining term is a line length times its squared distance from Ybar, at
            ' heights L2/2, 0, L2, L2 + t1/2 and L2 + t1. The horizontal lines add no term of
            ' their own.
            Ix = N * L2 ^ 3 / 6 + 2 * N * L2 * ((L2 / 2 - Ybar) ^ 2) + N * t2 * Ybar ^ 2 + (L1 - N * t2) * (L2 - Ybar) ^ 2 _
                                   + t1 ^ 3 / 6 + 2 * t1 * ((t1 / 2 + L2 - Ybar) ^ 2) + (L1 - e) * (L2 + t1 - Ybar) ^ 2
            Return True
        Else
            ' Nothing is written on this path, so a caller that reads Aw, Ybar or Ix after a False
            ' result sees its own earlier values.
            Return False
        End If
    End Function

    Public Function Life(ByVal Time As Double) As Boolean
        Dim State As Object = Nothing
        Return State.Equals(0)
    End Function

#End Region

End Class
End Namespace
