<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The main window as the program creates it: frmMain's default instance, shown, with its
''' default design computed by Form1_Load. The Calbevan dialog that frmMain shows on its first
''' run is closed with its OK button, as the user does.
''' </summary>
Module MainWindow
    Function Open() As frmMain
        Dim f As frmMain = Global.My.MyProject.Forms.frmMain
        If f.Visible Then Return f
        Dim closer As New Timer With {.Interval = 50}
        AddHandler closer.Tick, Sub()
                                    For Each dialog As Calbevan In Application.OpenForms.OfType(Of Calbevan)().ToList()
                                        dialog.OKButton.PerformClick()
                                    Next
                                End Sub
        closer.Start()
        f.Show()
        For i As Integer = 1 To 20
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Next
        closer.Stop()
        Return f
    End Function
End Module
