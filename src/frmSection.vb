' Lets the user pick a steel section from the shared section list for a beam, a column or a second
' beam and edit its dimensions before storing them on frmMain.Connection. The constructor's two
' flags choose the target: IsForSecondBeam selects BeamSection1, otherwise IsForBeam selects
' BeamSection over ColumnSection. On Shown the list is filled, the picture is chosen and the
' stored section is loaded into the text boxes. Picking another list entry reloads the boxes from
' the shared table, and OK writes them back through SetConnection or SetConnection1.
Namespace ConnectionDesign
Public Class frmSection

  ''' <summary>
  ''' Adds section names in index order, from 0 to SectionNumber - 1.
  ''' </summary>
  Private Sub FillComboBox()
    ' Expects Sections to hold at least SectionNumber entries.
    For i As Integer = 0 To clsSharedParam.SectionNumber - 1 Step 1
      ComboBox1.Items.Add(clsSharedParam.Sections(i).Name)
    Next
  End Sub

  ''' <summary>
  ''' LSet pads or cuts the combo text to two characters, so only the name's prefix picks the image.
  ''' The image's Tag carries the Sectype that SetConnection later stores. A prefix matching none of
  ''' the four keeps the current image.
  ''' </summary>
  Private Sub SetPicture()
    If LSet(ComboBox1.Text, 2) = "IP" Then
      PictureBox1.Image = My.Resources.IPE_B
      PictureBox1.Image.Tag = Sectype.I
    ElseIf LSet(ComboBox1.Text, 2) = "2I" Then
      PictureBox1.Image = My.Resources._2IPE_B
      PictureBox1.Image.Tag = Sectype.II

    ElseIf LSet(ComboBox1.Text, 2) = "2U" Then
      PictureBox1.Image = My.Resources._2UNP
      PictureBox1.Image.Tag = Sectype.UU
    ElseIf LSet(ComboBox1.Text, 2) = "Bo" Then
      PictureBox1.Image = My.Resources.Box
      PictureBox1.Image.Tag = Sectype.Box
    End If
  End Sub

  Private Sub frmSection_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
    FillComboBox()
    SetPicture()
    If IsForSecondBeam = False Then
      ' Setting ComboBox1.Text first matters: when the name matches a list item, selecting it
      ' raises SelectedIndexChanged, which loads the table values and zeroes e. The stored values
      ' assigned right after then overwrite them.
      SetValuesPrimary()
    Else
      SetValuesPrimary1()
    End If
  End Sub

  ''' <summary>
  ''' CDbl raises an exception on text that is not a number. e goes through Val, which reads only a
  ''' leading number and gives 0 otherwise. The section type is taken from the picture tag.
  ''' </summary>
  Private Sub SetConnection()
    If IsForBeam Then

      frmMain.Connection.BeamSection.Name = ComboBox1.Text
      frmMain.Connection.BeamSection.H = CDbl(txtH.Text)
      frmMain.Connection.BeamSection.B = CDbl(txtB.Text)
      frmMain.Connection.BeamSection.tf = CDbl(txttf.Text)
      frmMain.Connection.BeamSection.tw = CDbl(txttw.Text)
      frmMain.Connection.BeamSection.k = CDbl(txtk.Text)
      frmMain.Connection.BeamSection.e = Val(txte.Text)
      frmMain.Connection.BeamSection.s = CDbl(txtS.Text)
      frmMain.Connection.BeamSection.W = CDbl(txtW.Text)
      frmMain.Connection.BeamSection.type = PictureBox1.Image.Tag
    Else
      frmMain.Connection.ColumnSection.Name = ComboBox1.Text
      frmMain.Connection.ColumnSection.H = CDbl(txtH.Text)
      frmMain.Connection.ColumnSection.B = CDbl(txtB.Text)
      frmMain.Connection.ColumnSection.tf = CDbl(txttf.Text)
      frmMain.Connection.ColumnSection.tw = CDbl(txttw.Text)
      frmMain.Connection.ColumnSection.k = CDbl(txtk.Text)
      frmMain.Connection.ColumnSection.e = Val(txte.Text)
      frmMain.Connection.ColumnSection.s = CDbl(txtS.Text)
      frmMain.Connection.ColumnSection.W = CDbl(txtW.Text)
      frmMain.Connection.ColumnSection.type = PictureBox1.Image.Tag
    End If
  End Sub

  ''' <summary>
  ''' Same conversions as SetConnection, but always into BeamSection1.
  ''' </summary>
  Private Sub SetConnection1()
    frmMain.Connection.BeamSection1.Name = ComboBox1.Text
    frmMain.Connection.BeamSection1.H = CDbl(txtH.Text)
    frmMain.Connection.BeamSection1.B = CDbl(txtB.Text)
    frmMain.Connection.BeamSection1.tf = CDbl(txttf.Text)
    frmMain.Connection.BeamSection1.tw = CDbl(txttw.Text)
    frmMain.Connection.BeamSection1.k = CDbl(txtk.Text)
    frmMain.Connection.BeamSection1.e = Val(txte.Text)
    frmMain.Connection.BeamSection1.s = CDbl(txtS.Text)
    frmMain.Connection.BeamSection1.W = CDbl(txtW.Text)
    frmMain.Connection.BeamSection1.type = PictureBox1.Image.Tag
  End Sub

  Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
    SetPicture()
    SetValues()
  End Sub

  ''' <summary>
  ''' Fills the boxes only when the lookup returns a non-empty Name. The derived boxes show H minus
  ''' two flange or k thicknesses, so H = 300 and tf = 10.7 give 278.6. e restarts at 0 because
  ''' table sections have no offset.
  ''' </summary>
  Private Sub SetValues()
    If clsSharedParam.Section(ComboBox1.Text).Name <> "" Then
      txtH.Text = clsSharedParam.Section(ComboBox1.Text).H
      txtB.Text = clsSharedParam.Section(ComboBox1.Text).B
      txttf.Text = clsSharedParam.Section(ComboBox1.Text).tf
      txttw.Text = clsSharedParam.Section(ComboBox1.Text).tw
      txtk.Text = clsSharedParam.Section(ComboBox1.Text).k
      txtS.Text = clsSharedParam.Section(ComboBox1.Text).s
      txtW.Text = clsSharedParam.Section(ComboBox1.Text).W
      txtH2tf.Text = clsSharedParam.Section(ComboBox1.Text).H - 2 * clsSharedParam.Section(ComboBox1.Text).tf
      txtH2k.Text = clsSharedParam.Section(ComboBox1.Text).H - 2 * clsSharedParam.Section(ComboBox1.Text).k
      txte.Text = 0
    End If
  End Sub

  ''' <summary>
  ''' Shows the stored beam or column section with its saved e, unlike SetValues, which resets e.
  ''' </summary>
  Private Sub SetValuesPrimary()
    If IsForBeam Then
      ComboBox1.Text = frmMain.Connection.BeamSection.Name
      txtH.Text = frmMain.Connection.BeamSection.H
      txtB.Text = frmMain.Connection.BeamSection.B
      txttf.Text = frmMain.Connection.BeamSection.tf
      txttw.Text = frmMain.Connection.BeamSection.tw
      txtk.Text = frmMain.Connection.BeamSection.k
      txtS.Text = frmMain.Connection.BeamSection.s
      txtW.Text = frmMain.Connection.BeamSection.W
      txtH2tf.Text = frmMain.Connection.BeamSection.H - 2 * frmMain.Connection.BeamSection.tf
      txtH2k.Text = frmMain.Connection.BeamSection.H - 2 * frmMain.Connection.BeamSection.k
      txte.Text = frmMain.Connection.BeamSection.e
    Else
      ComboBox1.Text = frmMain.Connection.ColumnSection.Name
      txtH.Text = frmMain.Connection.ColumnSection.H
      txtB.Text = frmMain.Connection.ColumnSection.B
      txttf.Text = frmMain.Connection.ColumnSection.tf
      txttw.Text = frmMain.Connection.ColumnSection.tw
      txtk.Text = frmMain.Connection.ColumnSection.k
      txtS.Text = frmMain.Connection.ColumnSection.s
      txtW.Text = frmMain.Connection.ColumnSection.W
      txtH2tf.Text = frmMain.Connection.ColumnSection.H - 2 * frmMain.Connection.ColumnSection.tf
      txtH2k.Text = frmMain.Connection.ColumnSection.H - 2 * frmMain.Connection.ColumnSection.k
      txte.Text = frmMain.Connection.ColumnSection.e
    End If
  End Sub

  Private Sub SetValuesPrimary1()
    ComboBox1.Text = frmMain.Connection.BeamSection1.Name
    txtH.Text = frmMain.Connection.BeamSection1.H
    txtB.Text = frmMain.Connection.BeamSection1.B
    txttf.Text = frmMain.Connection.BeamSection1.tf
    txttw.Text = frmMain.Connection.BeamSection1.tw
    txtk.Text = frmMain.Connection.BeamSection1.k
    txtS.Text = frmMain.Connection.BeamSection1.s
    txtW.Text = frmMain.Connection.BeamSection1.W
    txtH2tf.Text = frmMain.Connection.BeamSection1.H - 2 * frmMain.Connection.BeamSection1.tf
    txtH2k.Text = frmMain.Connection.BeamSection1.H - 2 * frmMain.Connection.BeamSection1.k
    txte.Text = frmMain.Connection.BeamSection1.e

  End Sub

  ''' <summary>
  ''' Records e on entry so the Leave handler can tell how much it changed.
  ''' </summary>
  Private Sub txte_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txte.Enter
    Current_e = Val(txte.Text)
  End Sub

  ''' <summary>
  ''' Value of txte when it last received focus.
  ''' </summary>
  Dim Current_e As Double
  ''' <summary>
  ''' For the II and UU types, B includes the offset e. The old e is taken out and the new one
  ''' added. Example: B = 200, old e = 10, new e = 20 gives dblB = 95 and B = 190 + 20 = 210. Other
  ''' types leave B as it is.
  ''' </summary>
  Private Sub txte_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txte.Leave
    If PictureBox1.Image.Tag = Sectype.II Or PictureBox1.Image.Tag = Sectype.UU Then
      Dim dblB As Double
      dblB = (txtB.Text - Current_e) / 2
      txtB.Text = (dblB * 2) + Val(txte.Text)
    End If
  End Sub

  ''' <summary>
  ''' Writes the section, then for beam or column shows its name on the matching frmMain button. The
  ''' second beam has no button updated here.
  ''' </summary>
  Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
    If IsForSecondBeam = False Then
      SetConnection()
      If IsForBeam Then
        frmMain.BtnBeam.Text = ComboBox1.Text
      Else
        frmMain.BtnCol.Text = ComboBox1.Text
      End If
    Else
      SetConnection1()
      frmMain.Connection.BeamSection1.Name = ComboBox1.Text
    End If


    Me.Close()
  End Sub

  ''' <summary>
  ''' Chooses beam over column when IsForSecondBeam is False.
  ''' </summary>
  Dim IsForBeam As Boolean
  ''' <summary>
  ''' When True, every load and save uses BeamSection1, whatever IsForBeam says.
  ''' </summary>
  Dim IsForSecondBeam As Boolean
  Public Sub New(ByVal MyIsForBeam As Boolean, Optional ByVal MyIsForSecondBeam As Boolean = False)

    ' This call is required by the Windows Form Designer.
    InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.
    IsForBeam = MyIsForBeam
    IsForSecondBeam = MyIsForSecondBeam
  End Sub

  ''' <summary>
  ''' Closes without writing anything back, so frmMain.Connection keeps its previous section.
  ''' </summary>
  Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancle.Click
    Me.Close()
  End Sub
End Class
End Namespace
