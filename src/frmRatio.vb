' Shows a bar chart of stress ratios in a ZedGraph control. The constructor stores the
' percentages, bar labels and title, and the Load event builds the chart from them, so the data
' must be passed in before the form is shown.
Imports ZedGraph

Namespace ConnectionDesign
Public Class frmRatio
    Dim RatioPercent() As Double
    Dim Ratiolabels() As String
    Dim RatioNumber As Integer
    Dim TitleText As String

    Private Sub frmRatio_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateGraph()
    End Sub

    Private Sub CreateGraph()
        Dim GP As GraphPane
        GP = Me.Zg1.GraphPane

        GP.Title.Text = Me.TitleText
        GP.Title.FontSpec.Size = 22
        GP.Title.FontSpec.FontColor = Color.Gray
        GP.XAxis.Title.Text = "نوع تنش"
        GP.YAxis.Title.Text = "نسبت تنش %"
        GP.XAxis.Title.FontSpec.Size = 17
        GP.YAxis.Title.FontSpec.Size = 17


        ' No X values are given, so the bars are placed by position and named by Ratiolabels on a
        ' text axis. The label array should line up with RatioPercent, one entry per bar.
        Dim myCurve As BarItem = GP.AddBar("Curve 1", Nothing, Me.RatioPercent, System.Drawing.Color.Red)

        myCurve.Bar.Fill = New Fill(Color.FromArgb(48, 99, 162), Color.FromArgb(60, 123, 198), Color.FromArgb(48, 99, 162))
        GP.XAxis.MajorTic.IsBetweenLabels = True
        GP.XAxis.Scale.TextLabels = Me.Ratiolabels
        GP.XAxis.Type = AxisType.Text
        GP.Legend.IsVisible = False

        GP.Chart.Fill = New Fill(Color.White, Color.FromArgb(255, 255, 166), 90.0F)

        ' AxisChange recomputes the axis scales after the bars and labels are set, so the scales
        ' match the new data.
        Zg1.AxisChange()
    End Sub

    Public Sub New(ByVal MyRatioNum As Integer, ByVal MyRatioPercents() As Double, ByVal MyLabels() As String, ByVal MyTitleText As String)
        MyBase.New()
        Me.InitializeComponent()
        Me.RatioNumber = MyRatioNum
        Me.RatioPercent = MyRatioPercents
        Me.Ratiolabels = MyLabels
        Me.TitleText = MyTitleText
    End Sub

    Private Sub frmRatio_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Keeps the graph 40 pixels narrower and 55 pixels shorter than the form as it is resized.
        Zg1.Width = Me.Width - 40
        Zg1.Height = Me.Height - 55
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Zg1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Zg1.Load

    End Sub
End Class
End Namespace
