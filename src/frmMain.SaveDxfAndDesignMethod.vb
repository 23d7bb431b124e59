' Builds a DXF drawing for the selected connection type and writes it to a file the user picks. It
' also reruns the design and the live drawing when the ASD or LRFD radio button changes. The save
' handler creates a fresh results object and an empty line list, runs the one DXF routine picked
' by the first true flag in Bool, calls PrepareDXF, then writes each stored line to disk. The two
' radio handlers follow the same sequence: refresh the picture and connection, optionally collect
' seismic input in a modal form, run the design, then redraw.
Imports System.IO

Namespace ConnectionDesign
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form



#Region "Save DXF"

    ''' <summary>
    ''' RES and linesDXF are rebuilt on every click, so lines from an earlier save are not carried
    ''' into this file.
    ''' </summary>
    Private Sub ذخیرهنقشهToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ذخیرهنقشهToolStripMenuItem.Click
        RES = New clsDesignResults(Me.Connection)
        linesDXF = New List(Of String)

        ' Select Case True runs only the first case whose flag is True, checked from Bool(0) up to
        ' Bool(75), and later true flags are ignored. If none is True, no DoDXF routine runs, but
        ' PrepareDXF and the save still follow. Indices 0-21 go to DoDXF_1 through DoDXF_22, 22-37
        ' to the _1 variants, and 38-75 to the _S and _1_S variants.
        Select Case True

            Case Bool(0) = True
                DoDXF_1()

            Case Bool(1) = True
                DoDXF_2()

            Case Bool(2) = True
                DoDXF_3()

            Case Bool(3) = True
                DoDXF_4()


            Case Bool(4) = True
                DoDXF_5()

            Case Bool(5) = True
                DoDXF_6()

            Case Bool(6) = True
                DoDXF_7()

            Case Bool(7) = True
                DoDXF_8()


            Case Bool(8) = True
                DoDXF_9()

            Case Bool(9) = True
                DoDXF_10()

            Case Bool(10) = True
                DoDXF_11()

            Case Bool(11) = True
                DoDXF_12()

            Case Bool(12) = True
                DoDXF_13()

            Case Bool(13) = True
                DoDXF_14()


            Case Bool(14) = True
                DoDXF_15()


            Case Bool(15) = True
                DoDXF_16()


            Case Bool(16) = True
                DoDXF_17()

            Case Bool(17) = True
                DoDXF_18()

            Case Bool(18) = True
                DoDXF_19()

            Case Bool(19) = True
                DoDXF_20()

            Case Bool(20) = True
                DoDXF_21()

            Case Bool(21) = True
                DoDXF_22()

            Case Bool(22) = True
                DoDXF_1_1()

            Case Bool(23) = True
                DoDXF_2_1()


            Case Bool(24) = True
                DoDXF_6_1()


            Case Bool(25) = True
                DoDXF_7_1()

            Case Bool(26) = True
                DoDXF_8_1()

            Case Bool(27) = True
                DoDXF_9_1()

            Case Bool(28) = True
                DoDXF_10_1()

            Case Bool(29) = True
                DoDXF_11_1()

            Case Bool(30) = True
                DoDXF_12_1()

            Case Bool(31) = True
                DoDXF_13_1()


            Case Bool(32) = True
                DoDXF_17_1()

            Case Bool(33) = True
                DoDXF_18_1()

            Case Bool(34) = True
                DoDXF_19_1()

            Case Bool(35) = True
                DoDXF_20_1()

            Case Bool(36) = True
                DoDXF_21_1()

            Case Bool(37) = True
                DoDXF_22_1()


            Case Bool(38) = True
                DoDXF_1_S()

            Case Bool(39) = True
                DoDXF_1_1_S()

            Case Bool(40) = True
                DoDXF_2_S()

            Case Bool(41) = True
                DoDXF_2_1_S()

            Case Bool(42) = True
                DoDXF_3_S()

            Case Bool(43) = True
                DoDXF_4_S()

            Case Bool(44) = True
                DoDXF_5_S()


            Case Bool(45) = True

                DoDXF_6_S()

            Case Bool(46) = True

                DoDXF_6_1_S()

            Case Bool(47) = True

                DoDXF_7_S()

            Case Bool(48) = True

                DoDXF_7_1_S()


            Case Bool(49) = True

                DoDXF_8_S()

            Case Bool(50) = True

                DoDXF_8_1_S()

            Case Bool(51) = True

                DoDXF_9_S()

            Case Bool(52) = True

                DoDXF_9_1_S()

            Case Bool(53) = True

                DoDXF_10_S()

            Case Bool(54) = True

                DoDXF_10_1_S()


            Case Bool(55) = True

                DoDXF_11_S()

            Case Bool(56) = True

                DoDXF_11_1_S()

            Case Bool(57) = True

                DoDXF_12_S()

            Case Bool(58) = True

                DoDXF_12_1_S()

            Case Bool(59) = True

                DoDXF_13_S()

            Case Bool(60) = True

                DoDXF_13_1_S()

            Case Bool(61) = True

                DoDXF_14_S()

            Case Bool(62) = True

                DoDXF_15_S()

            Case Bool(63) = True

                DoDXF_16_S()

            Case Bool(64) = True

                DoDXF_17_S()

            Case Bool(65) = True

                DoDXF_17_1_S()

            Case Bool(66) = True

                DoDXF_18_S()

            Case Bool(67) = True

                DoDXF_18_1_S()

            Case Bool(68) = True

                DoDXF_19_S()

            Case Bool(69) = True

                DoDXF_19_1_S()

            Case Bool(70) = True

                DoDXF_20_S()

            Case Bool(71) = True

                DoDXF_20_1_S()

            Case Bool(72) = True

                DoDXF_21_S()

            Case Bool(73) = True

                DoDXF_21_1_S()

            Case Bool(74) = True

                DoDXF_22_S()

            Case Bool(75) = True

                DoDXF_22_1_S()


        End Select

        ' PrepareDXF and the chosen DoDXF routine run outside the Try, so an exception in either
        ' is not caught by the message box below.
        PrepareDXF()

        Try

            Me.SaveFileDialog1.Title = "ذخیره فایل دی ایکس اف"
            Me.SaveFileDialog1.Filter = "DXF Database files (*.DXF)|*.DXF|All files (*.*)|*.*"
            ' FilterIndex is one-based, so 1 preselects the DXF entry of the filter.
            Me.SaveFileDialog1.FilterIndex = 1

            Dim resault As System.Windows.Forms.DialogResult = Me.SaveFileDialog1.ShowDialog()

            ' Cancelling leaves the built lines unused and writes nothing.
            If resault = Windows.Forms.DialogResult.Cancel Then Exit Sub

            ' A StreamWriter created from a path alone overwrites an existing file. Using closes
            ' it even when a write fails, and the Catch then shows the generic error.
            Using objwriter As New System.IO.StreamWriter(Me.SaveFileDialog1.FileName)

                For Each dxfLine As String In linesDXF
                    objwriter.WriteLine(dxfLine)
                Next

            End Using

        Catch ex As Exception
            MsgBox("بروز خطا در ذخیره سازی")
        End Try


    End Sub

