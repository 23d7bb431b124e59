Namespace ConnectionDesign
''' <summary>
''' The dialog frmMain shows on every tenth run; the user closes it with OK.
''' </summary>
Public Class Calbevan

End Class
End Namespace
