' Builds the main connection-design window and keeps its design and drawing in step with what the
' user enters. Form1_Load creates the connection object, fills the section lists and combo boxes,
' applies default parameters, then sets AffterSetConn and runs a first design and drawing. Nearly
' every input handler follows the same chain: adjust which controls are enabled, redraw the sketch
' with SetConnectionPicture where the layout changes, load the inputs into Connection with
' SetConnection, and, once AffterSetConn is set, call Connection.DoDesign and RealTimeDXF1. Hover
' handlers and ratio links run no design; they only read error flags, hint texts and stress ratios
' that the connector objects currently hold.
Imports ZedGraph
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports System.Math


Namespace ConnectionDesign
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds the name of each of the first LNumber entries of LSections to both the web and flange
    ''' combo boxes in the same order, so index i in either combo refers to LSections(i). Form1_Load
    ''' calls this after CreateLSectionList.
    ''' </summary>
    Private Sub FillComboLists()
        For i As Integer = 0 To LNumber - 1
            cmbWL.Items.Add(LSections(i).Name)
            cmbFL.Items.Add(LSections(i).Name)
        Next
    End Sub

    ''' <summary>
    ''' The order of steps matters. Connection is created before anything fills or reads it. The
    ''' combos are filled before the default parameters are applied. AffterSetConn is set only after
    ''' that setup, so control events raised along the way still reach SetConnection but skip
    ''' DoDesign and the redraw. The first DoDesign then runs once, on the complete set of inputs.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SplashScreen1.Show()
        PicDXF.BackColor = Color.FromArgb(33, 40, 48)
        ' Both temporary paths point into the user's temp folder, and their names are fixed, so
        ' every run reuses the same two files.
        TempDXFPath = My.Computer.FileSystem.SpecialDirectories.Temp + "\Temp1.txt"
        TempDXFPath_1 = My.Computer.FileSystem.SpecialDirectories.Temp + "\Temp2.dxf"
        Connection = New clsConnection
        CreateLSectionList()
        CreateSectionList()
        SetConnectionPicture()
        FillComboLists()
        SetPreasummedValues()
        SetSectionBasedParameters(True)
        AffterSetConn = True
        SetConnection()
        Connection.DoDesign()
        ' TabPage2 is selected while RealTimeDXF1 builds the first drawing, and TabPage1 is
        ' selected again afterwards, so the form still opens on the first tab.
        TabControl1.SelectedTab = TabPage2
        RealTimeDXF1()
        TabControl1.SelectedTab = TabPage1

        SplashScreen1.Close()
    End Sub
