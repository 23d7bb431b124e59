' Writes fixed DXF drawings to a temporary file and opens dialogs that show stress ratios, error
' lists, reports and help documents for the form's Connection object. Each DoDXF method copies one
' embedded text resource into the file at TempDXFPath and replaces whatever was there, so the
' method that ran last decides which drawing a later reader finds. The status-label click handlers
' read ratio properties from the web, flange or seismic connector of Connection and scale most of
' them to percentages. They pass parallel value and label arrays to a modal frmRatio. The material
' input controls call SetConnection first and rerun Connection.DoDesign only when AffterSetConn is
' True.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Namespace ConnectionDesign
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Variables"
#End Region

#Region "Methods"

#Region "DXF Methods"
    ''' <summary>
    ''' Covers the drawings whose resource names end in _1X. The StreamWriter(path) constructor
    ''' creates the file or truncates an existing one and writes UTF-8, so the resource text never
    ''' lands after an older drawing.
    ''' </summary>
    Private Sub DoDXF_2_1()
        ' Using disposes the writer at End Using, which flushes and closes the file, so a caller
        ' reading TempDXFPath after this returns sees the complete text. A Nothing or empty
        ' TempDXFPath, or a locked file, makes the constructor throw and nothing is written.
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            ' WriteLine adds a line terminator after the resource text, so the file ends with one
            ' more line break than the resource itself.
            SW.WriteLine(My.Resources._2_1X)
        End Using
    End Sub
    Private Sub DoDXF_6_1()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._6_1X)
        End Using
    End Sub
    Private Sub DoDXF_7_1()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._7_1X)
        End Using
    End Sub
    Private Sub DoDXF_8_1()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._8_1X)
        End Using
    End Sub
    Private Sub DoDXF_9_1()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._9_1X)
        End Using
    End Sub
    Private Sub DoDXF_10_1()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._10_1X)
        End Using
    End Sub
    Private Sub DoDXF_11_1()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._11_1X)
        End Using
    End Sub
    Private Sub DoDXF_12_1()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._12_1X)
        End Using
    End Sub
    Private Sub DoDXF_13_1()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._13_1X)
        End Using
    End Sub
    Private Sub DoDXF_17_1()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._17_1X)
        End Using
    End Sub
    Private Sub DoDXF_18_1()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._18_1X)
        End Using
    End Sub
    Private Sub DoDXF_19_1()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._19_1X)
        End Using
    End Sub
    Private Sub DoDXF_20_1()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._20_1X)
        End Using
    End Sub
    Private Sub DoDXF_21_1()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._21_1X)
        End Using
    End Sub
    Private Sub DoDXF_22_1()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._22_1X)
        End Using
    End Sub
#End Region

    ''' <summary>
    ''' The methods from here read resources named with _SX instead of _1X. Several numbers, such as
    ''' 2 and 6, exist in the _1, _S and _1_S forms, so the caller picks the drawing by choosing the
    ''' method, since no argument selects it.
    ''' </summary>
    Private Sub DoDXF_1_S()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._1_SX)
        End Using
    End Sub
    Private Sub DoDXF_1_1_S()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._1_1_SX)
        End Using
    End Sub
    Private Sub DoDXF_2_S()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._2_SX)
        End Using
    End Sub
    Private Sub DoDXF_2_1_S()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._2_1_SX)
        End Using
    End Sub

    Private Sub DoDXF_3_S()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._3_SX)
        End Using
    End Sub
    Private Sub DoDXF_4_S()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._4_SX)
        End Using
    End Sub
    Private Sub DoDXF_5_S()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._5_SX)
        End Using
    End Sub
    Private Sub DoDXF_6_S()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._6_SX)
        End Using
    End Sub
    Private Sub DoDXF_6_1_S()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._6_1_SX)
        End Using
    End Sub
    Private Sub DoDXF_7_S()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._7_SX)
        End Using
    End Sub
    Private Sub DoDXF_7_1_S()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._7_1_SX)
        End Using
    End Sub
    Private Sub DoDXF_8_S()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._8_SX)
        End Using
    End Sub
    Private Sub DoDXF_8_1_S()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._8_1_SX)
        End Using
    End Sub
    Private Sub DoDXF_9_S()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._9_SX)
        End Using
    End Sub
    Private Sub DoDXF_9_1_S()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._9_1_SX)
        End Using
    End Sub
    Private Sub DoDXF_10_S()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._10_SX)
        End Using
    End Sub
    Private Sub DoDXF_10_1_S()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._10_1_SX)
        End Using
    End Sub
    Private Sub DoDXF_11_S()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._11_SX)
        End Using
    End Sub
    Private Sub DoDXF_11_1_S()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._11_1_SX)
        End Using
    End Sub
    Private Sub DoDXF_12_S()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._12_SX)
        End Using
    End Sub
    Private Sub DoDXF_12_1_S()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._12_1_SX)
        End Using
    End Sub
    Private Sub DoDXF_13_S()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._13_SX)
        End Using
    End Sub
    Private Sub DoDXF_13_1_S()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._13_1_SX)
        End Using
    End Sub
    Private Sub DoDXF_14_S()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._14_SX)
        End Using
    End Sub
    Private Sub DoDXF_15_S()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._15_SX)
        End Using
    End Sub
    Private Sub DoDXF_16_S()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._16_SX)
        End Using
    End Sub
    Private Sub DoDXF_17_S()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._17_SX)
        End Using
    End Sub
    Private Sub DoDXF_17_1_S()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._17_1_SX)
        End Using
    End Sub
    Private Sub DoDXF_18_S()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._18_SX)
        End Using
    End Sub
    Private Sub DoDXF_18_1_S()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._18_1_SX)
        End Using
    End Sub
    Private Sub DoDXF_19_S()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._19_SX)
        End Using
    End Sub
    Private Sub DoDXF_19_1_S()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._19_1_SX)
        End Using
    End Sub
    Private Sub DoDXF_20_S()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._20_SX)
        End Using
    End Sub
    Private Sub DoDXF_20_1_S()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._20_1_SX)
        End Using
    End Sub
    Private Sub DoDXF_21_S()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._21_SX)
        End Using
    End Sub
    Private Sub DoDXF_21_1_S()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._21_1_SX)
        End Using
    End Sub
    Private Sub DoDXF_22_S()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._22_SX)
        End Using
    End Sub
    ''' <summary>
    ''' Last of the _S group. Like every DoDXF method it takes no input and overwrites TempDXFPath,
    ''' so calling two of them in a row leaves only the second drawing on disk.
    ''' </summary>
    Private Sub DoDXF_22_1_S()
        Using SW As System.IO.StreamWriter = New System.IO.StreamWriter(TempDXFPath)
            SW.WriteLine(My.Resources._22_1_SX)
        End Using
    End Sub



