Namespace ConnectionDesign
''' <summary>
''' The About box: the application's title, version and copyright.
''' </summary>
Public NotInheritable Class About

    ''' <summary>
    ''' Each time the form loads, the labels are filled from the assembly's information attributes.
    ''' The window title becomes "About" followed by the application title.
    ''' </summary>
    Private Sub About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = String.Format("About {0}", My.Application.Info.Title)
        Me.LabelProductName.Text = My.Application.Info.ProductName
        Me.LabelVersion.Text = String.Format("Version {0}", My.Application.Info.Version.ToString)
        Me.LabelCopyright.Text = My.Application.Info.Copyright
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

End Class
End Namespace
