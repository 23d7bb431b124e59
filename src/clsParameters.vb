Namespace ConnectionDesign
''' <summary>
''' Types shared by the connection classes: section and plate records, section families and the
''' design method.
''' </summary>
Public Class clsParameters

    Public Structure SSection
        Public Name As String
        Public H As Double
        Public B As Double
        Public tf As Double
        Public tw As Double
        Public k As Double
        Public s As Double
        Public W As Double
        Public e As Double
        Public type As Sectype
    End Structure

    Public Structure SPlate
        Public B As Double
        Public L As Double
        Public t As Double
    End Structure

    ''' <summary>
    ''' Section families. IShape, DoupleIShape and BoxShape are the seismic connector's names for
    ''' I, II and Box.
    ''' </summary>
    Public Enum Sectype
        I = 0
        II = 1
        UU = 2
        Box = 3
        TubeShape = 4
        IShape = I
        DoupleIShape = II
        BoxShape = Box
    End Enum

    Public Enum eDesignType
        ASD
        LRFD
    End Enum

    Public Shared Function get_tBBasedAngle(ByVal t As Double, ByVal B As Double) As SSection
        Return clsSharedParam.tBBasedAngle(t, B)
    End Function

End Class
End Namespace
