Namespace ConnectionDesign
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
#Region "Fields and Controls"



#End Region

End Class
End Namespace
