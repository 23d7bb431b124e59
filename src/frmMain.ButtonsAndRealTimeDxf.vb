' Handlers on the main form open result dialogs, help documents and the about window, and export a
' DXF drawing. The two DXF methods, Button4_Click and RealTimeDXF, follow the same steps. Each
' builds a new RES from Connection and an empty linesDXF, runs the first drawing routine whose
' Bool flag is True, calls PrepareDXF, and then writes every line of linesDXF to a file.
' Button4_Click asks the user for the file name. RealTimeDXF writes straight to TempDXFPath_1. The
' drawing routine and PrepareDXF both rely on RES and linesDXF being set first, so that order has
' to stay.
Namespace ConnectionDesign
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a percentage array and headings for the panel stress ratio window. The two arrays
    ''' pair up by index, so entry i of dblResult is shown under strHeadings(i).
    ''' </summary>
    Private Sub lnkDoublerRatioAvg_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkDoublerRatioAvg.LinkClicked

        ' The checked branch has four values and the other branch has three. The extra value,
        ' Ratio3_Panel, comes third, and the average is always the last entry.
        If rdoIsDiagDoubler.Checked = True Then


            Dim dblResult(3) As Double
            ' The individual ratios are multiplied by 100 to turn a fraction into a percent, so
            ' 0.85 becomes 85. RatioAvgPercent_Panel is used as it stands.
            dblResult(0) = Connection.SeismicConnector.Ratio1_Panel * 100.0R
            dblResult(1) = Connection.SeismicConnector.Ratio2_Panel * 100.0R
            dblResult(2) = Connection.SeismicConnector.Ratio3_Panel * 100.0R
            dblResult(3) = Connection.SeismicConnector.RatioAvgPercent_Panel


            Dim strHeadings() As String = {"تنش ورق", "G تنش جوش", "کمانش", "میانگین"}

            Dim strMainHeading As String = "نسبت تنش در ورق های مضاعف"

            ' ShowDialog is modal, so the handler waits here until the ratio window is closed.
            Dim frmRatio As New frmRatio(3, dblResult, strHeadings, strMainHeading)
            frmRatio.ShowDialog()


        Else

            ' Three entries (indices 0 to 2) go with the three headings below. The third ratio is
            ' left out.
            Dim dblResult(2) As Double
            dblResult(0) = Connection.SeismicConnector.Ratio1_Panel * 100.0R
            dblResult(1) = Connection.SeismicConnector.Ratio2_Panel * 100.0R
            dblResult(2) = Connection.SeismicConnector.RatioAvgPercent_Panel


            Dim strHeadings() As String = {"تنش ورق", "G تنش جوش", "میانگین"}

            Dim strMainHeading As String = "نسبت تنش در ورق های مضاعف"

            Dim frmRatio As New frmRatio(3, dblResult, strHeadings, strMainHeading)
            frmRatio.ShowDialog()

        End If
        

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Gives the error window the error flags, the message list and the design mode held on
        ' Connection, and waits until the window closes.
        Dim frmError As New frmErrList(Connection.ErrListBool, Connection.strErrList, Connection.DesignMode)
        frmError.ShowDialog()

    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs)

        ' A new results object is built from Connection on each click, so the report shows the
        ' connection's state at that moment.
        Dim res As New clsDesignResults(Connection)

        Dim frmRep As New frmReportView(res)
        frmRep.ShowDialog()

    End Sub

    Private Sub LinkLabel1_LinkClicked_1(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)

    End Sub

    Private Sub یادداشتهایفنیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles یادداشتهایفنیToolStripMenuItem.Click
        ' Process.Start opens the file with the application the system links to PDF files. The
        ' name is relative, so it is looked up against the current working directory. Nothing here
        ' catches the exception raised when the file cannot be found.
        Process.Start("documentation.pdf")
    End Sub

    Private Sub راهنماینرمافزارToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles راهنماینرمافزارToolStripMenuItem.Click
        Process.Start("Help.pdf")
    End Sub

    Private Sub دربارهنرمافزارToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles دربارهنرمافزارToolStripMenuItem.Click
        ' Show is modeless, so the handler returns at once and the about window stays open
        ' alongside the main form.
        About.Show()
    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The progress bar stays visible while the results and report are built and while the
        ' report window is open.
        ProgressBar1.Show()
        Dim res As New clsDesignResults(Connection)

        Dim frmRep As New frmReportView(res)
        frmRep.ShowDialog()
        ' ShowDialog does not dispose a form when it closes, so the report form is disposed here.
        ' The progress bar is hidden only after that.
        frmRep.Dispose()
        ProgressBar1.Hide()
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        ' Both fields are replaced before drawing, so lines from an earlier export are never
        ' carried into this file.
        RES = New clsDesignResults(Connection)
        linesDXF = New Generic.List(Of String)
        ' Select Case True runs only the first case whose flag is True, checking Bool(0) through
        ' Bool(75) in order. For example, if Bool(3) and Bool(40) are both True, only DoDXF_4
        ' runs. If no flag is True, no drawing routine runs and the export goes on anyway.
        Select Case True
            Case Bool(0)
                DoDXF_1()
            Case Bool(1)
                DoDXF_2()
            Case Bool(2)
                DoDXF_3()
            Case Bool(3)
                DoDXF_4()
            Case Bool(4)
                DoDXF_5()
            Case Bool(5)
                DoDXF_6()
            Case Bool(6)
                DoDXF_7()
            Case Bool(7)
                DoDXF_8()
            Case Bool(8)
                DoDXF_9()
            Case Bool(9)
                DoDXF_10()
            Case Bool(10)
                DoDXF_11()
            Case Bool(11)
                DoDXF_12()
            Case Bool(12)
                DoDXF_13()
            Case Bool(13)
                DoDXF_14()
            Case Bool(14)
                DoDXF_15()
            Case Bool(15)
                DoDXF_16()
            Case Bool(16)
                DoDXF_17()
            Case Bool(17)
                DoDXF_18()
            Case Bool(18)
                DoDXF_19()
            Case Bool(19)
                DoDXF_20()
            Case Bool(20)
                DoDXF_21()
            Case Bool(21)
                DoDXF_22()

            ' Indices 22 to 37 call the routines with the _1 suffix. These cover only some of the
            ' numbers from 1 to 22, so index and routine number are not a fixed offset apart.
            Case Bool(22)
                DoDXF_1_1()
            Case Bool(23)
                DoDXF_2_1()
            Case Bool(24)
                DoDXF_6_1()
            Case Bool(25)
                DoDXF_7_1()
            Case Bool(26)
                DoDXF_8_1()
            Case Bool(27)
                DoDXF_9_1()
            Case Bool(28)
                DoDXF_10_1()
            Case Bool(29)
                DoDXF_11_1()
            Case Bool(30)
                DoDXF_12_1()
            Case Bool(31)
                DoDXF_13_1()
            Case Bool(32)
                DoDXF_17_1()
            Case Bool(33)
                DoDXF_18_1()
            Case Bool(34)
                DoDXF_19_1()
            Case Bool(35)
                DoDXF_20_1()
            Case Bool(36)
                DoDXF_21_1()
            Case Bool(37)
                DoDXF_22_1()

            ' Indices 38 to 75 call the routines with the _S suffix, with each _S routine directly
            ' followed by its _1_S partner where one exists.
            Case Bool(38)
                DoDXF_1_S()
            Case Bool(39)
                DoDXF_1_1_S()
            Case Bool(40)
                DoDXF_2_S()
            Case Bool(41)
                DoDXF_2_1_S()
            Case Bool(42)
                DoDXF_3_S()
            Case Bool(43)
                DoDXF_4_S()
            Case Bool(44)
                DoDXF_5_S()

            Case Bool(45)
                DoDXF_6_S()
            Case Bool(46)
                DoDXF_6_1_S()
            Case Bool(47)
                DoDXF_7_S()
            Case Bool(48)
                DoDXF_7_1_S()
            Case Bool(49)
                DoDXF_8_S()
            Case Bool(50)
                DoDXF_8_1_S()
            Case Bool(51)
                DoDXF_9_S()
            Case Bool(52)
                DoDXF_9_1_S()
            Case Bool(53)
                DoDXF_10_S()
            Case Bool(54)
                DoDXF_10_1_S()
            Case Bool(55)
                DoDXF_11_S()
            Case Bool(56)
                DoDXF_11_1_S()
            Case Bool(57)
                DoDXF_12_S()
            Case Bool(58)
                DoDXF_12_1_S()
            Case Bool(59)
                DoDXF_13_S()
            Case Bool(60)
                DoDXF_13_1_S()
            Case Bool(61)
                DoDXF_14_S()
            Case Bool(62)
                DoDXF_15_S()
            Case Bool(63)
                DoDXF_16_S()
            Case Bool(64)
                DoDXF_17_S()
            Case Bool(65)
                DoDXF_17_1_S()
            Case Bool(66)
                DoDXF_18_S()
            Case Bool(67)
                DoDXF_18_1_S()
            Case Bool(68)
                DoDXF_19_S()
            Case Bool(69)
                DoDXF_19_1_S()
            Case Bool(70)
                DoDXF_20_S()
            Case Bool(71)
                DoDXF_20_1_S()
            Case Bool(72)
                DoDXF_21_S()
            Case Bool(73)
                DoDXF_21_1_S()
            Case Bool(74)
                DoDXF_22_S()
            Case Bool(75)
                DoDXF_22_1_S()
        End Select

        ' PrepareDXF runs after the drawing routine and before the save dialog, so it still runs
        ' if the user cancels. It sits outside the Try, so any exception it or the drawing routine
        ' throws is not caught here.
        PrepareDXF()
        Try
            SaveFileDialog1.Title = "ذخیره فایل دی ایکس اف"
            SaveFileDialog1.Filter = "DXF Database files (*.DXF)|*.DXF|All files (*.*)|*.*"
            SaveFileDialog1.FilterIndex = 1

            Dim result As DialogResult = SaveFileDialog1.ShowDialog()
            ' On Cancel nothing is written, but linesDXF keeps the lines it built until the next
            ' export replaces it.
            If result = System.Windows.Forms.DialogResult.Cancel Then

                Exit Sub
            End If

            ' The StreamWriter creates the chosen file or overwrites it, and writes one text line
            ' for each entry of linesDXF.
            Using sw As New IO.StreamWriter(SaveFileDialog1.FileName)
                For Each line In linesDXF
                    sw.WriteLine(line)
                Next
            End Using

        Catch ex As Exception
            ' An exception from the dialog or from writing shows this general message, and the
            ' exception's own details are dropped.
            MsgBox("بروز خطا در ذخیره سازی")
        End Try
    End Sub
    ''' <summary>
    ''' Builds the same drawing as Button4_Click without asking the user anything and writes it to
    ''' TempDXFPath_1. There is no Try here, so a failure in drawing, in PrepareDXF or in opening or
    ''' writing the file goes up to the caller.
    ''' </summary>
    Public Sub RealTimeDXF()
        RES = New clsDesignResults(Connection)
        linesDXF = New Generic.List(Of String)
        ' This dispatch matches Button4_Click case for case. Adding or changing a routine means
        ' changing both Select blocks in the same way.
        Select Case True
            Case Bool(0)
                DoDXF_1()
            Case Bool(1)
                DoDXF_2()
            Case Bool(2)
                DoDXF_3()
            Case Bool(3)
                DoDXF_4()
            Case Bool(4)
                DoDXF_5()
            Case Bool(5)
                DoDXF_6()
            Case Bool(6)
                DoDXF_7()
            Case Bool(7)
                DoDXF_8()
            Case Bool(8)
                DoDXF_9()
            Case Bool(9)
                DoDXF_10()
            Case Bool(10)
                DoDXF_11()
            Case Bool(11)
                DoDXF_12()
            Case Bool(12)
                DoDXF_13()
            Case Bool(13)
                DoDXF_14()
            Case Bool(14)
                DoDXF_15()
            Case Bool(15)
                DoDXF_16()
            Case Bool(16)
                DoDXF_17()
            Case Bool(17)
                DoDXF_18()
            Case Bool(18)
                DoDXF_19()
            Case Bool(19)
                DoDXF_20()
            Case Bool(20)
                DoDXF_21()
            Case Bool(21)
                DoDXF_22()

            Case Bool(22)
                DoDXF_1_1()
            Case Bool(23)
                DoDXF_2_1()
            Case Bool(24)
                DoDXF_6_1()
            Case Bool(25)
                DoDXF_7_1()
            Case Bool(26)
                DoDXF_8_1()
            Case Bool(27)
                DoDXF_9_1()
            Case Bool(28)
                DoDXF_10_1()
            Case Bool(29)
                DoDXF_11_1()
            Case Bool(30)
                DoDXF_12_1()
            Case Bool(31)
                DoDXF_13_1()
            Case Bool(32)
                DoDXF_17_1()
            Case Bool(33)
                DoDXF_18_1()
            Case Bool(34)
                DoDXF_19_1()
            Case Bool(35)
                DoDXF_20_1()
            Case Bool(36)
                DoDXF_21_1()
            Case Bool(37)
                DoDXF_22_1()

            Case Bool(38)
                DoDXF_1_S()
            Case Bool(39)
                DoDXF_1_1_S()
            Case Bool(40)
                DoDXF_2_S()
            Case Bool(41)
                DoDXF_2_1_S()
            Case Bool(42)
                DoDXF_3_S()
            Case Bool(43)
                DoDXF_4_S()
            Case Bool(44)
                DoDXF_5_S()

            Case Bool(45)
                DoDXF_6_S()
            Case Bool(46)
                DoDXF_6_1_S()
            Case Bool(47)
                DoDXF_7_S()
            Case Bool(48)
                DoDXF_7_1_S()
            Case Bool(49)
                DoDXF_8_S()
            Case Bool(50)
                DoDXF_8_1_S()
            Case Bool(51)
                DoDXF_9_S()
            Case Bool(52)
                DoDXF_9_1_S()
            Case Bool(53)
                DoDXF_10_S()
            Case Bool(54)
                DoDXF_10_1_S()
            Case Bool(55)
                DoDXF_11_S()
            Case Bool(56)
                DoDXF_11_1_S()
            Case Bool(57)
                DoDXF_12_S()
            Case Bool(58)
                DoDXF_12_1_S()
            Case Bool(59)
                DoDXF_13_S()
            Case Bool(60)
                DoDXF_13_1_S()
            Case Bool(61)
                DoDXF_14_S()
            Case Bool(62)
                DoDXF_15_S()
            Case Bool(63)
                DoDXF_16_S()
            Case Bool(64)
                DoDXF_17_S()
            Case Bool(65)
                DoDXF_17_1_S()
            Case Bool(66)
                DoDXF_18_S()
            Case Bool(67)
                DoDXF_18_1_S()
            Case Bool(68)
                DoDXF_19_S()
            Case Bool(69)
                DoDXF_19_1_S()
            Case Bool(70)
                DoDXF_20_S()
            Case Bool(71)
                DoDXF_20_1_S()
            Case Bool(72)
                DoDXF_21_S()
            Case Bool(73)
                DoDXF_21_1_S()
            Case Bool(74)
                DoDXF_22_S()
            Case Bool(75)
                DoDXF_22_1_S()
        End Select

        PrepareDXF()

        ' Every call overwrites TempDXFPath_1 with the current drawing. The Using block disposes
        ' the writer even if writing fails partway through.
        Using sw As New IO.StreamWriter(TempDXFPath_1)
            For Each line In linesDXF
                sw.WriteLine(line)
            Next
            sw.Close()
        End Using

    End Sub

End Class
End Namespace
