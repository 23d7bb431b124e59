Imports System.Data.OleDb
Imports System.Math
Imports ZedGraph

Namespace ConnectionDesign
Partial Public Class frmMain
    Inherits Form


    ''' <summary>
    ''' Picks the connection drawing from the form's check boxes and radio buttons, shows it in
    ''' PictureBox1 and stores its code in ImageName. Each of the 76 flags below is one combination
    ''' of options. There are 16 with only the W connection (2 plate types × doubler or not ×
    ''' ChkIsDoubleW × chkHaveGavi), 12 with only the F connection (3 layouts × doubler ×
    ''' chkHaveGavi) and 48 with both (2 × 3 × 2 × 2 × 2).
    ''' </summary>
    Private Sub SetConnectionPicture()
        ' The For loop overwrites this initial 0. All 76 flags are cleared here and each one is
        ' assigned again below, so after this method every flag reflects only the current control
        ' states and nothing from an earlier call.
        Dim b As Integer = 0
        ' Bool must hold at least 76 entries, because index 75 is read and written below and a
        ' shorter array throws IndexOutOfRangeException. Adding a combination means raising this
        ' bound as well as adding a flag and a Case.
        For b = 0 To 75
            ' Button4_Click and RealTimeDXF read these same flags to choose a DoDXF routine, so
            ' what is set here decides both the picture shown and the drawing exported.
            Bool(b) = False
        Next
        'no splice
        Bool(0) = ChkHaveWCon.Checked And rdoIsWPL.Checked And Not chkHaveFCon.Checked And rdoIsVertDoubler.Checked And ChkIsDoubleW.Checked And chkHaveGavi.Checked     '1
        ' Suffix rule shared by every row: unchecked chkHaveGavi gives the "-S" drawing, unchecked
        ' ChkIsDoubleW gives the "-1" drawing, and both unchecked give "-1-S". The array index
        ' does not follow the drawing code; the mapping is given at the Select Case.
        Bool(38) = ChkHaveWCon.Checked And rdoIsWPL.Checked And Not chkHaveFCon.Checked And rdoIsVertDoubler.Checked And ChkIsDoubleW.Checked And Not chkHaveGavi.Checked      '1-S
        ' This row has the same terms as Bool(0) except Not ChkIsDoubleW. Example: the W
        ' connection with rdoIsWPL, no F connection, rdoIsVertDoubler checked, ChkIsDoubleW
        ' unchecked and chkHaveGavi checked makes this row True. Bool(0), Bool(38) and Bool(39)
        ' each fail on ChkIsDoubleW or chkHaveGavi, so drawing "1-1" is chosen.
        Bool(22) = ChkHaveWCon.Checked And rdoIsWPL.Checked And Not chkHaveFCon.Checked And rdoIsVertDoubler.Checked And Not ChkIsDoubleW.Checked And chkHaveGavi.Checked   '1-1
        ' The four rows for drawing 1 cover all four combinations of ChkIsDoubleW and chkHaveGavi.
        ' So when the other four terms hold, exactly one of indices 0, 38, 22 and 39 is True, and
        ' each drawing that tests both boxes has such a group of four.
        Bool(39) = ChkHaveWCon.Checked And rdoIsWPL.Checked And Not chkHaveFCon.Checked And rdoIsVertDoubler.Checked And Not ChkIsDoubleW.Checked And Not chkHaveGavi.Checked   '1-1-S
        ' Drawing 2 repeats drawing 1 with rdoIsWL in place of rdoIsWPL. The two groups exclude
        ' each other only through those two buttons. If both read True, rows of both drawings hold
        ' and Select Case keeps the lower index; if both read False, neither drawing is chosen.
        Bool(1) = ChkHaveWCon.Checked And rdoIsWL.Checked And Not chkHaveFCon.Checked And rdoIsVertDoubler.Checked And ChkIsDoubleW.Checked And chkHaveGavi.Checked   '2
        ' W-only rows do not test rdoIsFL, rdoIsFstf or the stiffener buttons. So with chkHaveFCon
        ' unchecked, those buttons do not change drawings 1, 2, 12 or 13.
        Bool(40) = ChkHaveWCon.Checked And rdoIsWL.Checked And Not chkHaveFCon.Checked And rdoIsVertDoubler.Checked And ChkIsDoubleW.Checked And Not chkHaveGavi.Checked     '2-S
        ' Index 23 follows 22 because the "-1" slots are numbered only over drawings that have a
        ' "-1" form. Drawings 3, 4 and 5 take none, so "6-1" comes next at 24.
        Bool(23) = ChkHaveWCon.Checked And rdoIsWL.Checked And Not chkHaveFCon.Checked And rdoIsVertDoubler.Checked And Not ChkIsDoubleW.Checked And chkHaveGavi.Checked    '2-1
        ' Example: the W connection only, with rdoIsWL, a vertical doubler, and both ChkIsDoubleW
        ' and chkHaveGavi unchecked, makes this row True and gives "2-1-S".
        Bool(41) = ChkHaveWCon.Checked And rdoIsWL.Checked And Not chkHaveFCon.Checked And rdoIsVertDoubler.Checked And Not ChkIsDoubleW.Checked And Not chkHaveGavi.Checked    '2-1-S
        ' Flange-only rows test neither ChkIsDoubleW nor the W plate type. So drawings 3, 4, 5,
        ' 14, 15 and 16 have no "-1" variant and show the same picture whichever way ChkIsDoubleW
        ' is set.
        Bool(2) = Not ChkHaveWCon.Checked And chkHaveFCon.Checked And rdoIsFL.Checked And rdoIsVertDoubler.Checked And chkHaveGavi.Checked     '3
        Bool(42) = Not ChkHaveWCon.Checked And chkHaveFCon.Checked And rdoIsFL.Checked And rdoIsVertDoubler.Checked And Not chkHaveGavi.Checked                   '3-S
        ' With rdoIsFstf checked, one of rdoIvertSTF or rdoIsTriSTF must also be checked. If
        ' neither is, no stiffener row in any block is True.
        Bool(3) = Not ChkHaveWCon.Checked And chkHaveFCon.Checked And rdoIsFstf.Checked And rdoIvertSTF.Checked And rdoIsVertDoubler.Checked And chkHaveGavi.Checked      '4
        ' Drawings 4 and 5 both require rdoIsFstf and differ only in rdoIvertSTF against
        ' rdoIsTriSTF. Drawing 3 tests rdoIsFL instead and ignores both stiffener buttons.
        Bool(43) = Not ChkHaveWCon.Checked And chkHaveFCon.Checked And rdoIsFstf.Checked And rdoIvertSTF.Checked And rdoIsVertDoubler.Checked And Not chkHaveGavi.Checked    '4-S
        ' This row needs rdoIsTriSTF where Bool(3) needs rdoIvertSTF, and all other terms match,
        ' so the stiffener buttons alone pick drawing 4 or 5.
        Bool(4) = Not ChkHaveWCon.Checked And chkHaveFCon.Checked And rdoIsFstf.Checked And rdoIsTriSTF.Checked And rdoIsVertDoubler.Checked And chkHaveGavi.Checked      '5
        ' Example: the F connection only, with rdoIsFstf, rdoIsTriSTF and rdoIsVertDoubler checked
        ' and chkHaveGavi unchecked. This row alone is True, so the Select Case shows _5_S and
        ' records "5-S".
        Bool(44) = Not ChkHaveWCon.Checked And chkHaveFCon.Checked And rdoIsFstf.Checked And rdoIsTriSTF.Checked And rdoIsVertDoubler.Checked And Not chkHaveGavi.Checked  '5-S

        'Splice With WPL
        Bool(5) = ChkHaveWCon.Checked And rdoIsWPL.Checked And chkHaveFCon.Checked And rdoIsFL.Checked And rdoIsVertDoubler.Checked And ChkIsDoubleW.Checked And chkHaveGavi.Checked     '6
        ' Splice rows require both ChkHaveWCon and chkHaveFCon. With both checked, every no-splice
        ' row is False, because each of those tests Not on one of the two.
        Bool(45) = ChkHaveWCon.Checked And rdoIsWPL.Checked And chkHaveFCon.Checked And rdoIsFL.Checked And rdoIsVertDoubler.Checked And ChkIsDoubleW.Checked And Not chkHaveGavi.Checked   '6-S
        ' Bool(24) is "6-1", and Button4_Click and RealTimeDXF call DoDXF_6_1 at the same index.
        ' For drawings 6 to 13, the "-1" index is the code plus 18 (6 gives 24, 13 gives 31). The
        ' "-S" index is 45 + 2 × (code − 6), with "-1-S" one higher, so drawing 7 gives 47 and 48.
        Bool(24) = ChkHaveWCon.Checked And rdoIsWPL.Checked And chkHaveFCon.Checked And rdoIsFL.Checked And rdoIsVertDoubler.Checked And Not ChkIsDoubleW.Checked And chkHaveGavi.Checked '6-1
        Bool(46) = ChkHaveWCon.Checked And rdoIsWPL.Checked And chkHaveFCon.Checked And rdoIsFL.Checked And rdoIsVertDoubler.Checked And Not ChkIsDoubleW.Checked And Not chkHaveGavi.Checked  '6-1-S
        ' Drawings 7 and 8 add rdoIsFstf and one stiffener button to the WPL splice terms, as
        ' drawings 4 and 5 do in the flange-only case. Drawing 6 tests rdoIsFL instead.
        Bool(6) = ChkHaveWCon.Checked And rdoIsWPL.Checked And chkHaveFCon.Checked And rdoIsFstf.Checked And rdoIvertSTF.Checked And rdoIsVertDoubler.Checked And ChkIsDoubleW.Checked And chkHaveGavi.Checked    '7
        Bool(47) = ChkHaveWCon.Checked And rdoIsWPL.Checked And chkHaveFCon.Checked And rdoIsFstf.Checked And rdoIvertSTF.Checked And rdoIsVertDoubler.Checked And ChkIsDoubleW.Checked And Not chkHaveGavi.Checked  '7-S
        Bool(25) = ChkHaveWCon.Checked And rdoIsWPL.Checked And chkHaveFCon.Checked And rdoIsFstf.Checked And rdoIvertSTF.Checked And rdoIsVertDoubler.Checked And Not ChkIsDoubleW.Checked And chkHaveGavi.Checked    '7-1
        Bool(48) = ChkHaveWCon.Checked And rdoIsWPL.Checked And chkHaveFCon.Checked And rdoIsFstf.Checked And rdoIvertSTF.Checked And rdoIsVertDoubler.Checked And Not ChkIsDoubleW.Checked And Not chkHaveGavi.Checked  '7-1-S
        ' Example: both connections, rdoIsWPL, rdoIsFstf, rdoIsTriSTF, a vertical doubler, and
        ' ChkIsDoubleW and chkHaveGavi checked make this row True, giving code "8".
        Bool(7) = ChkHaveWCon.Checked And rdoIsWPL.Checked And chkHaveFCon.Checked And rdoIsFstf.Checked And rdoIsTriSTF.Checked And rdoIsVertDoubler.Checked And ChkIsDoubleW.Checked And chkHaveGavi.Checked    '8
        Bool(49) = ChkHaveWCon.Checked And rdoIsWPL.Checked And chkHaveFCon.Checked And rdoIsFstf.Checked And rdoIsTriSTF.Checked And rdoIsVertDoubler.Checked And ChkIsDoubleW.Checked And Not chkHaveGavi.Checked  '8-S  
        Bool(26) = ChkHaveWCon.Checked And rdoIsWPL.Checked And chkHaveFCon.Checked And rdoIsFstf.Checked And rdoIsTriSTF.Checked And rdoIsVertDoubler.Checked And Not ChkIsDoubleW.Checked And chkHaveGavi.Checked    '8-1
        Bool(50) = ChkHaveWCon.Checked And rdoIsWPL.Checked And chkHaveFCon.Checked And rdoIsFstf.Checked And rdoIsTriSTF.Checked And rdoIsVertDoubler.Checked And Not ChkIsDoubleW.Checked And Not chkHaveGavi.Checked '8-1-S
        'Splice With WL
        Bool(8) = ChkHaveWCon.Checked And rdoIsWL.Checked And chkHaveFCon.Checked And rdoIsFL.Checked And rdoIsVertDoubler.Checked And ChkIsDoubleW.Checked And chkHaveGavi.Checked           '9
        ' The WL splice group, drawings 9 to 11, matches the WPL group 6 to 8 term for term, with
        ' rdoIsWL in place of rdoIsWPL. Its slots are 8 to 10, 27 to 29 and 51 to 56.
        Bool(51) = ChkHaveWCon.Checked And rdoIsWL.Checked And chkHaveFCon.Checked And rdoIsFL.Checked And rdoIsVertDoubler.Checked And ChkIsDoubleW.Checked And Not chkHaveGavi.Checked    '9-S
        Bool(27) = ChkHaveWCon.Checked And rdoIsWL.Checked And chkHaveFCon.Checked And rdoIsFL.Checked And rdoIsVertDoubler.Checked And Not ChkIsDoubleW.Checked And chkHaveGavi.Checked   '9-1
        Bool(52) = ChkHaveWCon.Checked And rdoIsWL.Checked And chkHaveFCon.Checked And rdoIsFL.Checked And rdoIsVertDoubler.Checked And Not ChkIsDoubleW.Checked And Not chkHaveGavi.Checked    '9-1-S
        ' Example: both connections, rdoIsWL, rdoIsFstf, rdoIvertSTF, a vertical doubler, and
        ' ChkIsDoubleW and chkHaveGavi checked give Bool(9), code "10". Unchecking ChkIsDoubleW
        ' moves the choice to Bool(28), "10-1".
        Bool(9) = ChkHaveWCon.Checked And rdoIsWL.Checked And chkHaveFCon.Checked And rdoIsFstf.Checked And rdoIvertSTF.Checked And rdoIsVertDoubler.Checked And ChkIsDoubleW.Checked And chkHaveGavi.Checked   '10
        Bool(53) = ChkHaveWCon.Checked And rdoIsWL.Checked And chkHaveFCon.Checked And rdoIsFstf.Checked And rdoIvertSTF.Checked And rdoIsVertDoubler.Checked And ChkIsDoubleW.Checked And Not chkHaveGavi.Checked     '10-S
        Bool(28) = ChkHaveWCon.Checked And rdoIsWL.Checked And chkHaveFCon.Checked And rdoIsFstf.Checked And rdoIvertSTF.Checked And rdoIsVertDoubler.Checked And Not ChkIsDoubleW.Checked And chkHaveGavi.Checked    '10-1
        Bool(54) = ChkHaveWCon.Checked And rdoIsWL.Checked And chkHaveFCon.Checked And rdoIsFstf.Checked And rdoIvertSTF.Checked And rdoIsVertDoubler.Checked And Not ChkIsDoubleW.Checked And Not chkHaveGavi.Checked  '10-1-S
        ' Swapping rdoIvertSTF for rdoIsTriSTF in the Bool(9) case moves the choice to this row,
        ' code "11".
        Bool(10) = ChkHaveWCon.Checked And rdoIsWL.Checked And chkHaveFCon.Checked And rdoIsFstf.Checked And rdoIsTriSTF.Checked And rdoIsVertDoubler.Checked And ChkIsDoubleW.Checked And chkHaveGavi.Checked  '11
        Bool(55) = ChkHaveWCon.Checked And rdoIsWL.Checked And chkHaveFCon.Checked And rdoIsFstf.Checked And rdoIsTriSTF.Checked And rdoIsVertDoubler.Checked And ChkIsDoubleW.Checked And Not chkHaveGavi.Checked     '11-S
        Bool(29) = ChkHaveWCon.Checked And rdoIsWL.Checked And chkHaveFCon.Checked And rdoIsFstf.Checked And rdoIsTriSTF.Checked And rdoIsVertDoubler.Checked And Not ChkIsDoubleW.Checked And chkHaveGavi.Checked    '11-1
        Bool(56) = ChkHaveWCon.Checked And rdoIsWL.Checked And chkHaveFCon.Checked And rdoIsFstf.Checked And rdoIsTriSTF.Checked And rdoIsVertDoubler.Checked And Not ChkIsDoubleW.Checked And Not chkHaveGavi.Checked  '11-1-S

        'short coupler
        Bool(11) = ChkHaveWCon.Checked And rdoIsWPL.Checked And Not chkHaveFCon.Checked And Not rdoIsVertDoubler.Checked And ChkIsDoubleW.Checked And chkHaveGavi.Checked                  '12
        ' The rows from here on repeat the rows above with Not rdoIsVertDoubler in place of
        ' rdoIsVertDoubler. Drawings 12 to 22 are the non-doubler counterparts of 1 to 11, in the
        ' same order; for example 12 pairs with 1 and 17 with 6.
        Bool(57) = ChkHaveWCon.Checked And rdoIsWPL.Checked And Not chkHaveFCon.Checked And Not rdoIsVertDoubler.Checked And ChkIsDoubleW.Checked And Not chkHaveGavi.Checked            '12-S               
        ' Bool(30) has the terms of Bool(22) with Not rdoIsVertDoubler, so "12-1" is the
        ' non-doubler form of "1-1". Flipping rdoIsVertDoubler alone moves the choice between
        ' index 22 and 30.
        Bool(30) = ChkHaveWCon.Checked And rdoIsWPL.Checked And Not chkHaveFCon.Checked And Not rdoIsVertDoubler.Checked And Not ChkIsDoubleW.Checked And chkHaveGavi.Checked           '12-1
        Bool(58) = ChkHaveWCon.Checked And rdoIsWPL.Checked And Not chkHaveFCon.Checked And Not rdoIsVertDoubler.Checked And Not ChkIsDoubleW.Checked And Not chkHaveGavi.Checked      '12-1-S
        ' Like drawing 2, drawing 13 uses rdoIsWL. With only the W connection and no doubler, the
        ' W plate button chooses between 12 and 13.
        Bool(12) = ChkHaveWCon.Checked And rdoIsWL.Checked And Not chkHaveFCon.Checked And Not rdoIsVertDoubler.Checked And ChkIsDoubleW.Checked And chkHaveGavi.Checked          '13
        Bool(59) = ChkHaveWCon.Checked And rdoIsWL.Checked And Not chkHaveFCon.Checked And Not rdoIsVertDoubler.Checked And ChkIsDoubleW.Checked And Not chkHaveGavi.Checked             '13-S
        Bool(31) = ChkHaveWCon.Checked And rdoIsWL.Checked And Not chkHaveFCon.Checked And Not rdoIsVertDoubler.Checked And Not ChkIsDoubleW.Checked And chkHaveGavi.Checked            '13-1
        Bool(60) = ChkHaveWCon.Checked And rdoIsWL.Checked And Not chkHaveFCon.Checked And Not rdoIsVertDoubler.Checked And Not ChkIsDoubleW.Checked And Not chkHaveGavi.Checked    '13-1-S
        ' Drawing 14, like drawing 3, has only a plain and a "-S" form, at indices 13 and 61,
        ' because its rows ignore ChkIsDoubleW.
        Bool(13) = Not ChkHaveWCon.Checked And chkHaveFCon.Checked And rdoIsFL.Checked And Not rdoIsVertDoubler.Checked And chkHaveGavi.Checked                            '14
        Bool(61) = Not ChkHaveWCon.Checked And chkHaveFCon.Checked And rdoIsFL.Checked And Not rdoIsVertDoubler.Checked And Not chkHaveGavi.Checked                             '14-S
        ' Example: the F connection only, with rdoIsFstf, rdoIvertSTF, rdoIsVertDoubler unchecked
        ' and chkHaveGavi checked. Bool(14) alone is True, giving "15"; with chkHaveGavi unchecked
        ' it becomes Bool(62), "15-S".
        Bool(14) = Not ChkHaveWCon.Checked And chkHaveFCon.Checked And rdoIsFstf.Checked And rdoIvertSTF.Checked And Not rdoIsVertDoubler.Checked And chkHaveGavi.Checked             '15
        Bool(62) = Not ChkHaveWCon.Checked And chkHaveFCon.Checked And rdoIsFstf.Checked And rdoIvertSTF.Checked And Not rdoIsVertDoubler.Checked And Not chkHaveGavi.Checked        '15-S
        ' Example: the F connection only, with rdoIsFstf, rdoIsTriSTF, no doubler and chkHaveGavi
        ' checked. Only this row holds, giving code "16".
        Bool(15) = Not ChkHaveWCon.Checked And chkHaveFCon.Checked And rdoIsFstf.Checked And rdoIsTriSTF.Checked And Not rdoIsVertDoubler.Checked And chkHaveGavi.Checked           '16
        Bool(63) = Not ChkHaveWCon.Checked And chkHaveFCon.Checked And rdoIsFstf.Checked And rdoIsTriSTF.Checked And Not rdoIsVertDoubler.Checked And Not chkHaveGavi.Checked       '16-S

        'Splice With WPL
        Bool(16) = ChkHaveWCon.Checked And rdoIsWPL.Checked And chkHaveFCon.Checked And rdoIsFL.Checked And Not rdoIsVertDoubler.Checked And ChkIsDoubleW.Checked And chkHaveGavi.Checked       '17
        ' For drawings 17 to 22, the "-S" index is 64 + 2 × (code − 17) and "-1-S" is one higher.
        ' For example, code 19 gives 68 for "19-S" and 69 for "19-1-S".
        Bool(64) = ChkHaveWCon.Checked And rdoIsWPL.Checked And chkHaveFCon.Checked And rdoIsFL.Checked And Not rdoIsVertDoubler.Checked And ChkIsDoubleW.Checked And Not chkHaveGavi.Checked  '17-S
        ' The "-1" slots for drawings 17 to 22 are 32 to 37, which is the code plus 15; here 17
        ' gives 32.
        Bool(32) = ChkHaveWCon.Checked And rdoIsWPL.Checked And chkHaveFCon.Checked And rdoIsFL.Checked And Not rdoIsVertDoubler.Checked And Not ChkIsDoubleW.Checked And chkHaveGavi.Checked     '17-1
        Bool(65) = ChkHaveWCon.Checked And rdoIsWPL.Checked And chkHaveFCon.Checked And rdoIsFL.Checked And Not rdoIsVertDoubler.Checked And Not ChkIsDoubleW.Checked And Not chkHaveGavi.Checked   '17-1-S
        Bool(17) = ChkHaveWCon.Checked And rdoIsWPL.Checked And chkHaveFCon.Checked And rdoIsFstf.Checked And rdoIvertSTF.Checked And Not rdoIsVertDoubler.Checked And ChkIsDoubleW.Checked And chkHaveGavi.Checked     '18
        Bool(66) = ChkHaveWCon.Checked And rdoIsWPL.Checked And chkHaveFCon.Checked And rdoIsFstf.Checked And rdoIvertSTF.Checked And Not rdoIsVertDoubler.Checked And ChkIsDoubleW.Checked And Not chkHaveGavi.Checked  '18-S
        ' This row differs from Bool(25) ("7-1") only by Not rdoIsVertDoubler, so 18 is the
        ' non-doubler counterpart of 7.
        Bool(33) = ChkHaveWCon.Checked And rdoIsWPL.Checked And chkHaveFCon.Checked And rdoIsFstf.Checked And rdoIvertSTF.Checked And Not rdoIsVertDoubler.Checked And Not ChkIsDoubleW.Checked And chkHaveGavi.Checked  '18-1
        Bool(67) = ChkHaveWCon.Checked And rdoIsWPL.Checked And chkHaveFCon.Checked And rdoIsFstf.Checked And rdoIvertSTF.Checked And Not rdoIsVertDoubler.Checked And Not ChkIsDoubleW.Checked And Not chkHaveGavi.Checked  '18-1-S
        ' This row differs from Bool(17) only in rdoIsTriSTF against rdoIvertSTF, so the stiffener
        ' buttons pick 18 or 19 here.
        Bool(18) = ChkHaveWCon.Checked And rdoIsWPL.Checked And chkHaveFCon.Checked And rdoIsFstf.Checked And rdoIsTriSTF.Checked And Not rdoIsVertDoubler.Checked And ChkIsDoubleW.Checked And chkHaveGavi.Checked    '19
        Bool(68) = ChkHaveWCon.Checked And rdoIsWPL.Checked And chkHaveFCon.Checked And rdoIsFstf.Checked And rdoIsTriSTF.Checked And Not rdoIsVertDoubler.Checked And ChkIsDoubleW.Checked And Not chkHaveGavi.Checked '19-S
        Bool(34) = ChkHaveWCon.Checked And rdoIsWPL.Checked And chkHaveFCon.Checked And rdoIsFstf.Checked And rdoIsTriSTF.Checked And Not rdoIsVertDoubler.Checked And Not ChkIsDoubleW.Checked And chkHaveGavi.Checked '19-1
        Bool(69) = ChkHaveWCon.Checked And rdoIsWPL.Checked And chkHaveFCon.Checked And rdoIsFstf.Checked And rdoIsTriSTF.Checked And Not rdoIsVertDoubler.Checked And Not ChkIsDoubleW.Checked And Not chkHaveGavi.Checked '19-1-S
        'Splice With WL
        Bool(19) = ChkHaveWCon.Checked And rdoIsWL.Checked And chkHaveFCon.Checked And rdoIsFL.Checked And Not rdoIsVertDoubler.Checked And ChkIsDoubleW.Checked And chkHaveGavi.Checked          '20
        ' Example: both connections, rdoIsWL, rdoIsFL, rdoIsVertDoubler unchecked, ChkIsDoubleW
        ' checked and chkHaveGavi unchecked. Only this row holds, so _20_S and "20-S" are used.
        Bool(70) = ChkHaveWCon.Checked And rdoIsWL.Checked And chkHaveFCon.Checked And rdoIsFL.Checked And Not rdoIsVertDoubler.Checked And ChkIsDoubleW.Checked And Not chkHaveGavi.Checked   '20-S
        Bool(35) = ChkHaveWCon.Checked And rdoIsWL.Checked And chkHaveFCon.Checked And rdoIsFL.Checked And Not rdoIsVertDoubler.Checked And Not ChkIsDoubleW.Checked And chkHaveGavi.Checked    '20-1       
        Bool(71) = ChkHaveWCon.Checked And rdoIsWL.Checked And chkHaveFCon.Checked And rdoIsFL.Checked And Not rdoIsVertDoubler.Checked And Not ChkIsDoubleW.Checked And Not chkHaveGavi.Checked  '20-1-S
        ' Example: both connections, rdoIsWL, rdoIsFstf, rdoIvertSTF, no doubler, and ChkIsDoubleW
        ' and chkHaveGavi checked give Bool(20) and code "21". Checking rdoIsVertDoubler instead
        ' gives Bool(9), "10".
        Bool(20) = ChkHaveWCon.Checked And rdoIsWL.Checked And chkHaveFCon.Checked And rdoIsFstf.Checked And rdoIvertSTF.Checked And Not rdoIsVertDoubler.Checked And ChkIsDoubleW.Checked And chkHaveGavi.Checked    '21
        Bool(72) = ChkHaveWCon.Checked And rdoIsWL.Checked And chkHaveFCon.Checked And rdoIsFstf.Checked And rdoIvertSTF.Checked And Not rdoIsVertDoubler.Checked And ChkIsDoubleW.Checked And Not chkHaveGavi.Checked      '21-S
        Bool(36) = ChkHaveWCon.Checked And rdoIsWL.Checked And chkHaveFCon.Checked And rdoIsFstf.Checked And rdoIvertSTF.Checked And Not rdoIsVertDoubler.Checked And Not ChkIsDoubleW.Checked And chkHaveGavi.Checked '21-1
        Bool(73) = ChkHaveWCon.Checked And rdoIsWL.Checked And chkHaveFCon.Checked And rdoIsFstf.Checked And rdoIvertSTF.Checked And Not rdoIsVertDoubler.Checked And Not ChkIsDoubleW.Checked And Not chkHaveGavi.Checked  '21-1-S
        Bool(21) = ChkHaveWCon.Checked And rdoIsWL.Checked And chkHaveFCon.Checked And rdoIsFstf.Checked And rdoIsTriSTF.Checked And Not rdoIsVertDoubler.Checked And ChkIsDoubleW.Checked And chkHaveGavi.Checked   '22
        Bool(74) = ChkHaveWCon.Checked And rdoIsWL.Checked And chkHaveFCon.Checked And rdoIsFstf.Checked And rdoIsTriSTF.Checked And Not rdoIsVertDoubler.Checked And ChkIsDoubleW.Checked And Not chkHaveGavi.Checked   '22-S
        Bool(37) = ChkHaveWCon.Checked And rdoIsWL.Checked And chkHaveFCon.Checked And rdoIsFstf.Checked And rdoIsTriSTF.Checked And Not rdoIsVertDoubler.Checked And Not ChkIsDoubleW.Checked And chkHaveGavi.Checked   '22-1
        ' Index 75 is the last of the 76 flags: WL web angles, rdoIsFstf with rdoIsTriSTF, no
        ' vertical doubler, and both ChkIsDoubleW and chkHaveGavi unchecked.
        Bool(75) = ChkHaveWCon.Checked And rdoIsWL.Checked And chkHaveFCon.Checked And rdoIsFstf.Checked And rdoIsTriSTF.Checked And Not rdoIsVertDoubler.Checked And Not ChkIsDoubleW.Checked And Not chkHaveGavi.Checked  '22-1-S


        ' Select Case True runs only the first Case whose flag is True, in the listed order, so if
        ' two flags were True at once the lower index decides. If no flag is True, nothing is
        ' assigned and PictureBox1 and ImageName keep the values from the previous call. That
        ' happens, for example, when both ChkHaveWCon and chkHaveFCon are unchecked.
        Select Case True
            ' Index to code: 0 to 21 are drawings 1 to 22 (code = index + 1), 22 to 37 are the
            ' "-1" variants, and 38 to 75 are the "-S" and "-1-S" variants. Example: W connection
            ' with WPL, vertical doubler, no F connection, and ChkIsDoubleW and chkHaveGavi both
            ' unchecked sets Bool(39), which shows _1_1_S and records "1-1-S".
            Case Bool(0)
                ' Each Case sets the image resource and its code as a pair, and the two must name
                ' the same drawing. A new drawing needs a new flag, a new Case and both
                ' assignments.
                PictureBox1.Image = My.Resources._1
                ' Whenever SetConnection runs with AffterSetConn True, it copies ImageName into
                ' Connection.ImageName. So the code set here is the one the connection object
                ' carries afterwards, and PictureBox1 only displays the matching image.
                ImageName = "1"
            Case Bool(1)
                ' Resource names start with an underscore and use underscores where the code uses
                ' hyphens: _2 goes with "2" here, and _6_1_S with "6-1-S" further down.
                PictureBox1.Image = My.Resources._2
                ImageName = "2"
            Case Bool(2)
                PictureBox1.Image = My.Resources._3
                ImageName = "3"
            Case Bool(3)
                PictureBox1.Image = My.Resources._4
                ImageName = "4"
            Case Bool(4)
                PictureBox1.Image = My.Resources._5
                ' Code "5" is reached with the F connection only, rdoIsFstf, rdoIsTriSTF, a
                ' vertical doubler and chkHaveGavi checked; ChkIsDoubleW does not matter.
                ImageName = "5"
            Case Bool(5)
                PictureBox1.Image = My.Resources._6
                ' This case is reached for both connections with rdoIsWPL and rdoIsFL, a vertical
                ' doubler, and ChkIsDoubleW and chkHaveGavi checked.
                ImageName = "6"
            Case Bool(6)
                PictureBox1.Image = My.Resources._7
                ImageName = "7"
            Case Bool(7)
                PictureBox1.Image = My.Resources._8
                ImageName = "8"
            Case Bool(8)
                PictureBox1.Image = My.Resources._9
                ImageName = "9"
            Case Bool(9)
                PictureBox1.Image = My.Resources._10
                ImageName = "10"
            Case Bool(10)
                PictureBox1.Image = My.Resources._11
                ImageName = "11"
            Case Bool(11)
                PictureBox1.Image = My.Resources._12
                ' This case is reached when only the W connection is set, with rdoIsWPL,
                ' ChkIsDoubleW and chkHaveGavi checked and rdoIsVertDoubler unchecked.
                ImageName = "12"
            Case Bool(12)
                PictureBox1.Image = My.Resources._13
                ImageName = "13"
            Case Bool(13)
                PictureBox1.Image = My.Resources._14
                ImageName = "14"
            Case Bool(14)
                PictureBox1.Image = My.Resources._15
                ImageName = "15"
            Case Bool(15)
                ' Drawings 14 to 16 are flange-only and have no "-1" Case, so toggling
                ' ChkIsDoubleW leaves index 13, 14 or 15 selected.
                PictureBox1.Image = My.Resources._16
                ImageName = "16"
            Case Bool(16)
                PictureBox1.Image = My.Resources._17
                ImageName = "17"
            Case Bool(17)
                PictureBox1.Image = My.Resources._18
                ImageName = "18"
            Case Bool(18)
                PictureBox1.Image = My.Resources._19
                ImageName = "19"
            Case Bool(19)
                PictureBox1.Image = My.Resources._20
                ' This case is reached for both connections, rdoIsWL, rdoIsFL, no vertical
                ' doubler, and ChkIsDoubleW and chkHaveGavi checked.
                ImageName = "20"
            Case Bool(20)
                PictureBox1.Image = My.Resources._21
                ImageName = "21"
            Case Bool(21)
                PictureBox1.Image = My.Resources._22
                ImageName = "22"
            Case Bool(22)
                ' The "-1" block follows the drawing codes 1, 2, 6 to 13 and 17 to 22, which are
                ' exactly the drawings whose rows test ChkIsDoubleW. Indices 22 to 37 map onto
                ' them in that order.
                PictureBox1.Image = My.Resources._1_1
                ImageName = "1-1"
            Case Bool(23)
                PictureBox1.Image = My.Resources._2_1
                ImageName = "2-1"
            Case Bool(24)
                ' Example: both connections with rdoIsWPL and rdoIsFL, a vertical doubler,
                ' ChkIsDoubleW unchecked and chkHaveGavi checked set Bool(24), shown here as _6_1
                ' with code "6-1".
                PictureBox1.Image = My.Resources._6_1
                ImageName = "6-1"
            Case Bool(25)
                PictureBox1.Image = My.Resources._7_1
                ImageName = "7-1"
            Case Bool(26)
                PictureBox1.Image = My.Resources._8_1
                ImageName = "8-1"
            Case Bool(27)
                PictureBox1.Image = My.Resources._9_1
                ImageName = "9-1"
            Case Bool(28)
                PictureBox1.Image = My.Resources._10_1
                ' This case is reached from the Bool(9) conditions with ChkIsDoubleW unchecked.
                ' Its non-doubler counterpart is "21-1" at index 36.
                ImageName = "10-1"
            Case Bool(29)
                PictureBox1.Image = My.Resources._11_1
                ImageName = "11-1"
            Case Bool(30)
                PictureBox1.Image = My.Resources._12_1
                ImageName = "12-1"
            Case Bool(31)
                PictureBox1.Image = My.Resources._13_1
                ImageName = "13-1"
            Case Bool(32)
                ' Index 32 ("17-1") is the non-doubler form of index 24 ("6-1"); the two rows
                ' differ only in rdoIsVertDoubler.
                PictureBox1.Image = My.Resources._17_1
                ImageName = "17-1"
            Case Bool(33)
                PictureBox1.Image = My.Resources._18_1
                ImageName = "18-1"
            Case Bool(34)
                PictureBox1.Image = My.Resources._19_1
                ImageName = "19-1"
            Case Bool(35)
                PictureBox1.Image = My.Resources._20_1
                ImageName = "20-1"
            Case Bool(36)
                PictureBox1.Image = My.Resources._21_1
                ' Index 36 is the non-doubler counterpart of "10-1" at index 28; only
                ' rdoIsVertDoubler differs.
                ImageName = "21-1"
            Case Bool(37)
                PictureBox1.Image = My.Resources._22_1
                ImageName = "22-1"
            Case Bool(38)
                ' The "-S" block alternates each drawing's "-S" and "-1-S" forms where both exist.
                ' Indices here therefore do not step by one per drawing code; 38 is "1-S", 39 is
                ' "1-1-S" and 42 is "3-S".
                PictureBox1.Image = My.Resources._1_S
                ' Example: the W connection only, with rdoIsWPL, a vertical doubler, ChkIsDoubleW
                ' checked and chkHaveGavi unchecked, sets Bool(38) and lands here.
                ImageName = "1-S"
            Case Bool(39)
                PictureBox1.Image = My.Resources._1_1_S
                ImageName = "1-1-S"
            Case Bool(40)
                PictureBox1.Image = My.Resources._2_S
                ImageName = "2-S"
            Case Bool(41)
                PictureBox1.Image = My.Resources._2_1_S
                ImageName = "2-1-S"
            Case Bool(42)
                ' Indices 42 to 44 are consecutive single slots because drawings 3, 4 and 5 have
                ' no "-1-S" form to place between them.
                PictureBox1.Image = My.Resources._3_S
                ImageName = "3-S"
            Case Bool(43)
                PictureBox1.Image = My.Resources._4_S
                ImageName = "4-S"
            Case Bool(44)
                PictureBox1.Image = My.Resources._5_S
                ImageName = "5-S"
            Case Bool(45)
                PictureBox1.Image = My.Resources._6_S
                ImageName = "6-S"
            Case Bool(46)
                PictureBox1.Image = My.Resources._6_1_S
                ' Index 46 holds "6-1-S", the form of "6-S" with ChkIsDoubleW unchecked: 45 + 2 ×
                ' (6 − 6) + 1 = 46.
                ImageName = "6-1-S"
            Case Bool(47)
                PictureBox1.Image = My.Resources._7_S
                ImageName = "7-S"
            Case Bool(48)
                PictureBox1.Image = My.Resources._7_1_S
                ImageName = "7-1-S"
            Case Bool(49)
                PictureBox1.Image = My.Resources._8_S
                ImageName = "8-S"
            Case Bool(50)
                PictureBox1.Image = My.Resources._8_1_S
                ImageName = "8-1-S"
            Case Bool(51)
                PictureBox1.Image = My.Resources._9_S
                ImageName = "9-S"
            Case Bool(52)
                PictureBox1.Image = My.Resources._9_1_S
                ImageName = "9-1-S"
            Case Bool(53)
                PictureBox1.Image = My.Resources._10_S
                ImageName = "10-S"
            Case Bool(54)
                PictureBox1.Image = My.Resources._10_1_S
                ImageName = "10-1-S"
            Case Bool(55)
                PictureBox1.Image = My.Resources._11_S
                ImageName = "11-S"
            Case Bool(56)
                PictureBox1.Image = My.Resources._11_1_S
                ImageName = "11-1-S"
            Case Bool(57)
                PictureBox1.Image = My.Resources._12_S
                ' Index 58 for "12-1-S" is 57 + 1, because the slot formula for drawings 6 to 11
                ' carries on through 12 and 13.
                ImageName = "12-S"
            Case Bool(58)
                PictureBox1.Image = My.Resources._12_1_S
                ImageName = "12-1-S"
            Case Bool(59)
                PictureBox1.Image = My.Resources._13_S
                ImageName = "13-S"
            Case Bool(60)
                PictureBox1.Image = My.Resources._13_1_S
                ImageName = "13-1-S"
            Case Bool(61)
                ' Indices 61 to 63 again take one slot each, for the non-doubler flange-only
                ' drawings 14 to 16.
                PictureBox1.Image = My.Resources._14_S
                ImageName = "14-S"
            Case Bool(62)
                PictureBox1.Image = My.Resources._15_S
                ImageName = "15-S"
            Case Bool(63)
                PictureBox1.Image = My.Resources._16_S
                ImageName = "16-S"
            Case Bool(64)
                PictureBox1.Image = My.Resources._17_S
                ImageName = "17-S"
            Case Bool(65)
                PictureBox1.Image = My.Resources._17_1_S
                ' Index 65 is 64 + 2 × (17 − 17) + 1, the "-1-S" form of drawing 17.
                ImageName = "17-1-S"
            Case Bool(66)
                PictureBox1.Image = My.Resources._18_S
                ImageName = "18-S"
            Case Bool(67)
                PictureBox1.Image = My.Resources._18_1_S
                ImageName = "18-1-S"
            Case Bool(68)
                PictureBox1.Image = My.Resources._19_S
                ImageName = "19-S"
            Case Bool(69)
                PictureBox1.Image = My.Resources._19_1_S
                ImageName = "19-1-S"
            Case Bool(70)
                PictureBox1.Image = My.Resources._20_S
                ImageName = "20-S"
            Case Bool(71)
                PictureBox1.Image = My.Resources._20_1_S
                ImageName = "20-1-S"
            Case Bool(72)
                PictureBox1.Image = My.Resources._21_S
                ImageName = "21-S"
            Case Bool(73)
                PictureBox1.Image = My.Resources._21_1_S
                ImageName = "21-1-S"
            Case Bool(74)
                PictureBox1.Image = My.Resources._22_S
                ImageName = "22-S"
            Case Bool(75)
                ' This is the last Case. Index 75 is also the last one Button4_Click and
                ' RealTimeDXF test, so the three Select Case tables end at the same flag.
                PictureBox1.Image = My.Resources._22_1_S
                ImageName = "22-1-S"
        End Select
    End Sub

End Class
End Namespace
