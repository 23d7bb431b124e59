Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' The report, drawing and failed-check jobs, each run from the main window with its dialog
''' answered like a user.
''' </summary>
Public Class WindowJobsTests
    ''' <summary>Runs click with the second tab (report and drawing buttons) selected.</summary>
    Private Shared Function OnSecondTab(f As frmMain, click As Action, reply As Func(Of Form, Boolean)) As List(Of String)
        ' The report and drawing buttons sit on the second tab, so that tab is selected for the
        ' click. The first tab is selected again afterwards for the other cases.
        f.TabControl1.SelectedTab = f.TabPage2
        Try
            ' reply returns False for a form it does not handle. Each caller asserts that the list
            ' Answer returns is empty.
            Return Dialogs.Answer(click, reply)
        Finally
            f.TabControl1.SelectedTab = f.TabPage1
        End Try
    End Function

    <Fact>
    Public Sub ReportShowsTheDesignResults()
        Dim f As frmMain = MainWindow.Open()
        ' The button and the menu item must each give the same results.
        For Each click As Action In {Sub() f.Button2.PerformClick(), Sub() f.نمایشگزارشToolStripMenuItem.PerformClick()}
            Dim record As clsDesignResults = Nothing
            Dim unexpected As List(Of String) = OnSecondTab(f, click,
                Function(dialog)
                    Dim report As frmReportView = TryCast(dialog, frmReportView)
                    If report Is Nothing Then Return False
                    ' Single fails the case unless the report holds exactly one results record.
                    record = DirectCast(report.CrystalReportViewer1.ReportSource, ReportDocument).DataSource.Cast(Of clsDesignResults)().Single()
                    report.Close()
                    Return True
                End Function)
            Assert.Empty(unexpected)
            Assert.Equal("IPE400", record.BeamName)
            Assert.Equal("IPB300", record.ColumnName)
            ' The report writes ratios with a space before %, unlike the status-bar text.
            Assert.Equal("24.5 %", record.WRatio)
            Assert.Equal("271.5 %", record.DoublierRatio)
            Assert.Equal(264.8, record.W_L1)
            Assert.Equal(12, record.e_beamtoCol)
        Next
    End Sub

    <Fact>
    Public Sub SavedDrawingCarriesTheDesignValues()
        Dim f As frmMain = MainWindow.Open()
        For Each click As Action In {Sub() f.Button4.PerformClick(), Sub() f.ذخیرهنقشهToolStripMenuItem.PerformClick()}
            ' A fresh temp path for each run keeps the two saves apart, and the file is deleted
            ' once it has been read.
            Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".dxf")
            ' The save dialog: type the file name into its editable box and press Save.
            Dim unexpected As List(Of String) = OnSecondTab(f, click,
                Function(dialog)
                    ' The file name box is taken as the first editable combo, and the Save button
                    ' is found by its text. Returning False leaves an unmatched form to Answer.
                    Dim name As ComboBox = dialog.Controls.OfType(Of ComboBox)().FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                    Dim save As Button = dialog.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text = "Save")
                    If name Is Nothing OrElse save Is Nothing Then Return False
                    name.Text = path
                    save.PerformClick()
                    Return True
                End Function)
            Assert.Empty(unexpected)
            Dim lines As String() = IO.File.ReadAllLines(path)
            IO.File.Delete(path)
            ' Each TEXT entity's string follows its group code 1.
            Dim texts = lines.Skip(1).Where(Function(l, i) lines(i) = "1")
            Assert.Equal({"IPE400", "IPB300", "264.8X79.44X8.6", "L80X10X264.8", "L100X14X126", "2X126X240X120X8.6X8.6",
                          "720X256.95X192.7125X15.525", "208X289X19.40625", "208X400X7.7",
                          "6.45", "8.6", "6.075", "11.475", "15.525", "10.8675", "5.005", "5.005X208"}, texts)
        Next
    End Sub

    <Fact>
    Public Sub ErrorListHoldsTheFailedChecks()
        Dim f As frmMain = MainWindow.Open()
        Dim failed As String = Nothing
        Dim unexpected As List(Of String) = Dialogs.Answer(Sub() f.Button5.PerformClick(),
            Function(dialog)
                Dim list As frmErrList = TryCast(dialog, frmErrList)
                If list Is Nothing Then Return False
                ' Collects the check numbers of the rows marked failed, in grid order, for
                ' comparison with ErrorListStr.
                failed = String.Join(",", list.DataGridView1.Rows.Cast(Of DataGridViewRow)().
                    Where(Function(r) "خطا".Equals(r.Cells(3).Value)).Select(Function(r) r.Cells(0).Value))
                list.Button1.PerformClick()
                Return True
            End Function)
        Assert.Empty(unexpected)
        Assert.Equal("16,44,59,63,64", f.Connection.ErrorListStr)
        ' The list dialog must mark as failed exactly the checks that ErrorListStr lists.
        Assert.Equal(f.Connection.ErrorListStr, failed)
    End Sub
End Class
