''' <summary>
''' Opening the main window must give the default design: an IPE400 beam, an IPB300 column, the two
''' status-bar ratios, and failed checks 16,44,59,63,64.
''' </summary>
Public Class StartupTests
    <Fact>
    Public Sub StartShowsTheDefaultDesign()
        Dim f As frmMain = MainWindow.Open()
        Assert.Equal("IPE400", f.Connection.BeamSection.Name)
        Assert.Equal("IPB300", f.Connection.ColumnSection.Name)
        Assert.Equal("ظرفیت تنش اتصال جان24.5%", f.ToolStripStatusLabel1.Text)
        Assert.Equal("ظرفیت تنش ورق مضاعف271.5%", f.ToolStripStatusLabel5.Text)
        Assert.Equal("16,44,59,63,64", f.Connection.ErrorListStr)
    End Sub
End Class
