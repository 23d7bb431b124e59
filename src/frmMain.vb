' Declares the main window's designer-generated half: the controls wired with WithEvents, a set of
' public fields that hold calculation and drawing-file state for other code to read and write, and
' the Dispose override that releases the form's component container. The fields are plain
' variables with no logic attached, so whatever assigns them must do so before anything reads
' them. Dispose is the only method here, and it runs when the form is closed or disposed.
Imports ZedGraph
Imports ConnectionDesign.clsConnection
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.IO
Namespace ConnectionDesign
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets any method with a Handles clause naming one of these controls receive its
    ''' events; assigning a different control to the field moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents Pic_stf_vert_DC As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_stf_Vert_L3 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_stf_Vert_L5 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_stfVert As System.Windows.Forms.PictureBox
    Friend WithEvents Num_F_BetaTop As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbl_F_Betat As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents txtLp As System.Windows.Forms.TextBox
    Friend WithEvents lblLp As System.Windows.Forms.Label
    Friend WithEvents lnkEndPlRatioAvg As System.Windows.Forms.LinkLabel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Pic_EndPl_L6 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_EndPl_PlBot As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_EndPl_Lp As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_EndPl_L7 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_EndPl_DD As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_EndPl_PlTop As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_EndPl_DE As System.Windows.Forms.PictureBox
    Friend WithEvents lnkContinutyRatioAvg As System.Windows.Forms.LinkLabel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Pic_ContinuetyPlate_DF As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_ContinuetyPlate As System.Windows.Forms.PictureBox
    Friend WithEvents ChkIsDoubleD As System.Windows.Forms.CheckBox
    Friend WithEvents lnkDoublerRatioAvg As System.Windows.Forms.LinkLabel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Pic_DblPlate_DG As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_DblPlate_td As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' ToolTip1 is a component rather than a control, so it is the kind of object the components
    ''' container exists to dispose.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents راهنماToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents یادداشتهایفنیToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents راهنماینرمافزارToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents دربارهToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents دربارهنرمافزارToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    ''' <summary>
    ''' The dialog only returns a chosen path; the code that shows it must write the file itself.
    ''' </summary>
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents راهنماToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents یادداشتهایفنیToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents راهنماینرمافزارToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents وبسایتنرمافزارToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents دربارهToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents دربارهنرمافزارToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PicDesignIsGood1 As PictureBox
    Friend WithEvents PicDesignIsGood2 As PictureBox
    Friend WithEvents PicDXF As PictureBox
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents بToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents تحلیلخطاهاToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents یToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents نمایشگزارشToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ذخیرهنقشهToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoLRFD As System.Windows.Forms.RadioButton
    Friend WithEvents rdoASD As System.Windows.Forms.RadioButton
    Friend WithEvents Label14 As System.Windows.Forms.Label

    ''' <summary>
    ''' These public fields carry no validation, so any code holding a reference to the form can
    ''' change them at any time.
    ''' </summary>
    Public Connection As clsConnection
    ''' <summary>
    ''' A Boolean field starts as False until code sets it.
    ''' </summary>
    Public AffterSetConn As Boolean
    ''' <summary>
    ''' V, M and M2 start at 0.0, so a read before assignment yields zero rather than an error.
    ''' </summary>
    Public V As Double
    Public M As Double
    Public ImageName As String
    ''' <summary>
    ''' Dim at class level makes this field Private, unlike the Public fields around it.
    ''' </summary>
    Dim timecounter As Integer
    Public M2 As Double
    ''' <summary>
    ''' The array is Nothing until it is created or ReDim'd, so indexing it earlier throws
    ''' NullReferenceException.
    ''' </summary>
    Public Bool() As Boolean
    ''' <summary>
    ''' The list is also Nothing until something assigns a New List(Of String).
    ''' </summary>
    Public linesDXF As List(Of String)
    ''' <summary>
    ''' Dispose below releases only the components container, so whatever code opens this reader has
    ''' to close it.
    ''' </summary>
    Public reader As StreamReader
    Public line As String
    Public RES As clsDesignResults
    Public TempDXFPath As String
    Public TempDXFPath_1 As String

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block ensures the base class is disposed even if disposing the components
        ' throws.
        Try
            ' disposing is False on the finalizer path, where managed objects must not be touched.
            ' components is Nothing when no component was ever added to it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form disposal releases the window handle and disposes the child controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
