' Stand-in for the Crystal Reports engine and viewer, which no package registry serves. It is a plain
' stand-in for a report renderer, not the product: the viewer lists, for each record of the report's
' data source, each public property's name and value.
Imports System.Collections
Imports System.Text

Namespace CrystalDecisions.CrystalReports.Engine
    Public Class ReportDocument
        Inherits System.ComponentModel.Component

        Public FileName As String
        Public DataSource As IEnumerable

        Public Sub Load(ByVal path As String)
            FileName = path
        End Sub

        Public Sub SetDataSource(ByVal list As IEnumerable)
            DataSource = list
        End Sub

        ''' <summary>Lets go of the loaded report and its data.</summary>
        Public Sub Close()
            FileName = Nothing
            DataSource = Nothing
        End Sub

        ''' <summary>One block a record, one line a public property: "Name: value".</summary>
        Public Function Render() As String
            Dim text As New StringBuilder
            If DataSource Is Nothing Then Return ""
            For Each record As Object In DataSource
                For Each p As Reflection.PropertyInfo In record.GetType().GetProperties()
                    If p.GetIndexParameters().Length = 0 Then text.AppendLine(p.Name & ": " & Convert.ToString(p.GetValue(record, Nothing)))
                Next
                text.AppendLine()
            Next
            Return text.ToString()
        End Function
    End Class
End Namespace

Namespace CrystalDecisions.Windows.Forms
    Public Class CrystalReportViewer
        Inherits UserControl

        Private ReadOnly Page As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .WordWrap = False, .Dock = DockStyle.Fill}
        Private Source As Object
        Public Property ActiveViewIndex As Integer
        Public Property DisplayGroupTree As Boolean
        Public Property SelectionFormula As String
        Public Property ViewTimeSelectionFormula As String

        Public Sub New()
            Controls.Add(Page)
        End Sub

        Public Property ReportSource As Object
            Get
                Return Source
            End Get
            Set(ByVal value As Object)
                Source = value
                Dim report As CrystalDecisions.CrystalReports.Engine.ReportDocument = TryCast(value, CrystalDecisions.CrystalReports.Engine.ReportDocument)
                Page.Text = If(report Is Nothing, "", report.Render())
            End Set
        End Property
    End Class
End Namespace