#End Region

#Region "Eventhandlers"
#Region "WebConnector"
    ''' <summary>
    ''' Builds the web connection ratios. The first three are multiplied by 100, so a Ratio1_A of
    ''' 0.85 goes in as 85, while RatioAvgPercent is passed unscaled. Names(i) labels vals(i), so
    ''' both arrays must keep the same length and order.
    ''' </summary>
    Private Sub ToolStripStatusLabel1_Click( _
    ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles ToolStripStatusLabel1.Click
        Dim vals(3) As Double
        vals(0) = Connection.WConnector.Ratio1_A * 100
        vals(1) = Connection.WConnector.Ratio2_A * 100
        vals(2) = Connection.WConnector.Ratio3_B * 100
        vals(3) = Connection.WConnector.RatioAvgPercent

        Dim Names(3) As String
        Names(0) = "تنش برشی ورق"
        Names(1) = "A تنش در جوش"
        Names(2) = "B تنش در جوش"
        Names(3) = "میانگین تنش ها"

        Dim Lbl As String = "نسبت تنش در اتصال جان"
        ' The Doubles were copied into vals above, so the window shows a snapshot and does not
        ' follow a later redesign. ShowDialog blocks the main form until the ratio window closes.
        Dim Fig As New frmRatio(3, vals, Names, Lbl)

        Fig.ShowDialog()
    End Sub

    ''' <summary>
    ''' The radio buttons are tested in order. Any state with rdoIsFstf unchecked shows the _Ang
    ''' ratios, and the _Vert and _Tri checks run only when rdoIsFstf is checked. If rdoIsFstf is
    ''' checked and neither of the other two is, no window opens.
    ''' </summary>
    Private Sub ToolStripStatusLabel2_Click( _
    ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles ToolStripStatusLabel2.Click
        If rdoIsFstf.Checked = False Then
            ' Two _Ang ratios are scaled by 100 and RatioAVGPercent_Ang is passed as is, which
            ' gives three entries at indexes 0 to 2.
            Dim vals(2) As Double
            vals(0) = Connection.FConnector.Ratio1_Ang * 100
            vals(1) = Connection.FConnector.Ratio2_Ang * 100
            vals(2) = Connection.FConnector.RatioAVGPercent_Ang

            Dim Names(2) As String
            Names(0) = "نسبت تنش مقطع بحرانی خمش"
            Names(1) = "C نسبت تنش در جوش"
            Names(2) = "میانگین تنش ها"

            Dim Lbl As String = "نسبت تنش در اتصال بال"
            ' Lbl is the same text in all three flange branches, so only the values and names tell
            ' the branches apart in the window.
            Dim Fig As New frmRatio(2, vals, Names, Lbl)

            Fig.ShowDialog()

        ElseIf rdoIvertSTF.Checked = True Then
            ' Six _Vert ratios, each times 100, plus the unscaled average make seven entries at
            ' indexes 0 to 6. Names below has the same length, so each label matches its value.
            Dim vals(6) As Double
            vals(0) = Connection.FConnector.Ratio1_Vert * 100
            vals(1) = Connection.FConnector.Ratio2_Vert * 100
            vals(2) = Connection.FConnector.Ratio3_vert * 100
            vals(3) = Connection.FConnector.Ratio4_vert * 100
            vals(4) = Connection.FConnector.Ratio5_vert * 100
            vals(5) = Connection.FConnector.Ratio6_Vert * 100
            vals(6) = Connection.FConnector.RatioAVGPercent_vert

            Dim Names(6) As String
            Names(0) = "لهیدگی یک"
            Names(1) = "لهیدگی دو"
            Names(2) = "کمانش"
            Names(3) = "برش ورق"
            Names(4) = "تنش جوش"
            Names(5) = "برش ورق/جوش"
            Names(6) = "میانگین"

            Dim Lbl As String = "نسبت تنش در اتصال بال"
            Dim Fig As New frmRatio(2, vals, Names, Lbl)

            Fig.ShowDialog()

        ElseIf rdoIsTriSTF.Checked = True Then
            ' Uses the same scheme for the _Tri properties: three scaled ratios and an unscaled
            ' average at index 3.
            Dim vals(3) As Double
            vals(0) = Connection.FConnector.Ratio1_Tri * 100
            vals(1) = Connection.FConnector.Ratio2_Tri * 100
            vals(2) = Connection.FConnector.Ratio3_Tri * 100
            vals(3) = Connection.FConnector.RatioAVGPercent_Tri

            Dim Names(3) As String
            Names(0) = "کمانش"
            Names(1) = "لهیدگی"
            Names(2) = "جوش"
            Names(3) = "میانگین"

            Dim Lbl As String = "نسبت تنش در اتصال بال"
            Dim Fig As New frmRatio(2, vals, Names, Lbl)

            Fig.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' The _EndPl ratios of SeismicConnector are handled the same way: three are scaled by 100 and
    ''' the average is passed unscaled at index 3. VB name lookup ignores case, so the capital A in
    ''' RAtioAVGPercent_EndPl resolves like any other spelling.
    ''' </summary>
    Private Sub ToolStripStatusLabel3_Click( _
    ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles ToolStripStatusLabel3.Click
        Dim vals(3) As Double
        vals(0) = Connection.SeismicConnector.Ratio1_EndPl * 100
        vals(1) = Connection.SeismicConnector.Ratio2_EndPl * 100
        vals(2) = Connection.SeismicConnector.Ratio3_EndPl * 100
        vals(3) = Connection.SeismicConnector.RAtioAVGPercent_EndPl

        Dim Names(3) As String
        Names(0) = "تنش کششی ورق"
        Names(1) = "D تنش جوش"
        Names(2) = "E تنش جوش"
        Names(3) = "میانگین تنش ها"

        Dim Lbl As String = "نسبت تنش در ورق های انتهائی"
        Dim Fig As New frmRatio(3, vals, Names, Lbl)

        Fig.ShowDialog()
    End Sub

    ''' <summary>
    ''' The _St ratios of SeismicConnector use the same four-entry layout, with the unscaled average
    ''' at index 3.
    ''' </summary>
    Private Sub ToolStripStatusLabel4_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles ToolStripStatusLabel4.Click
        Dim vals(3) As Double
        vals(0) = Connection.SeismicConnector.Ratio1_St * 100
        vals(1) = Connection.SeismicConnector.Ratio2_St * 100
        vals(2) = Connection.SeismicConnector.Ratio3_St * 100
        vals(3) = Connection.SeismicConnector.RatioAVGPercent_St

        Dim Names(3) As String
        Names(0) = "کمانش"
        Names(1) = "تنش ورق"
        Names(2) = "F تنش جوش"
        Names(3) = "میانگین"

        Dim Lbl As String = "نسبت تنش در ورق های پیوستگی"
        Dim Fig As New frmRatio(3, vals, Names, Lbl)

        Fig.ShowDialog()
    End Sub

    ''' <summary>
    ''' rdoIsDiagDoubler decides whether Ratio3_Panel is included. When it is checked, there are
    ''' four entries with Ratio3_Panel at index 2. Otherwise there are three entries and the average
    ''' moves to index 2. Both arrays shrink together, so every label still lines up with its value.
    ''' </summary>
    Private Sub ToolStripStatusLabel5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripStatusLabel5.Click
        If rdoIsDiagDoubler.Checked Then
            Dim vals(3) As Double
            vals(0) = Connection.SeismicConnector.Ratio1_Panel * 100
            vals(1) = Connection.SeismicConnector.Ratio2_Panel * 100
            vals(2) = Connection.SeismicConnector.Ratio3_Panel * 100
            vals(3) = Connection.SeismicConnector.RatioAvgPercent_Panel


            Dim Names(3) As String
            Names(0) = "تنش ورق"
            Names(1) = "G تنش جوش"
            Names(2) = "کمانش"
            Names(3) = "میانگین"

            Dim Lbl As String = "نسبت تنش در ورق های مضاعف"
            Dim Fig As New frmRatio(3, vals, Names, Lbl)

            Fig.ShowDialog()

        Else

            Dim vals(2) As Double
            vals(0) = Connection.SeismicConnector.Ratio1_Panel * 100
            vals(1) = Connection.SeismicConnector.Ratio2_Panel * 100
            vals(2) = Connection.SeismicConnector.RatioAvgPercent_Panel

            Dim Names(2) As String
            Names(0) = "تنش ورق"
            Names(1) = "G تنش جوش"
            Names(2) = "میانگین"


            Dim Lbl As String = "نسبت تنش در ورق های مضاعف"
            Dim Fig As New frmRatio(3, vals, Names, Lbl)

            Fig.ShowDialog()

        End If

    End Sub

#End Region

    ''' <summary>
    ''' Opens the error list built from Connection's ErrListBool, strErrList and DesignMode. The
    ''' menu handler further down builds the same dialog with the same arguments.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles Button5.Click
        Dim ErrList As New frmErrList(Connection.ErrListBool, Connection.strErrList, Connection.DesignMode)
        ErrList.ShowDialog()
    End Sub

    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

    End Sub

    ''' <summary>
    ''' Process.Start with a bare file name resolves it against the current working directory and
    ''' opens it through the file association. If the PDF is not in that directory, Start throws and
    ''' this handler does not catch it.
    ''' </summary>
    Private Sub یادداشتهایفنیToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles یادداشتهایفنیToolStripMenuItem1.Click
        System.Diagnostics.Process.Start("documentation.pdf")
    End Sub

    ''' <summary>
    ''' The same working-directory lookup applies to Help.pdf.
    ''' </summary>
    Private Sub راهنماینرمافزارToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles راهنماینرمافزارToolStripMenuItem1.Click
        System.Diagnostics.Process.Start("Help.pdf")
    End Sub

    ''' <summary>
    ''' Show, unlike the ShowDialog calls elsewhere here, returns at once and leaves the main form
    ''' usable while About is open.
    ''' </summary>
    Private Sub دربارهنرمافزارToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles دربارهنرمافزارToolStripMenuItem1.Click
        About.Show()
    End Sub

    ''' <summary>
    ''' Passing a web address to Process.Start hands it to the shell, which opens it in the default
    ''' browser.
    ''' </summary>
    Private Sub وبسایتنرمافزارToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles وبسایتنرمافزارToolStripMenuItem.Click
        System.Diagnostics.Process.Start("http://www.steel-joints.example")
    End Sub

    ''' <summary>
    ''' Each keystroke in txtFy fires this, so SetConnection runs on every partial value. DoDesign
    ''' follows only if AffterSetConn is True after that call.
    ''' </summary>
    Private Sub txtFy_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles txtFy.TextChanged
        SetConnection()
        If AffterSetConn Then Connection.DoDesign()
    End Sub

    ''' <summary>
    ''' Same two-step update for txtFe. SetConnection must run first so that DoDesign works on the
    ''' new value.
    ''' </summary>
    Private Sub txtFe_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles txtFe.TextChanged
        SetConnection()
        If AffterSetConn Then Connection.DoDesign()

    End Sub

    ''' <summary>
    ''' The cmbphi selection follows the same order, so the chosen item reaches Connection before
    ''' any redesign.
    ''' </summary>
    Private Sub cmbphi_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbphi.SelectedIndexChanged
        SetConnection()
        If AffterSetConn Then Connection.DoDesign()
    End Sub

    ''' <summary>
    ''' Builds the same error dialog as Button5_Click from the same three Connection members.
    ''' </summary>
    Private Sub تحلیلخطاهاToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تحلیلخطاهاToolStripMenuItem.Click
        Dim ErrList As New frmErrList(Connection.ErrListBool, Connection.strErrList, Connection.DesignMode)
        ErrList.ShowDialog()
    End Sub

    ''' <summary>
    ''' ProgressBar1 stays visible while clsDesignResults and frmReportView are built and while the
    ''' report is open. It is hidden only after the dialog closes.
    ''' </summary>
    Private Sub نمایشگزارشToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles نمایشگزارشToolStripMenuItem.Click
        ProgressBar1.Show()
        Dim Results As New clsDesignResults(Me.Connection)
        Dim RepView As New frmReportView(Results)
        RepView.ShowDialog()
        ' A form shown with ShowDialog is hidden, not disposed, when the user closes it, so this
        ' Dispose call releases the report window and its resources.
        RepView.Dispose()
        ProgressBar1.Hide()
    End Sub

#End Region
End Class
End Namespace
