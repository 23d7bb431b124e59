Namespace ConnectionDesign
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRatio
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Zg1 = New ZedGraph.ZedGraphControl()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Zg1
        '
        Me.Zg1.Location = New System.Drawing.Point(12, 12)
        Me.Zg1.Name = "Zg1"
        Me.Zg1.ScrollGrace = 0.0R
        Me.Zg1.ScrollMaxX = 0.0R
        Me.Zg1.ScrollMaxY = 0.0R
        Me.Zg1.ScrollMaxY2 = 0.0R
        Me.Zg1.ScrollMinX = 0.0R
        Me.Zg1.ScrollMinY = 0.0R
        Me.Zg1.ScrollMinY2 = 0.0R
        Me.Zg1.Size = New System.Drawing.Size(624, 335)
        Me.Zg1.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(656, 337)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(10, 10)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'frmRatio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.Button1
        Me.ClientSize = New System.Drawing.Size(648, 352)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Zg1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRatio"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.Text = "نسبت تنش قطعه اتصال"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Zg1 As ZedGraph.ZedGraphControl
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
End Namespace
