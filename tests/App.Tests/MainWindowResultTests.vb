''' <summary>
''' What the main window shows for one input each: layouts, section types, the error list, the
''' report, the angle list, the continuity plate check and the section dialog. Each case puts back
''' what it changes.
''' </summary>
Public Class MainWindowResultTests

    ''' <summary>
    ''' Clicks a main-window button that opens a modal dialog of type T, runs act on the dialog
    ''' once it is shown and closes it if act left it open, so the click can never block.
    ''' </summary>
    Private Shared Sub WithDialog(Of T As Form)(button As Button, act As Action(Of T))
        ' failure keeps an exception thrown by act inside the timer callback. An exception
        ' escaping a Tick handler would surface in the dialog's message loop rather than in the
        ' test, so it is held here and rethrown once the click returns.
        Dim failure As Exception = Nothing
        Dim ticks As Integer = 0
        ' The click shows the dialog modally, so PerformClick returns only after it closes. This
        ' timer ticks on the UI thread while the modal loop pumps messages, and that is how act
        ' reaches the dialog.
        Dim watcher As New Timer With {.Interval = 50}
        AddHandler watcher.Tick, Sub()
                                     For Each dialog As T In Application.OpenForms.OfType(Of T)().ToList()
                                         ' ticks counts each sighting of an open T. The first
                                         ' sighting is skipped, so act runs at the earliest on the
                                         ' next tick, after the dialog has finished showing.
                                         ticks += 1
                                         If ticks < 2 Then Continue For
                                         ' Stopping before act makes act run once, even if it
                                         ' pumps messages or is slow.
                                         watcher.Stop()
                                         Try
                                             act(dialog)
                                         Catch ex As Exception
                                             failure = ex
                                         End Try
                                         ' Closing a dialog that act left open ends the modal
                                         ' loop, so PerformClick returns even when an assertion in
                                         ' act failed partway.
                                         If dialog.Visible Then dialog.Close()
                                     Next
                                 End Sub
        watcher.Start()
        button.PerformClick()
        watcher.Stop()
        ' Capture rethrows with the stack trace of the assertion that failed inside act.
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
        ' Fewer than two sightings means act never ran, so the case fails rather than passing with
        ' no checks.
        Assert.True(ticks >= 2, "the dialog did not open")
    End Sub

    ''' <summary>Picks a section in frmSection as the user does: choose the name, edit, OK.</summary>
    Private Shared Sub PickSection(button As Button, name As String, Optional edit As Action(Of frmSection) = Nothing)
        ' The name is set first, then edit changes the boxes of the chosen section, and OK ends
        ' the dialog with those values.
        WithDialog(Of frmSection)(button, Sub(dialog)
                                              dialog.ComboBox1.Text = name
                                              If edit IsNot Nothing Then edit(dialog)
                                              dialog.btnOk.PerformClick()
                                          End Sub)
    End Sub

    <Fact>
    Public Sub LayoutsThirteenAndTwentyTwoRecordTheirDrawingCodes()
        ' Every case shares frmMain's single default instance, which is why each case puts back
        ' what it changes.
        Dim f As frmMain = MainWindow.Open()
        Try
            f.rdoIsWL.Checked = True
            f.rdoIsDiagDoubler.Checked = True
            f.chkHaveFCon.Checked = False
            ' The drawing code is read right after the controls change, with no button pressed, so
            ' their change handlers must update Connection at once.
            Assert.Equal("13", f.Connection.ImageName)
            f.chkHaveFCon.Checked = True
            f.rdoIsFstf.Checked = True
            f.rdoIsTriSTF.Checked = True
            Assert.Equal("22", f.Connection.ImageName)
        Finally
            ' The layout options are set back so later cases do not inherit layout 22.
            f.chkHaveFCon.Checked = True
            f.rdoIvertSTF.Checked = True
            f.rdoIsFL.Checked = True
            f.rdoIsVertDoubler.Checked = True
            f.rdoIsWPL.Checked = True
        End Try
    End Sub

    <Fact>
    Public Sub EditingABeamSetsItsOwnTypeAndLeavesTheColumns()
        Dim f As frmMain = MainWindow.Open()
        Try
            PickSection(f.BtnBeam, "2IPE300")
            Assert.Equal(clsParameters.Sectype.II, f.Connection.BeamSection.type)
            Assert.Equal(clsParameters.Sectype.I, f.Connection.ColumnSection.type)

            ' No button opens the second-beam dialog; it is created as frmMain creates the others.
            Dim second As New frmSection(True, True)
            ' Showing the form and pumping messages once lets its load handling run before its
            ' combo box is set.
            second.Show()
            Application.DoEvents()
            second.ComboBox1.Text = "2IPE300"
            second.btnOk.PerformClick()
            ' This second-beam dialog writes BeamSection1 and again leaves the column alone.
            Assert.Equal(clsParameters.Sectype.II, f.Connection.BeamSection1.type)
            Assert.Equal(clsParameters.Sectype.I, f.Connection.ColumnSection.type)
        Finally
            ' A new beam re-applies the assumed parameters, which also resets the second beam.
            PickSection(f.BtnBeam, "IPE400")
        End Try
    End Sub

    <Fact>
    Public Sub ClearingTheOffsetOfADoubleBeamKeepsItsWidth()
        Dim f As frmMain = MainWindow.Open()
        Try
            ' Focus moves into the offset box, which is emptied, and then out of it, as a user
            ' tabbing would do, so its leave handling runs. The width must still read 300, and an
            ' empty offset is stored as 0.
            PickSection(f.BtnBeam, "2IPE300", Sub(dialog)
                                                  dialog.ActiveControl = dialog.txte
                                                  dialog.txte.Text = ""
                                                  dialog.ActiveControl = dialog.txtH
                                                  Assert.Equal("300", dialog.txtB.Text)
                                              End Sub)
            Assert.Equal(0, f.Connection.BeamSection.e)
        Finally
            PickSection(f.BtnBeam, "IPE400")
        End Try
    End Sub

    <Fact>
    Public Sub ADoubleColumnsWebsCarryTwiceOneWeb()
        Dim f As frmMain = MainWindow.Open()
        Try
            PickSection(f.BtnCol, "IPE300")
            ' The doubled comparison needs this object to keep the single column's values after
            ' the double column is picked.
            Dim one As clsSeismicConnector = f.Connection.SeismicConnector
            PickSection(f.BtnCol, "2IPE300")
            ' To 6 decimal places, Rw and FRbw for the double column must each be twice the single
            ' web's value.
            Assert.Equal(2 * one.Rw, f.Connection.SeismicConnector.Rw, 6)
            Assert.Equal(2 * one.FRbw, f.Connection.SeismicConnector.FRbw, 6)
        Finally
            PickSection(f.BtnCol, "IPB300")
        End Try
    End Sub

    <Fact>
    Public Sub ErrorListShowsCheck66()
        Dim f As frmMain = MainWindow.Open()
        Dim de As String = f.txtDE.Text
        Try
            ' A groove weld thicker than the end plate fails check 66.
            f.txtDE.Text = "30"
            ' Ending with ",66" means 66 is the last entry of the comma list, as a whole number.
            Assert.EndsWith(",66", f.Connection.ErrorListStr)
            WithDialog(Of frmErrList)(f.Button5, Sub(list)
                                                     ' The grid has a row for each of the 66 checks,
                                                     ' failed or not. Row 65 is check 66; cell 2 holds
                                                     ' strErrList(65) and cell 3 holds the failure mark.
                                                     Assert.Equal(66, list.DataGridView1.Rows.Count)
                                                     Dim row As DataGridViewRow = list.DataGridView1.Rows(65)
                                                     Assert.Equal("66", row.Cells(0).Value)
                                                     Assert.Equal(f.Connection.strErrList(65), row.Cells(2).Value)
                                                     Assert.Equal("خطا", row.Cells(3).Value)
                                                 End Sub)
        Finally
            f.txtDE.Text = de
        End Try
    End Sub

    <Fact>
    Public Sub EachErrorMessageTellsOfItsOwnCheck()
        Dim f As frmMain = MainWindow.Open()
        Dim angle As String = f.cmbWL.Text
        Dim length As String = f.txtL1.Text
        Try
            ' A short 3 mm web angle is overstressed in shear: check 10, the angle's stress ratio.
            f.rdoIsWL.Checked = True
            f.cmbWL.Text = "L20X3"
            f.txtL1.Text = "100"
            ' ErrListBool and strErrList are zero-based, so index 9 is check 10 and index 12 is
            ' check 13.
            Assert.True(f.Connection.ErrListBool(9))
            Assert.Equal("نسبت تنش در نبشی جان بیش از حد مجاز است", f.Connection.strErrList(9))
            Assert.Equal("عرض اتصال جان بزرگتر از عرض ستون است", f.Connection.strErrList(12))
            ' Checks 23 and 24 must not share one message.
            Assert.NotEqual(f.Connection.strErrList(22), f.Connection.strErrList(23))
        Finally
            f.txtL1.Text = length
            f.cmbWL.Text = angle
            f.rdoIsWPL.Checked = True
        End Try
    End Sub

    <Fact>
    Public Sub ReportBottomBetaFollowsItsBox()
        Dim f As frmMain = MainWindow.Open()
        Dim bottom As Decimal = f.Num_W_BetaBot.Value
        Try
            ' The NumericUpDown holds a Decimal. A results record built after the change must
            ' carry the new bottom beta as the Double 2.0.
            f.Num_W_BetaBot.Value = 2
            Assert.Equal(2.0, New clsDesignResults(f.Connection).W_betaB)
        Finally
            f.Num_W_BetaBot.Value = bottom
        End Try
    End Sub

    <Fact>
    Public Sub LargestAngleCanBeChosen()
        Dim f As frmMain = MainWindow.Open()
        Dim angle As String = f.cmbWL.Text
        Try
            ' The largest angle must be offered in the list, and typing its name must put it into
            ' the web connector.
            Assert.Contains("L200X24", f.cmbWL.Items.Cast(Of String)())
            f.cmbWL.Text = "L200X24"
            Assert.Equal("L200X24", f.Connection.WConnector.LSection.Name)
        Finally
            f.cmbWL.Text = angle
        End Try
    End Sub

    <Fact>
    Public Sub ThinContinuityPlateOnADoubleColumnFailsItsWidthCheck()
        Dim f As frmMain = MainWindow.Open()
        Try
            ' A double column whose web is over half its width (edited in the dialog) and a
            ' continuity plate 145 wide: the plate's outstand is 75, so 4.8 mm is under 75 / 15.
            PickSection(f.BtnCol, "2IPE300", Sub(dialog) dialog.txttw.Text = "160")
            f.txtBc.Text = "145"
            f.txttc.Text = "4.8"
            ' Splitting on commas matches 56 as a whole check number, not as digits inside another
            ' number.
            Assert.Contains("56", f.Connection.ErrorListStr.Split(","c))
        Finally
            PickSection(f.BtnCol, "IPB300")
        End Try
    End Sub

    <Fact>
    Public Sub SectionDialogShowsTheTableModuli()
        Dim f As frmMain = MainWindow.Open()
        ' Each double name must show twice the single profile's table value: 39400 becomes 78800
        ' for W, and 77300 becomes 154600 for S.
        WithDialog(Of frmSection)(f.BtnBeam, Sub(dialog)
                                                 dialog.ComboBox1.Text = "IPE100"
                                                 Assert.Equal("39400", dialog.txtW.Text)
                                                 dialog.ComboBox1.Text = "2IPE100"
                                                 Assert.Equal("78800", dialog.txtW.Text)
                                                 dialog.ComboBox1.Text = "IPE140"
                                                 Assert.Equal("77300", dialog.txtS.Text)
                                                 dialog.ComboBox1.Text = "2IPE140"
                                                 Assert.Equal("154600", dialog.txtS.Text)
                                                 dialog.btnCancle.PerformClick()
                                             End Sub)
    End Sub
End Class
