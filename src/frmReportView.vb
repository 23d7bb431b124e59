' Shows a Crystal report for one design result. The constructor loads TheReport.rpt from the
' application folder and binds it to a one-item list holding the result. The document is kept only
' on success and is closed and disposed when the form is disposed.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Namespace ConnectionDesign
Public Class frmReportView
    Private mReport As ReportDocument

    Private Sub CrystalReportViewer1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CrystalReportViewer1.Load

    End Sub
    Public Sub New(ByVal Res As clsDesignResults)
        MyBase.New()
        Me.InitializeComponent()
        'Insert the Report
        Dim cr As ReportDocument = Nothing
        Dim reportname As String
        reportname = ""
        Dim TheArray As New ArrayList
        ' SetDataSource is given a collection, so the single result object is wrapped in a list.
        TheArray.Add(Res)

        reportname = Application.StartupPath & "\TheReport.rpt"


        Try
            cr = New ReportDocument()
            cr.Load(reportname)
            cr.SetDataSource(TheArray)
            CrystalReportViewer1.ReportSource = cr
            mReport = cr

        Catch ex As Exception
            ' On failure the partly loaded document is released here and mReport stays Nothing, so
            ' the Disposed handler has nothing to release a second time.
            If cr IsNot Nothing Then
                cr.Close()
                cr.Dispose()
            End If
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub frmReportView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub frmReportView_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        If mReport IsNot Nothing Then
            mReport.Close()
            mReport.Dispose()
            mReport = Nothing
        End If
    End Sub
End Class
End Namespace
