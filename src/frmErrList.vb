' Shows a dialog grid of 66 numbered design checks built from three parallel arrays supplied at
' construction. On Load the grid is rebuilt, and rows whose flag is True are coloured red and
' marked in the fourth column. Button1 closes the dialog.
Namespace ConnectionDesign
Public Class frmErrList

    ''' <summary>
    ''' These initial arrays are replaced by the caller's arrays in New.
    ''' </summary>
    Dim ErrList(65) As String
    Dim ErrListBool(65) As Boolean
    Dim DesignTypes(65) As String

    Private Sub FillDataGrid()
        DataGridView1.Rows.Clear()

        ' Always 66 rows, so each array passed to New needs at least 66 elements.
        For i = 0 To 65
            Me.DataGridView1.Rows.Add()
            ' Only failing rows get colours and the fourth-column text; passing rows keep default
            ' styling and an empty status cell.
            If ErrListBool(i) Then
                Me.DataGridView1.Rows(i).Cells(0).Style.BackColor = Color.DarkRed
                Me.DataGridView1.Rows(i).Cells(0).Style.ForeColor = Color.White
                Me.DataGridView1.Rows(i).Cells(1).Style.BackColor = Color.MistyRose
                Me.DataGridView1.Rows(i).Cells(1).Style.ForeColor = Color.DarkRed
                Me.DataGridView1.Rows(i).Cells(2).Style.BackColor = Color.MistyRose
                Me.DataGridView1.Rows(i).Cells(2).Style.ForeColor = Color.DarkRed
                Me.DataGridView1.Rows(i).Cells(3).Style.BackColor = Color.MistyRose
                Me.DataGridView1.Rows(i).Cells(3).Style.ForeColor = Color.DarkRed
                Me.DataGridView1.Rows(i).Cells(3).Value = "خطا"

            End If
            ' The first column shows a 1-based check number, so index 0 appears as 1.
            Me.DataGridView1.Rows(i).Cells(0).Value = (i + 1).ToString
            Me.DataGridView1.Rows(i).Cells(1).Value = DesignTypes(i)
            Me.DataGridView1.Rows(i).Cells(2).Value = ErrList(i)
        Next
        Me.Update()
    End Sub

    Private Sub frmErrList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DataGridView1.Rows.Clear()

        FillDataGrid()
    End Sub

    ''' <summary>
    ''' The arrays are stored by reference, so changes the caller makes before Load appear in the
    ''' grid.
    ''' </summary>
    Public Sub New(ByVal MyErrList() As Boolean, ByVal MyErListstr() As String, ByVal MyDesignType() As String)

        InitializeComponent()
        ErrListBool = MyErrList
        ErrList = MyErListstr
        DesignTypes = MyDesignType

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

End Class
End Namespace