#End Region

    ''' <summary>
    ''' CheckedChanged fires on both checking and unchecking. When the two buttons share a group, a
    ''' switch raises this handler and rdoLRFD_CheckedChanged, and the refresh, design and redraw
    ''' run in each.
    ''' </summary>
    Private Sub rdoasd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoASD.CheckedChanged

        SetConnectionPicture()

        SetConnection()

        ' Design and redraw are skipped unless AffterSetConn is True after SetConnection.
        If AffterSetConn = True Then
            ' The Checked test limits the seismic form to the handler of the button being
            ' selected, so it opens once per switch and not also for the button being cleared.
            If Me.Connection.IsSeismic And Me.rdoASD.Checked = True Then
                Dim frm As New frmSeismic(Connection.IsDoubleBeam, Connection.W, Connection.Ln, Connection.Vg, Connection.AlphaH, Connection.VCol, Connection.BeamSection1, Connection.IsMidleFrame, Me.M2)
                frm.ShowDialog()
            End If

            ' ShowDialog blocks, so the design runs only after the seismic form is closed.
            Me.Connection.DoDesign()

            RealTimeDXF1()

        End If

    End Sub

    Private Sub rdoLRFD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoLRFD.CheckedChanged

        SetConnectionPicture()

        SetConnection()

        If AffterSetConn = True Then
            ' Same guard as the ASD handler: only the newly checked LRFD button opens the seismic
            ' form.
            If Me.Connection.IsSeismic And Me.rdoLRFD.Checked = True Then
                Dim frm As New frmSeismic(Connection.IsDoubleBeam, Connection.W, Connection.Ln, Connection.Vg, Connection.AlphaH, Connection.VCol, Connection.BeamSection1, Connection.IsMidleFrame, Me.M2)
                frm.ShowDialog()
            End If

            Me.Connection.DoDesign()

            RealTimeDXF1()

        End If

    End Sub

End Class
End Namespace
