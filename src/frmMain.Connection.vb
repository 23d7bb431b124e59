' Copies the form's design inputs into the shared Connection object. SetConnection reads the
' design method, plate sizes, angle sections, strengths and option boxes, and passes them with
' beam and column section properties to the web, flange and seismic connectors, then stores loads
' and flags. It acts only when AffterSetConn is set, and calls Connection.NewAllObjects before
' filling any connector. SetConnection reads BeamSection and ColumnSection properties, which
' SetPreasummedValues assigns as defaults.
Imports ConnectionDesign.clsSharedParam

Namespace ConnectionDesign
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Connection

    '------------------------------------------------------------------------------------------------------------------------------------
#Region "Set Connection"
    Private Sub SetConnection()
        If AffterSetConn Then
            If rdoASD.Checked Then
                Connection.DsignType = eDesignType.ASD
            Else
                Connection.DsignType = eDesignType.LRFD
            End If
            Dim VConnection As Double
            ' With both web and flange connections checked, the shear is split evenly between
            ' them, so V = 100 gives each 50; otherwise the one connector takes all of V.
            If chkHaveFCon.Checked And ChkHaveWCon.Checked Then
                VConnection = V / 2
            Else
                VConnection = V
            End If

            Dim W As SPlate
            Dim F As SPlate
            Dim S As SPlate
            Dim SHole As SPlate
            Dim WCol As SPlate
            Dim FCol As SPlate
            Connection.NewAllObjects()
            'W Connection
            W.B = Val(txtL2.Text)
            W.L = Val(txtL1.Text)
            W.t = Val(txtt1.Text)

            ' The web connector receives the clear web depth H - 2k, so H = 400 and k = 40 give
            ' 320.
            Connection.WConnector.SetConnection(rdoIsWL.Checked, LSection(cmbWL.Text), W, ChkHaveWCon.Checked, Val(txte.Text), Val(txtDA.Text), _
                Val(txtDB.Text), VConnection, Val(txtFy.Text), Val(txtFe.Text), Connection.BeamSection.tw, Connection.ColumnSection.tf, Connection.BeamSection.H - 2 * Connection.BeamSection.k, _
                Connection.ColumnSection.B, ChkIsDoubleW.Checked, Val(cmbphi.Text), Num_W_BetaTop.Value, Num_W_BetaBot.Value, Connection.BeamSection.type, Connection.BeamSection.B)


            'F Connection
            F.B = Val(txtL3.Text)
            F.L = Val(txtL5.Text)
            F.t = Val(txtt2.Text)
            ' The stiffener width reuses txtL5, the same box as F.L, so the flange plate length
            ' and stiffener width always match.
            S.B = Val(txtL5.Text)
            S.L = Val(txtL4.Text)
            S.t = Val(txtt3.Text)

            Connection.FConnector.SetConnection(rdoIsFL.Checked, LSection(cmbFL.Text), S, CInt(Val(NumNSTF.Value)), rdoIvertSTF.Checked, F, Val(txtDC.Text), chkHaveFCon.Checked, Val(txte.Text), _
               Val(txtFy.Text), Val(txtFe.Text), VConnection, Val(txtL3.Text), Connection.BeamSection.B, Connection.ColumnSection.B, Connection.BeamSection.tw, Connection.BeamSection.k, Connection.ColumnSection.tf, Connection.BeamSection.tf, Connection.BeamSection.H, _
               Connection.BeamSection.type, Val(cmbphi.Text), Num_F_BetaTop.Value, Val(txtL4.Text), Val(txtL5.Text), Val(txtt2.Text), Val(txtt3.Text))

            ' SHole is not given to the flange connector; it goes only to the seismic connector
            ' below.
            SHole.B = Val(txtL7.Text)
            SHole.L = Val(txtL6.Text)
            SHole.t = Val(txtt4.Text)

            'Colum Connection
            WCol.B = Val(txtBc.Text)
            WCol.L = Val(txtLC.Text)
            WCol.t = Val(txttc.Text)
            FCol.B = Val(txtBd.Text)
            ' FCol.L and WCol.L both come from txtLC, so the two column plates share one length.
            FCol.L = Val(txtLC.Text)
            FCol.t = Val(txttd.Text)
            ' Besides the form's values, the seismic connector receives M, M2, the second beam's
            ' depth and the column shear already held on Connection.
            Connection.SeismicConnector.SetConnection(chkHaveGavi.Checked, SHole, WCol, Val(txtDD.Text), Val(txtDE.Text), Val(txtDF.Text), rdoIsVertDoubler.Checked, FCol, Val(txtDG.Text), Val(txtLG.Text), _
                Val(txtFy.Text), Val(txtFe.Text), Connection.BeamSection.B, Connection.ColumnSection.B, Connection.BeamSection.H, M, Val(txtLp.Text), Val(cmbphi.Text), Connection.BeamSection.tf, ChkIsSeismic.Checked, M2, _
                Connection.ColumnSection.type, Connection.ColumnSection.tw, Connection.BeamSection1.H, Connection.ColumnSection.H, Connection.ColumnSection.tf, Connection.IsDoubleBeam, Connection.ColumnSection.k, Connection.VCol, Connection.ColumnSection.e, ChkIsDoubleD.Checked)


            If ChkIsSeismic.Checked Then
                Connection.IsSeismic = True
            Else
                Connection.IsSeismic = False
            End If
            Connection.V = V
            Connection.M = M
            ' Like the connectors set above from the same box, Val reads an empty or non-numeric
            ' txte as 0.
            Connection.e = Val(txte.Text)
            Connection.ImageName = ImageName
            Connection.IsSeismicConnected = ChkIsSeismic.Checked
            Connection.IsWConnected = ChkHaveWCon.Checked
            Connection.IsFConnected = chkHaveFCon.Checked
        End If
    End Sub
#End Region




    ''' <summary>
    ''' Sets default beam and column sections, angle sizes and numeric inputs. The numbers are
    ''' assigned to Text properties and become strings by implicit conversion.
    ''' </summary>
    Private Sub SetPreasummedValues()

        Connection.BeamSection = clsSharedParam.Section("IPE400")
        Connection.ColumnSection = clsSharedParam.Section("IPB300")

        cmbWL.Text = "L120X10"
        cmbFL.Text = "L120X10"

        txtM.Text = 6000
        txtFy.Text = 235.36
        txtFe.Text = 411.88
    End Sub

End Class
End Namespace