#Region "Form1_Load"
    Public Sub New()
        MyBase.New()
        ' The Boolean array has 76 elements, indices 0 to 75.
        Bool = New Boolean(75) {}
        ' Created before InitializeComponent, because setting control values there can already
        ' raise change events whose handlers run on this form.
        linesDXF = New List(Of String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' GroupBox6 starts disabled. The flange handlers enable it only when the flange connection
        ' is checked and rdoIsFL is not.
        GroupBox6.Enabled = False
    End Sub

   
#End Region
    ''' <summary>
    ''' At least one of the web and flange connections must stay on. If the web box is unchecked
    ''' while the flange box is also off, the box is checked again at once. That re-raises this
    ''' handler, which runs the Else branch and the refresh chain, and then the outer call carries
    ''' on to the refresh steps below. When the flange box is on, unchecking the web box disables
    ''' every web-connection input instead.
    ''' </summary>
    Private Sub ChkHaveWCon_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkHaveWCon.CheckedChanged
        If ChkHaveWCon.Checked = False Then
            If chkHaveFCon.Checked = False Then
                ChkHaveWCon.Checked = True
            Else
                Label3.Enabled = False
                cmbWL.Enabled = False
                lblL1.Enabled = False
                txtL1.Enabled = False
                lblt1.Enabled = False
                txtt1.Enabled = False
                lblL2.Enabled = False
                txtL2.Enabled = False
                rdoIsWL.Enabled = False
                rdoIsWPL.Enabled = False
                lblDA.Enabled = False
                txtDA.Enabled = False
                lblDB.Enabled = False
                txtDB.Enabled = False
                ChkIsDoubleW.Enabled = False
                Num_W_BetaTop.Enabled = False
                Num_W_BetaBot.Enabled = False
                lblWBetat.Enabled = False
                lblWBetab.Enabled = False
            End If
        Else
            ' With the web connection on, rdoIsWPL decides which inputs are live. When it is
            ' checked, txtt1 and txtL2 are enabled, while cmbWL and the two beta spinners are
            ' disabled; otherwise this is reversed. rdoIsWPL_CheckedChanged applies the same rule,
            ' so a change here must be matched there.
            If rdoIsWPL.Checked = True Then
                Label3.Enabled = False
                cmbWL.Enabled = False
                lblt1.Enabled = True
                txtt1.Enabled = True
                lblL2.Enabled = True
                txtL2.Enabled = True
                Num_W_BetaBot.Enabled = False
                Num_W_BetaTop.Enabled = False
                lblWBetab.Enabled = False
                lblWBetat.Enabled = False


            Else
                Label3.Enabled = True
                cmbWL.Enabled = True
                lblt1.Enabled = False
                txtt1.Enabled = False
                lblL2.Enabled = False
                txtL2.Enabled = False
                Num_W_BetaBot.Enabled = True
                Num_W_BetaTop.Enabled = True
                lblWBetab.Enabled = True
                lblWBetat.Enabled = True
            End If
            ' These inputs are used by both web options, so they are enabled whichever radio is
            ' chosen.
            lblDA.Enabled = True
            txtDA.Enabled = True
            lblDB.Enabled = True
            txtDB.Enabled = True
            lblL1.Enabled = True
            txtL1.Enabled = True
            ChkIsDoubleW.Enabled = True
            rdoIsWL.Enabled = True
            rdoIsWPL.Enabled = True
        End If

        ' Closing chain shared by the handlers: redraw the sketch, load the inputs, and, once
        ' loading has finished, redesign and redraw the DXF view.
        SetConnectionPicture()

        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
        End If
    End Sub
    ''' <summary>
    ''' Only refreshes. The enabling for this pair of radios lives in rdoIsWPL_CheckedChanged.
    ''' </summary>
    Private Sub rdoIsWL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoIsWL.CheckedChanged
        SetConnectionPicture()
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
        End If
    End Sub
    ''' <summary>
    ''' Does not look at ChkHaveWCon. While the web connection is off, ChkHaveWCon_CheckedChanged
    ''' has already disabled both radios, so this rule only matters while it is on.
    ''' </summary>
    Private Sub rdoIsWPL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoIsWPL.CheckedChanged
        If rdoIsWPL.Checked = True Then
            Label3.Enabled = False
            cmbWL.Enabled = False
            lblt1.Enabled = True
            txtt1.Enabled = True
            lblL2.Enabled = True
            txtL2.Enabled = True
            Num_W_BetaBot.Enabled = False
            Num_W_BetaTop.Enabled = False
            lblWBetab.Enabled = False
            lblWBetat.Enabled = False

        Else
            Label3.Enabled = True
            cmbWL.Enabled = True
            lblt1.Enabled = False
            txtt1.Enabled = False
            lblL2.Enabled = False
            txtL2.Enabled = False
            Num_W_BetaBot.Enabled = True
            Num_W_BetaTop.Enabled = True
            lblWBetab.Enabled = True
            lblWBetat.Enabled = True
        End If
        SetConnectionPicture()
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
        End If
    End Sub
    ''' <summary>
    ''' Same rule for the flange: unchecking it while the web box is off checks it again. Otherwise
    ''' unchecking disables all flange inputs, including both group boxes.
    ''' </summary>
    Private Sub chkHaveFCon_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHaveFCon.CheckedChanged
        If chkHaveFCon.Checked = False Then
            If ChkHaveWCon.Checked = False Then
                chkHaveFCon.Checked = True
            Else
                GroupBox6.Enabled = False
                GroupBox7.Enabled = False
                lbl_F_Betat.Enabled = False
                Num_F_BetaTop.Enabled = False
                txtL3.Enabled = False
                lblL3.Enabled = False
                lblDC.Enabled = False
                txtDC.Enabled = False
                rdoIsFL.Enabled = False
                rdoIsFstf.Enabled = False
            End If
        Else
            ' When rdoIsFL is checked, GroupBox7 is enabled and GroupBox6 disabled; the other
            ' flange option does the reverse. rdoIsFL_CheckedChanged repeats this choice, so the
            ' two must stay alike.
            If rdoIsFL.Checked = True Then
                GroupBox6.Enabled = False
                GroupBox7.Enabled = True
            Else
                GroupBox6.Enabled = True
                GroupBox7.Enabled = False
            End If
            rdoIsFL.Enabled = True
            rdoIsFstf.Enabled = True
            lbl_F_Betat.Enabled = True
            Num_F_BetaTop.Enabled = True
            txtL3.Enabled = True
            lblL3.Enabled = True
            lblDC.Enabled = True
            txtDC.Enabled = True
        End If
        SetConnectionPicture()
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
        End If

    End Sub
    Private Sub rdoIsFL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoIsFL.CheckedChanged
        If rdoIsFL.Checked = True Then
            GroupBox6.Enabled = False
            GroupBox7.Enabled = True
        Else
            GroupBox6.Enabled = True
            GroupBox7.Enabled = False
        End If
        SetConnectionPicture()
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
        End If
    End Sub
    ''' <summary>
    ''' Switching the stiffener or doubler type changes no enabled states here. These handlers only
    ''' redraw the sketch and rerun the design.
    ''' </summary>
    Private Sub rdoIsFstf_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoIsFstf.CheckedChanged
        SetConnectionPicture()
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
        End If
    End Sub
    Private Sub rdoIvertSTF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoIvertSTF.CheckedChanged
        SetConnectionPicture()
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
        End If
    End Sub
    Private Sub rdoIsTriSTF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoIsTriSTF.CheckedChanged
        SetConnectionPicture()
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
        End If
    End Sub
    ''' <summary>
    ''' The Bd inputs are disabled for the vertical doubler and enabled for any other choice.
    ''' rdoIsDiagDoubler_CheckedChanged does no enabling of its own.
    ''' </summary>
    Private Sub rdoIsVertDoubler_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoIsVertDoubler.CheckedChanged
        If rdoIsVertDoubler.Checked = True Then
            lblBd.Enabled = False
            txtBd.Enabled = False
        Else
            lblBd.Enabled = True
            txtBd.Enabled = True
        End If
        SetConnectionPicture()
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
        End If
    End Sub
    Private Sub rdoIsDiagDoubler_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoIsDiagDoubler.CheckedChanged
        SetConnectionPicture()
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
        End If
    End Sub
    ''' <summary>
    ''' The button caption is saved before the modal section dialog and compared afterwards. A
    ''' different caption is taken to mean a new beam section. Only then, and only while assumed
    ''' parameters are on, are the section-based parameters recomputed. For example, if the caption
    ''' is unchanged, the parameters are kept and only the design is rerun. Refresh repaints the
    ''' form once the dialog has closed.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBeam.Click
        Dim BtnStr As String = BtnBeam.Text
        Dim FS As New frmSection(True, False)
        FS.ShowDialog()
        ' A form shown with ShowDialog is hidden, not disposed, when it closes, so it is disposed
        ' here.
        FS.Dispose()
        MyBase.Refresh()
        If ChkHaveAssumedPar.Checked = True Then
            If BtnStr <> BtnBeam.Text Then
                SetSectionBasedParameters(False)
            End If
        End If
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
        End If
    End Sub
   
    ''' <summary>
    ''' Same caption-comparison pattern for the column section, using frmSection(False, False). No
    ''' repaint is done here.
    ''' </summary>
    Private Sub BtnCol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCol.Click
        Dim BtnStr As String = BtnCol.Text

        Dim FS As New frmSection(False, False)
        FS.ShowDialog()
        FS.Dispose()
        If ChkHaveAssumedPar.Checked = True Then
            If BtnStr <> BtnCol.Text Then
                SetSectionBasedParameters(False)
            End If
        End If
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
        End If
    End Sub
    ''' <summary>
    ''' The button and the lnkAssumed link both reapply the section-based parameters on demand, then
    ''' run the usual refresh.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAssumed.Click
        SetSectionBasedParameters(False)
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
        End If
    End Sub

    ''' <summary>
    ''' Enables the manual reapply controls only while assumed parameters are on. The handler itself
    ''' does not rerun the design.
    ''' </summary>
    Private Sub ChkHaveAssumedPar_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkHaveAssumedPar.CheckedChanged
        If ChkHaveAssumedPar.Checked = True Then
            lnkAssumed.Enabled = True
            lnkAssumed.Enabled = True
            btnAssumed.Enabled = True
        Else
            lnkAssumed.Enabled = False
            lnkAssumed.Enabled = False
            btnAssumed.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Each tick raises the counter by one while it is below 20. The first tick that finds it at 20
    ''' or more stops the timer. Starting from 0, the 21st tick stops it with the counter at 20.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If timecounter < 20 Then
            timecounter = timecounter + 1
        Else
            Timer1.Stop()

        End If
    End Sub

    Private Sub lnkAssumed_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAssumed.LinkClicked
        SetSectionBasedParameters(False)
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
        End If
    End Sub

    ''' <summary>
    ''' Runs on every keystroke, so each intermediate value, such as an empty box while retyping,
    ''' goes through SetConnection and DoDesign. The final Focus call puts keyboard focus back on
    ''' the box after the redraw, so typing can continue. The other text handlers in this file
    ''' follow the same pattern.
    ''' </summary>
    Private Sub txtt1_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtt1.TextChanged
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
            txtt1.Focus()
        End If
    End Sub

    Private Sub txtL2_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtL2.TextChanged
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
            txtL2.Focus()
        End If
    End Sub

    Private Sub txtL1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtL1.TextChanged
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
            txtL1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' No design runs here. The icon depends on WConnector.err(1) and the text comes from DBHint,
    ''' both as the connector holds them now.
    ''' </summary>
    Private Sub txtDB_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDB.MouseHover
        If Connection.WConnector.err(1) Then
            ToolTip1.ToolTipIcon = ToolTipIcon.Error
        Else
            ToolTip1.ToolTipIcon = ToolTipIcon.Info
        End If
        ToolTip1.Show(Connection.WConnector.DBHint, txtDB)
    End Sub

    Private Sub txtDB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDB.TextChanged
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
            txtDB.Focus()
        End If
    End Sub

    ''' <summary>
    ''' DA uses index 0 of the same error array, and DAHint for the text.
    ''' </summary>
    Private Sub txtDA_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDA.MouseHover
        If Connection.WConnector.err(0) Then
            ToolTip1.ToolTipIcon = ToolTipIcon.Error
        Else
            ToolTip1.ToolTipIcon = ToolTipIcon.Info
        End If
        ToolTip1.Show(Connection.WConnector.DAHint, txtDA)
    End Sub
    Private Sub txtDA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDA.TextChanged
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
            txtDA.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Spinner changes feed SetConnection directly, without changing any enabled state.
    ''' </summary>
    Private Sub Num_W_BetaBot_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Num_W_BetaBot.ValueChanged
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
        End If
    End Sub

    Private Sub Num_W_BetaTop_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Num_W_BetaTop.ValueChanged
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
        End If
    End Sub

    Private Sub cmbWL_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbWL.SelectedIndexChanged
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
        End If
    End Sub

    Private Sub txte_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txte.TextChanged
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
            txte.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Ratio1_A, Ratio2_A and Ratio3_B are multiplied by 100 to give percentages, while
    ''' RatioAvgPercent is stored as it is. For example, 0.85 is shown as 85. The label array
    ''' matches the value array by index, so adding a ratio means adding a value and a label at the
    ''' same position.
    ''' </summary>
    Private Sub lnkWRatioAvg_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkWRatioAvg.LinkClicked

        Dim RatioValsW(3) As Double
       
        RatioValsW(0) = Connection.WConnector.Ratio1_A * 100
        RatioValsW(1) = Connection.WConnector.Ratio2_A * 100
        RatioValsW(2) = Connection.WConnector.Ratio3_B * 100
        RatioValsW(3) = Connection.WConnector.RatioAvgPercent
        Dim VarNameW() As String = {"تنش برشی ورق", "A تنش در جوش", "B تنش در جوش", "میانگین تنش ها"}
        Dim ConnNameW As String = "نسبت تنش در اتصال جان"
        Dim RF As New frmRatio(3, RatioValsW, VarNameW, ConnNameW)
        RF.ShowDialog()
       
    End Sub

    Private Sub ChkIsDoubleW_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkIsDoubleW.CheckedChanged
        SetConnectionPicture()
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
        End If
    End Sub
    Private Sub txtDC_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
        End If
    End Sub

    Private Sub cmbFL_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFL.SelectedIndexChanged
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
        End If
    End Sub

    ''' <summary>
    ''' The ratio set depends on the flange option. If rdoIsFstf is unchecked, three angle values
    ''' are shown. Otherwise seven vertical-stiffener values are shown when rdoIvertSTF is checked,
    ''' or else four triangular values when rdoIsTriSTF is checked. If neither stiffener radio is
    ''' checked, no dialog opens. In each set, the last entry is the average, already a percentage,
    ''' and the others are scaled by 100.
    ''' </summary>
    Private Sub lnkFRatioAvg_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkFRatioAvg.LinkClicked

        If rdoIsFstf.Checked = False Then
            Dim RatioValsF1_Ang(2) As Double
            RatioValsF1_Ang(0) = Connection.FConnector.Ratio1_Ang * 100
            RatioValsF1_Ang(1) = Connection.FConnector.Ratio2_Ang * 100
            RatioValsF1_Ang(2) = Connection.FConnector.RatioAVGPercent_Ang
            Dim VarNameF1_Ang() As String = {"نسبت تنش مقطع بحرانی خمش", "C نسبت تنش در جوش", "میانگین تنش ها"}
            Dim ConnNameF1_Ang As String = "نسبت تنش در اتصال بال"
            Dim RF1_Ang As New frmRatio(2, RatioValsF1_Ang, VarNameF1_Ang, ConnNameF1_Ang)
            RF1_Ang.ShowDialog()
        ElseIf rdoIvertSTF.Checked = True Then
            Dim RatioValsF2_Vert(6) As Double
            RatioValsF2_Vert(0) = Connection.FConnector.Ratio1_Vert * 100
            RatioValsF2_Vert(1) = Connection.FConnector.Ratio2_Vert * 100
            RatioValsF2_Vert(2) = Connection.FConnector.Ratio3_vert * 100
            RatioValsF2_Vert(3) = Connection.FConnector.Ratio4_vert * 100
            RatioValsF2_Vert(4) = Connection.FConnector.Ratio5_vert * 100
            RatioValsF2_Vert(5) = Connection.FConnector.Ratio6_Vert * 100
            RatioValsF2_Vert(6) = Connection.FConnector.RatioAVGPercent_vert

            Dim VarNameF2_Vert() As String = {"لهیدگی یک", "لهیدگی دو", "کمانش", "برش ورق", "تنش جوش", "برش ورق/جوش", "میانگین"}
            Dim ConnNameF2_Vert As String = "نسبت تنش در اتصال بال"
            Dim RF2_Vert As New frmRatio(2, RatioValsF2_Vert, VarNameF2_Vert, ConnNameF2_Vert)
            RF2_Vert.ShowDialog()
        ElseIf rdoIsTriSTF.Checked = True Then
            Dim RatioValsF2_Tri(3) As Double
            RatioValsF2_Tri(0) = Connection.FConnector.Ratio1_Tri * 100
            RatioValsF2_Tri(1) = Connection.FConnector.Ratio2_Tri * 100
            RatioValsF2_Tri(2) = Connection.FConnector.Ratio3_Tri * 100

            RatioValsF2_Tri(3) = Connection.FConnector.RatioAVGPercent_Tri

            Dim VarNameF2_Tri() As String = {"کمانش", "لهیدگی", "جوش", "میانگین"}
            Dim ConnNameF2_Tri As String = "نسبت تنش در اتصال بال"
            Dim RF2_Tri As New frmRatio(2, RatioValsF2_Tri, VarNameF2_Tri, ConnNameF2_Tri)
            RF2_Tri.ShowDialog()
        End If
    End Sub

    Private Sub Num_F_BetaTop_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
        End If
    End Sub

    ''' <summary>
    ''' The tooltip uses FConnector.err(0) for the icon and DCHint for the text, as they currently
    ''' stand.
    ''' </summary>
    Private Sub txtDC_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDC.MouseHover
        If Connection.FConnector.err(0) Then
            ToolTip1.ToolTipIcon = ToolTipIcon.Error
        Else
            ToolTip1.ToolTipIcon = ToolTipIcon.Info
        End If
        ToolTip1.Show(Connection.FConnector.DCHint, txtDC)
    End Sub

    Private Sub txtDC_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDC.TextChanged
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
            txtDC.Focus()
        End If
    End Sub

    Private Sub txtL3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtL3.TextChanged
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
            txtL3.Focus()
        End If
    End Sub

    Private Sub txtL4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtL4.TextChanged
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
            txtL4.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Fires when focus moves into GroupBox6, not when a value changes, and reruns the whole design
    ''' and drawing.
    ''' </summary>
    Private Sub GroupBox6_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox6.Enter
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
        End If
    End Sub

    Private Sub txtt2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtt2.TextChanged
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
            txtt2.Focus()
        End If
    End Sub

    Private Sub txtt3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtt3.TextChanged
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
            txtt3.Focus()
        End If
    End Sub

    ''' <summary>
    ''' NumNSTF is a spinner and uses the same load, design and redraw chain.
    ''' </summary>
    Private Sub NumNSTF_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumNSTF.ValueChanged
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
        End If
    End Sub

    Private Sub Num_F_BetaTop_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Num_F_BetaTop.ValueChanged
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
        End If
    End Sub

    Private Sub txtL5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtL5.TextChanged
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
            txtL5.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The Calbevan dialog appears on runs where the counter is a multiple of 10. The counter is
    ''' raised after the check, so the first run shows it when the stored count starts at 0.
    ''' </summary>
    Private Sub frmMain_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' The dialog is modal, so the run count is raised only after it has been closed.
        If My.Settings.NumberOfRuns Mod 10 = 0 Then
            Dim MH As New Calbevan

            Calbevan.ShowDialog()
        End If
        My.Settings.NumberOfRuns += 1
    End Sub

    ''' <summary>
    ''' Enables or disables the same fourteen controls together, including GroupBox9 and GroupBox10,
    ''' then redraws the sketch and reruns the design.
    ''' </summary>
    Private Sub chkHaveGavi_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHaveGavi.CheckedChanged
        If chkHaveGavi.Checked = True Then
            lblL6.Enabled = True
            txtL6.Enabled = True
            lblL7.Enabled = True
            txtL7.Enabled = True
            lblt3.Enabled = True
            txtt4.Enabled = True
            lblDD.Enabled = True
            txtDD.Enabled = True
            lblDE.Enabled = True
            txtDE.Enabled = True
            GroupBox9.Enabled = True
            GroupBox10.Enabled = True
            txtLp.Enabled = True
            lblLp.Enabled = True
        Else
            lblL6.Enabled = False
            txtL6.Enabled = False
            lblL7.Enabled = False
            txtL7.Enabled = False
            lblt3.Enabled = False
            txtt4.Enabled = False
            lblDD.Enabled = False
            txtDD.Enabled = False
            lblDE.Enabled = False
            txtDE.Enabled = False
            GroupBox9.Enabled = False
            GroupBox10.Enabled = False
            txtLp.Enabled = False
            lblLp.Enabled = False
        End If
        SetConnectionPicture()
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
        End If
    End Sub

    ''' <summary>
    ''' Reacts only after loading, so check-state changes made during setup do not open the dialog.
    ''' The box's own state is never read: checking or unchecking both open frmSeismic with the
    ''' current Connection values and M2. The usual refresh runs after the dialog closes.
    ''' </summary>
    Private Sub ChkIsSeismic_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkIsSeismic.CheckedChanged
        If AffterSetConn Then
            Dim SeismicForm As New frmSeismic(Connection.IsDoubleBeam, Connection.W, Connection.Ln, Connection.Vg, Connection.AlphaH, Connection.VCol, Connection.BeamSection1, Connection.IsMidleFrame, M2)
            SeismicForm.ShowDialog()
            SetConnection()
            If AffterSetConn Then
                Connection.DoDesign()
                RealTimeDXF1()
            End If
        End If
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Opens the same seismic dialog on demand, without the AffterSetConn check. Its arguments
        ' are read from Connection as it stands when the button is clicked.
        Dim SeismicForm As New frmSeismic(Connection.IsDoubleBeam, Connection.W, Connection.Ln, Connection.Vg, Connection.AlphaH, Connection.VCol, Connection.BeamSection1, Connection.IsMidleFrame, M2)
        SeismicForm.ShowDialog()
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
        End If
    End Sub

    Private Sub txtL6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtL6.TextChanged
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
            txtL6.Focus()
        End If
    End Sub

    Private Sub txtL7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtL7.TextChanged
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
            txtL7.Focus()
        End If
    End Sub

    Private Sub txtt4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtt4.TextChanged
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
            txtt4.Focus()
        End If
    End Sub

    Private Sub txtLp_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLp.TextChanged
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
            txtLp.Focus()
        End If
    End Sub

    Private Sub txtDE_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDE.MouseHover
        ' Seismic tooltips read SeismicConnector flags at fixed indexes: 8 for DE here and 2 for
        ' DD below.
        If Connection.SeismicConnector.err(8) Then
            ToolTip1.ToolTipIcon = ToolTipIcon.Error
        Else
            ToolTip1.ToolTipIcon = ToolTipIcon.Info
        End If
        ToolTip1.Show(Connection.SeismicConnector.DEHint, txtDE)
    End Sub

    Private Sub txtDE_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDE.TextChanged
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
            txtDE.Focus()
        End If
    End Sub

    Private Sub txtDD_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDD.MouseHover
        If Connection.SeismicConnector.err(2) Then
            ToolTip1.ToolTipIcon = ToolTipIcon.Error
        Else
            ToolTip1.ToolTipIcon = ToolTipIcon.Info
        End If
        ToolTip1.Show(Connection.SeismicConnector.DDHint, txtDD)
    End Sub

    Private Sub txtDD_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDD.TextChanged
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
            txtDD.Focus()
        End If
    End Sub

    Private Sub lnkEndPlRatioAvg_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkEndPlRatioAvg.LinkClicked

        ' The first three end-plate ratios are scaled by 100; the average is already a percentage.
        ' The labels match the values by index.
        Dim RatioVals_EndPl(3) As Double
        RatioVals_EndPl(0) = Connection.SeismicConnector.Ratio1_EndPl * 100
        RatioVals_EndPl(1) = Connection.SeismicConnector.Ratio2_EndPl * 100
        RatioVals_EndPl(2) = Connection.SeismicConnector.Ratio3_EndPl * 100
        RatioVals_EndPl(3) = Connection.SeismicConnector.RAtioAVGPercent_EndPl
        Dim VarName_EndPl() As String = {"تنش کششی ورق", "D تنش جوش", "E تنش جوش", "میانگین تنش ها"}
        Dim ConnName_EndPl As String = "نسبت تنش در ورق های انتهائی"
        Dim RF_endpl As New frmRatio(3, RatioVals_EndPl, VarName_EndPl, ConnName_EndPl)
        RF_endpl.ShowDialog()
    End Sub

    Private Sub lnkContinutyRatioAvg_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkContinutyRatioAvg.LinkClicked

        ' The same layout is used for the continuity-plate ratios: three scaled values followed by
        ' the average.
        Dim RatioVals_ST(3) As Double
        RatioVals_ST(0) = Connection.SeismicConnector.Ratio1_St * 100
        RatioVals_ST(1) = Connection.SeismicConnector.Ratio2_St * 100
        RatioVals_ST(2) = Connection.SeismicConnector.Ratio3_St * 100
        RatioVals_ST(3) = Connection.SeismicConnector.RatioAVGPercent_St
        Dim VarName_ST() As String = {"کمانش", "تنش ورق", "F تنش جوش", "میانگین"}
        Dim ConnName_ST As String = "نسبت تنش در ورق های پیوستگی"
        Dim RF_ST As New frmRatio(3, RatioVals_ST, VarName_ST, ConnName_ST)
        RF_ST.ShowDialog()
    End Sub

    Private Sub txtLC_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLC.TextChanged
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
            txtLC.Focus()
        End If
    End Sub

    Private Sub txtBc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBc.TextChanged
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
            txtBc.Focus()
        End If
    End Sub

    Private Sub txttc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txttc.TextChanged
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
            txttc.Focus()
        End If
    End Sub

    Private Sub txtDF_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
        End If
    End Sub
    Private Sub txtDF_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDF.MouseHover
        ' DF takes its error state from err_st(12), not from the err array used by DD and DE.
        If Connection.SeismicConnector.err_st(12) Then
            ToolTip1.ToolTipIcon = ToolTipIcon.Error
        Else
            ToolTip1.ToolTipIcon = ToolTipIcon.Info
        End If
        ToolTip1.Show(Connection.SeismicConnector.DFHint, txtDF)
    End Sub

    Private Sub txtDF_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDF.TextChanged
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
            txtDF.Focus()
        End If
    End Sub

    Private Sub txtBd_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBd.TextChanged
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
            txtBd.Focus()
        End If
    End Sub

    Private Sub txttd_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txttd.TextChanged
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
            txttd.Focus()
        End If
    End Sub
    Private Sub txtDG_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDG.MouseHover
        ' DG takes its error state from err_Panel(0).
        If Connection.SeismicConnector.err_Panel(0) Then
            ToolTip1.ToolTipIcon = ToolTipIcon.Error
        Else
            ToolTip1.ToolTipIcon = ToolTipIcon.Info
        End If
        ToolTip1.Show(Connection.SeismicConnector.DGHint, txtDG)
    End Sub

    Private Sub txtDG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDG.TextChanged
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
            txtDG.Focus()
        End If
    End Sub

    Private Sub txtLG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLG.TextChanged
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
            txtLG.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The double check box only reruns the design; it changes no enabled states and does not
    ''' redraw the sketch.
    ''' </summary>
    Private Sub ChkIsDoubleD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkIsDoubleD.CheckedChanged
        SetConnection()
        If AffterSetConn Then
            Connection.DoDesign()
            RealTimeDXF1()
        End If
    End Sub
End Class
End Namespace
