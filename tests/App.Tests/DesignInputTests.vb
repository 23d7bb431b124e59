''' <summary>
''' Inputs of the main window whose change re-runs the design.
''' </summary>
Public Class DesignInputTests
    ''' <summary>The seismic dialog that a switch opens for the default (seismic) design is cancelled.</summary>
    Private Shared Function CancelSeismic(dialog As Form) As Boolean
        ' Returning False for any other dialog makes Dialogs.Answer close it and record its title,
        ' which fails the Assert.Empty checks below.
        If Not TypeOf dialog Is frmSeismic Then Return False
        DirectCast(dialog, frmSeismic).btnCancle.PerformClick()
        Return True
    End Function

    <Fact>
    Public Sub SwitchingToLrfdRerunsTheDesign()
        Dim f As frmMain = MainWindow.Open()
        Dim asd As String = f.ToolStripStatusLabel1.Text
        Try
            ' Assert.Empty also fails if any dialog was still open after the five-second limit,
            ' since Answer records its title too.
            Assert.Empty(Dialogs.Answer(Sub() f.rdoLRFD.PerformClick(), AddressOf CancelSeismic))
            Assert.Equal(clsParameters.eDesignType.LRFD, f.Connection.DsignType)
            Assert.Equal("ظرفیت تنش اتصال جان16.3%", f.ToolStripStatusLabel1.Text)
        Finally
            ' Switching back to ASD in Finally leaves the window as it started, even if an assert
            ' above failed, and the status text is then compared with its earlier value.
            Assert.Empty(Dialogs.Answer(Sub() f.rdoASD.PerformClick(), AddressOf CancelSeismic))
        End Try
        Assert.Equal(asd, f.ToolStripStatusLabel1.Text)
    End Sub

    <Fact>
    Public Sub ChangingLcRerunsTheDesign()
        Dim f As frmMain = MainWindow.Open()
        Dim start As String = f.ToolStripStatusLabel4.Text
        Try
            ' The redesign is expected from setting Text alone; no handler is called by hand.
            f.txtLC.Text = "150"
            Assert.Equal(150, f.Connection.SeismicConnector.ContinutyPlate.L)
            Assert.NotEqual(start, f.ToolStripStatusLabel4.Text)
        Finally
            f.txtLC.Text = "208"
        End Try
        Assert.Equal(start, f.ToolStripStatusLabel4.Text)
    End Sub

    <Fact>
    Public Sub AssumedButtonRestoresTheDefaults()
        Dim f As frmMain = MainWindow.Open()
        Dim start As String = f.ToolStripStatusLabel1.Text
        f.txte.Text = "20"
        Try
            Assert.NotEqual(start, f.ToolStripStatusLabel1.Text)
            f.btnAssumed.PerformClick()
            ' Twelve is the e default that SetSectionBasedParameters writes into txte.
            Assert.Equal(12, f.Connection.e)
            Assert.Equal(start, f.ToolStripStatusLabel1.Text)
        Finally
            f.txte.Text = "12"
        End Try
    End Sub

    <Fact>
    Public Sub AThinPanelZoneIsFlagged()
        Dim f As frmMain = MainWindow.Open()
        Dim start As String = f.txttd.Text
        Try
            f.txttd.Text = "5"
            ' Split gives whole codes, so Contains matches "62" exactly and not "162".
            Assert.Contains("62", f.Connection.ErrorListStr.Split(","c))
        Finally
            f.txttd.Text = start
        End Try
    End Sub

    <Fact>
    Public Sub ClearingTheLoadOrEccentricityBoxKeepsTheDesignRunning()
        Dim f As frmMain = MainWindow.Open()
        Dim v As Double = f.V, m As Double = f.M, start As String = f.txtM.Text
        Try
            ' Cleared boxes must leave the stored V and M at their earlier values rather than
            ' reset them.
            f.txtV.Text = ""
            f.txtM.Text = ""
            Assert.Equal(v, f.V)
            Assert.Equal(m, f.M)
            f.txte.Text = ""
            Assert.Equal(0, f.Connection.e)
        Finally
            ' Restoring the defaults rewrites txtM with one-decimal formatting, so its text can
            ' match the starting value exactly.
            f.btnAssumed.PerformClick()
        End Try
        Assert.Equal(start, f.txtM.Text)
        Assert.Equal(12, f.Connection.e)
    End Sub
End Class
