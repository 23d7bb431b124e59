' Shows a preview image picked from the Bool entries, reruns the connection design when the V or M
' box changes, and builds DXF text from embedded templates. Each DoDXF_ method overwrites the file
' at TempDXFPath with one embedded resource text. PrepareDXF then reads that file into linesDXF
' and replaces each line that exactly equals a DC_ placeholder with dimensions taken from RES, so
' a DoDXF_ call must run before PrepareDXF. The two text-change handlers convert the input, call
' SetConnection and may call Connection.DoDesign.
Imports ZedGraph
Imports System.IO

Namespace ConnectionDesign
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Variables"
#End Region

#Region " Code to display DXF "

    ''' <summary>
    ''' Uses Select Case True, so VB tests the cases from top to bottom and runs only the first
    ''' whose Bool entry equals True. When several entries are True the lowest index wins: with
    ''' Bool(3) and Bool(40) both True, _4D is shown. If no entry from 0 to 75 is True, no branch
    ''' runs and the current background image is kept.
    ''' </summary>
    Private Sub RealTimeDXF1()
        Dim flag As Boolean = True
        Select Case flag
            ' Indices 0 to 21 map one to one onto the images _1D to _22D, so Bool(i) picks image
            ' number i + 1.
            Case Bool(0)
                PicDXF.BackgroundImage = My.Resources._1D
            Case Bool(1)
                PicDXF.BackgroundImage = My.Resources._2D
            Case Bool(2)
                PicDXF.BackgroundImage = My.Resources._3D
            Case Bool(3)
                PicDXF.BackgroundImage = My.Resources._4D
            Case Bool(4)
                PicDXF.BackgroundImage = My.Resources._5D
            Case Bool(5)
                PicDXF.BackgroundImage = My.Resources._6D
            Case Bool(6)
                PicDXF.BackgroundImage = My.Resources._7D
            Case Bool(7)
                PicDXF.BackgroundImage = My.Resources._8D
            Case Bool(8)
                PicDXF.BackgroundImage = My.Resources._9D
            Case Bool(9)
                PicDXF.BackgroundImage = My.Resources._10D
            Case Bool(10)
                PicDXF.BackgroundImage = My.Resources._11D
            Case Bool(11)
                PicDXF.BackgroundImage = My.Resources._12D
            Case Bool(12)
                PicDXF.BackgroundImage = My.Resources._13D
            Case Bool(13)
                PicDXF.BackgroundImage = My.Resources._14D
            Case Bool(14)
                PicDXF.BackgroundImage = My.Resources._15D
            Case Bool(15)
                PicDXF.BackgroundImage = My.Resources._16D
            Case Bool(16)
                PicDXF.BackgroundImage = My.Resources._17D
            Case Bool(17)
                PicDXF.BackgroundImage = My.Resources._18D
            Case Bool(18)
                PicDXF.BackgroundImage = My.Resources._19D
            Case Bool(19)
                PicDXF.BackgroundImage = My.Resources._20D
            Case Bool(20)
                PicDXF.BackgroundImage = My.Resources._21D
            Case Bool(21)
                PicDXF.BackgroundImage = My.Resources._22D
            ' From here the index no longer matches the image number. Indices 22 to 37 select the
            ' _N_1D images, and only for N equal to 1, 2, 6 to 13 and 17 to 22.
            Case Bool(22)
                PicDXF.BackgroundImage = My.Resources._1_1D
            Case Bool(23)
                PicDXF.BackgroundImage = My.Resources._2_1D
            Case Bool(24)
                PicDXF.BackgroundImage = My.Resources._6_1D
            Case Bool(25)
                PicDXF.BackgroundImage = My.Resources._7_1D
            Case Bool(26)
                PicDXF.BackgroundImage = My.Resources._8_1D
            Case Bool(27)
                PicDXF.BackgroundImage = My.Resources._9_1D
            Case Bool(28)
                PicDXF.BackgroundImage = My.Resources._10_1D
            Case Bool(29)
                PicDXF.BackgroundImage = My.Resources._11_1D
            Case Bool(30)
                PicDXF.BackgroundImage = My.Resources._12_1D
            Case Bool(31)
                PicDXF.BackgroundImage = My.Resources._13_1D
            Case Bool(32)
                PicDXF.BackgroundImage = My.Resources._17_1D
            Case Bool(33)
                PicDXF.BackgroundImage = My.Resources._18_1D
            Case Bool(34)
                PicDXF.BackgroundImage = My.Resources._19_1D
            Case Bool(35)
                PicDXF.BackgroundImage = My.Resources._20_1D
            Case Bool(36)
                PicDXF.BackgroundImage = My.Resources._21_1D
            Case Bool(37)
                PicDXF.BackgroundImage = My.Resources._22_1D
            ' Indices 38 to 75 select the _SD images, and each _N_1_SD variant directly follows
            ' its _N_SD image. For example, Bool(39) gives _1_1_SD and Bool(42) gives _3_SD.
            Case Bool(38)
                PicDXF.BackgroundImage = My.Resources._1_SD
            Case Bool(39)
                PicDXF.BackgroundImage = My.Resources._1_1_SD
            Case Bool(40)
                PicDXF.BackgroundImage = My.Resources._2_SD
            Case Bool(41)
                PicDXF.BackgroundImage = My.Resources._2_1_SD
            Case Bool(42)
                PicDXF.BackgroundImage = My.Resources._3_SD
            Case Bool(43)
                PicDXF.BackgroundImage = My.Resources._4_SD
            Case Bool(44)
                PicDXF.BackgroundImage = My.Resources._5_SD
            Case Bool(45)
                PicDXF.BackgroundImage = My.Resources._6_SD
            Case Bool(46)
                PicDXF.BackgroundImage = My.Resources._6_1_SD
            Case Bool(47)
                PicDXF.BackgroundImage = My.Resources._7_SD
            Case Bool(48)
                PicDXF.BackgroundImage = My.Resources._7_1_SD
            Case Bool(49)
                PicDXF.BackgroundImage = My.Resources._8_SD
            Case Bool(50)
                PicDXF.BackgroundImage = My.Resources._8_1_SD
            Case Bool(51)
                PicDXF.BackgroundImage = My.Resources._9_SD
            Case Bool(52)
                PicDXF.BackgroundImage = My.Resources._9_1_SD
            Case Bool(53)
                PicDXF.BackgroundImage = My.Resources._10_SD
            Case Bool(54)
                PicDXF.BackgroundImage = My.Resources._10_1_SD
            Case Bool(55)
                PicDXF.BackgroundImage = My.Resources._11_SD
            Case Bool(56)
                PicDXF.BackgroundImage = My.Resources._11_1_SD
            Case Bool(57)
                PicDXF.BackgroundImage = My.Resources._12_SD
            Case Bool(58)
                PicDXF.BackgroundImage = My.Resources._12_1_SD
            Case Bool(59)
                PicDXF.BackgroundImage = My.Resources._13_SD
            Case Bool(60)
                PicDXF.BackgroundImage = My.Resources._13_1_SD
            Case Bool(61)
                PicDXF.BackgroundImage = My.Resources._14_SD
            Case Bool(62)
                PicDXF.BackgroundImage = My.Resources._15_SD
            Case Bool(63)
                PicDXF.BackgroundImage = My.Resources._16_SD
            Case Bool(64)
                PicDXF.BackgroundImage = My.Resources._17_SD
            Case Bool(65)
                PicDXF.BackgroundImage = My.Resources._17_1_SD
            Case Bool(66)
                PicDXF.BackgroundImage = My.Resources._18_SD
            Case Bool(67)
                PicDXF.BackgroundImage = My.Resources._18_1_SD
            Case Bool(68)
                PicDXF.BackgroundImage = My.Resources._19_SD
            Case Bool(69)
                PicDXF.BackgroundImage = My.Resources._19_1_SD
            Case Bool(70)
                PicDXF.BackgroundImage = My.Resources._20_SD
            Case Bool(71)
                PicDXF.BackgroundImage = My.Resources._20_1_SD
            Case Bool(72)
                PicDXF.BackgroundImage = My.Resources._21_SD
            Case Bool(73)
                PicDXF.BackgroundImage = My.Resources._21_1_SD
            Case Bool(74)
                PicDXF.BackgroundImage = My.Resources._22_SD
            Case Bool(75)
                PicDXF.BackgroundImage = My.Resources._22_1_SD
        End Select
        ' Runs even when no case matched, so the layout becomes Center whether or not the image
        ' changed.
        PicDXF.BackgroundImageLayout = ImageLayout.Center
    End Sub

    Private Sub txtV_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtV.TextChanged
        ' The text is parsed using the current culture, then scaled, so "12.5" gives
        ' V = 12500. Empty or non-numeric text is ignored, so clearing the box
        ' leaves V as it was. This runs on every keystroke.
        Dim valueV As Double
        If Not Double.TryParse(txtV.Text, valueV) Then Return
        V = valueV * 1000
        ' SetConnection is called only after V holds the new value, so anything it reads from V
        ' sees the update.
        SetConnection()
        ' The design step runs only when AffterSetConn is True at this point; otherwise the new
        ' value is stored and SetConnection runs, but no design is done.
        If AffterSetConn Then Connection.DoDesign()
    End Sub

    Private Sub txtM_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtM.TextChanged
        ' Same conversion as txtV: "40" gives M = 40000, and empty or non-numeric text is ignored.
        Dim valueM As Double
        If Not Double.TryParse(txtM.Text, valueM) Then Return
        M = valueM * 1000
        ' As in the txtV handler, SetConnection runs after M is stored, and Connection.DoDesign
        ' runs only when AffterSetConn is True.
        SetConnection()
        If AffterSetConn Then Connection.DoDesign()
    End Sub

    ''' <summary>
    ''' Makes two passes over TempDXFPath. The first pass appends every line to linesDXF, and the
    ''' second walks the same file again and overwrites entries whose line is exactly one of the DC_
    ''' tokens. The result is left in linesDXF and the file itself is not changed. Each test
    ''' compares the whole line, so a token with spaces or other text on the same line stays as it
    ''' is.
    ''' </summary>
    Private Sub PrepareDXF()
        Dim lineIndex As Integer
        ' The file read here is whatever the last DoDXF_ call wrote. The Using block closes it
        ' before the second pass reopens it.
        Using sr As New StreamReader(TempDXFPath)
            While sr.EndOfStream <> True
                linesDXF.Add(sr.ReadLine)
            End While
        End Using

        ' lineIndex starts at 0 and advances once per line read, so linesDXF(lineIndex) stays
        ' aligned with the file only if linesDXF was empty before this call.
        reader = File.OpenText(TempDXFPath)
        ' reader and line are not declared in this method, so they keep their last values in those
        ' members after it returns.
        While reader.Peek <> -1
            line = reader.ReadLine
            ' These are separate If statements, not ElseIf, but a line can equal at most one
            ' token, so each entry is replaced at most once.
            If line = "DC_Beem" Then linesDXF(lineIndex) = RES.BeamName
            If line = "DC_Column" Then linesDXF(lineIndex) = RES.ColumnName
            ' Multi-value tokens join the RES values with a literal X. With W_L1 = 100, W_L2 = 80
            ' and W_t1 = 10 the entry becomes 100X80X10. CStr formats with the current culture, so
            ' a fractional value may appear with a comma as the decimal separator.
            If line = "DC_L1XL2Xt1" Then linesDXF(lineIndex) = CStr(RES.W_L1) & "X" & CStr(RES.W_L2) & "X" & CStr(RES.W_t1)
            If line = "DC_Angle1XL1" Then linesDXF(lineIndex) = RES.W_L_Name & "X" & CStr(RES.W_L1)
            If line = "DC_Angle2XL3" Then linesDXF(lineIndex) = RES.F_Lname & "X" & CStr(RES.F_L3)
            ' Produces six X-separated values in the order F_VS_N, F_L3, F_VS_L4, F_VS_L5,
            ' F_VS_t2, F_VS_t3. For example, 2, 150, 100, 80, 8 and 10 give 2X150X100X80X8X10.
            If line = "DC_NXL3XL4XL5Xt2Xt3" Then linesDXF(lineIndex) = CStr(RES.F_VS_N) & "X" & CStr(RES.F_L3) & "X" & CStr(RES.F_VS_L4) & "X" & CStr(RES.F_VS_L5) & "X" & CStr(RES.F_VS_t2) & "X" & CStr(RES.F_VS_t3)
            If line = "DC_L6XL7XL7bXt4" Then linesDXF(lineIndex) = CStr(RES.EndPl_L6) & "X" & CStr(RES.EndPl_L7) & "X" & CStr(RES.EndPl_L7b) & "X" & CStr(RES.EndPl_t4)
            If line = "DC_LcXBcXtc" Then linesDXF(lineIndex) = CStr(RES.Continuty_Lc) & "X" & CStr(RES.Continuty_Bc) & "X" & CStr(RES.Continuty_tc)
            If line = "DC_LdXBdXtd" Then linesDXF(lineIndex) = CStr(RES.Doubl_Ld) & "X" & CStr(RES.Doubl_Bd) & "X" & CStr(RES.Doubl_td)

            ' Single-letter tokens are replaced by one value each, with no separator.
            If line = "DC_A" Then linesDXF(lineIndex) = CStr(RES.W_DA)
            If line = "DC_B" Then linesDXF(lineIndex) = CStr(RES.W_DB)
            If line = "DC_C" Then linesDXF(lineIndex) = CStr(RES.F_DC)
            If line = "DC_D" Then linesDXF(lineIndex) = CStr(RES.EndPl_DD)
            If line = "DC_E" Then linesDXF(lineIndex) = CStr(RES.EndPl_DE)
            If line = "DC_F" Then linesDXF(lineIndex) = CStr(RES.EndPl_DF)
            If line = "DC_G" Then linesDXF(lineIndex) = CStr(RES.Doubl_DG)
            ' DC_G and DC_GXLG both use Doubl_DG, but because the whole line is compared, a
            ' DC_GXLG line never triggers the DC_G replacement. With Doubl_DG = 25 and Doubl_Ld =
            ' 300, it becomes 25X300.
            If line = "DC_GXLG" Then linesDXF(lineIndex) = CStr(RES.Doubl_DG) & "X" & CStr(RES.Doubl_Ld)
            ' Advances for every line, matched or not, so the index follows the file line by line.
            lineIndex += 1
        End While
        ' reader was opened with File.OpenText outside a Using block, so this Close releases the
        ' file before a later DoDXF_ call writes it again.
        reader.Close()

    End Sub

    ''' <summary>
    ''' Each DoDXF_ method differs only in the resource it writes. A StreamWriter built from a path
    ''' creates or truncates TempDXFPath, so the file holds only this template. WriteLine adds one
    ''' trailing line break, and the Using block flushes and closes the file so PrepareDXF can open
    ''' it.
    ''' </summary>
    Private Sub DoDXF_1()
        Using sw As New IO.StreamWriter(TempDXFPath)
            sw.WriteLine(My.Resources._1X)
        End Using
    End Sub
    ''' <summary>
    ''' Same as DoDXF_1 with the _2X template. Each later call replaces the whole file, so only the
    ''' last one before PrepareDXF affects linesDXF.
    ''' </summary>
    Private Sub DoDXF_2()
        Using sw As New IO.StreamWriter(TempDXFPath)
            sw.WriteLine(My.Resources._2X)
        End Using
    End Sub
    Private Sub DoDXF_3()
        Using sw As New IO.StreamWriter(TempDXFPath)
            sw.WriteLine(My.Resources._3X)
        End Using
    End Sub
    Private Sub DoDXF_4()
        Using sw As New IO.StreamWriter(TempDXFPath)
            sw.WriteLine(My.Resources._4X)
        End Using
    End Sub
    Private Sub DoDXF_5()
        Using sw As New IO.StreamWriter(TempDXFPath)
            sw.WriteLine(My.Resources._5X)
        End Using
    End Sub
    Private Sub DoDXF_6()
        Using sw As New IO.StreamWriter(TempDXFPath)
            sw.WriteLine(My.Resources._6X)
        End Using
    End Sub
    Private Sub DoDXF_7()
        Using sw As New IO.StreamWriter(TempDXFPath)
            sw.WriteLine(My.Resources._7X)
        End Using
    End Sub
    Private Sub DoDXF_8()
        Using sw As New IO.StreamWriter(TempDXFPath)
            sw.WriteLine(My.Resources._8X)
        End Using
    End Sub
    Private Sub DoDXF_9()
        Using sw As New IO.StreamWriter(TempDXFPath)
            sw.WriteLine(My.Resources._9X)
        End Using
    End Sub
    Private Sub DoDXF_10()
        Using sw As New IO.StreamWriter(TempDXFPath)
            sw.WriteLine(My.Resources._10X)
        End Using
    End Sub
    Private Sub DoDXF_11()
        Using sw As New IO.StreamWriter(TempDXFPath)
            sw.WriteLine(My.Resources._11X)
        End Using
    End Sub
    Private Sub DoDXF_12()
        Using sw As New IO.StreamWriter(TempDXFPath)
            sw.WriteLine(My.Resources._12X)
        End Using
    End Sub
    Private Sub DoDXF_13()
        Using sw As New IO.StreamWriter(TempDXFPath)
            sw.WriteLine(My.Resources._13X)
        End Using
    End Sub
    Private Sub DoDXF_14()
        Using sw As New IO.StreamWriter(TempDXFPath)
            sw.WriteLine(My.Resources._14X)
        End Using
    End Sub
    Private Sub DoDXF_15()
        Using sw As New IO.StreamWriter(TempDXFPath)
            sw.WriteLine(My.Resources._15X)
        End Using
    End Sub
    Private Sub DoDXF_16()
        Using sw As New IO.StreamWriter(TempDXFPath)
            sw.WriteLine(My.Resources._16X)
        End Using
    End Sub
    Private Sub DoDXF_17()
        Using sw As New IO.StreamWriter(TempDXFPath)
            sw.WriteLine(My.Resources._17X)
        End Using
    End Sub
    Private Sub DoDXF_18()
        Using sw As New IO.StreamWriter(TempDXFPath)
            sw.WriteLine(My.Resources._18X)
        End Using
    End Sub
    Private Sub DoDXF_19()
        Using sw As New IO.StreamWriter(TempDXFPath)
            sw.WriteLine(My.Resources._19X)
        End Using
    End Sub
    Private Sub DoDXF_20()
        Using sw As New IO.StreamWriter(TempDXFPath)
            sw.WriteLine(My.Resources._20X)
        End Using
    End Sub
    Private Sub DoDXF_21()
        Using sw As New IO.StreamWriter(TempDXFPath)
            sw.WriteLine(My.Resources._21X)
        End Using
    End Sub
    Private Sub DoDXF_22()
        Using sw As New IO.StreamWriter(TempDXFPath)
            sw.WriteLine(My.Resources._22X)
        End Using
    End Sub
    ''' <summary>
    ''' Writes the _1_1X template, the one method in this group not numbered 1 to 22. It truncates
    ''' the same TempDXFPath file as the others.
    ''' </summary>
    Private Sub DoDXF_1_1()
        Using sw As New IO.StreamWriter(TempDXFPath)
            sw.WriteLine(My.Resources._1_1X)
        End Using
    End Sub
#End Region

End Class
End Namespace
