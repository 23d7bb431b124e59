/*
 * Draws a dimensioned CAD elevation of a bolted beam connection into the AutoCAD document
 * `AcadDoc`. The geometry comes from the shared `SBCIBolted` values and from `Bolt.GetBoltProp`
 * for the flange bolt diameter. All four methods take the same origin `(x1, y1)`: `x1` is the left
 * edge of the beam flange of width `b` and `y1` is the top of the upper flange. Each method sets
 * the active layer before drawing, so the methods can run in any order. `DrawDimCad` and
 * `DrawLabelCad` annotate the section on the left, with text and tick spacing scaled by `Sc`.
 * `DrawIBeamCad2` and `DrawPlateOnBeamCad2` draw a second view shifted right by the same offset,
 * so their outlines line up.
 */
using System;
using System.Windows.Forms;
using ConnectionDesign.BoltedConnection;
using ConnectionDesign.WeldedConnection;
using ConnectionDesign.BoltedConnection.BeamToBeam;

using ETABSv1;


using AutoCAD;



namespace ConnectionDesign
{
    public partial class Form1:Form
    {
        /// <summary>
        /// Adds four dimension chains: plate width breakdown above the section, beam and plate
        /// widths below it, depth chains on the left and web bolt row spacing on the right. Any
        /// negative or zero `Sc` flips or collapses the ticks and text placement.
        /// </summary>
        void DrawDimCad(double x1,double y1,int LayerIndex)
        {
            double br=SBCIBolted.b;
            double tr=SBCIBolted.t;
            double hr=SBCIBolted.h;
            double sr=SBCIBolted.s;
            double b1r=SBCIBolted.b1;
            double t1r=SBCIBolted.t1;
            double s1r=SBCIBolted.s1;
            double h1r=SBCIBolted.h1;
            double t2r=SBCIBolted.t2;
            double b2r=SBCIBolted.b2;
            double Fe1r=SBCIBolted.Fe1;
            double Fe2r=SBCIBolted.Fe2;
            double Fa1r=SBCIBolted.Fa1;
            double Fa2r=SBCIBolted.Fa2;
            double We1r=SBCIBolted.We1;
            double We2r=SBCIBolted.We2;
            double Wa1r=SBCIBolted.Wa1;
            double Wa2r=SBCIBolted.Wa2;
            // Each `GetBoltProp` call returns an array indexed 0 to 5; only index 3 (`HFr`) and
            // index 5 (`DownTolFr`) position anything below.
            double dFr=Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[0];
            double ThkFr=Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[1];
            double AwFr=Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[2];
            double HFr=Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[3];
            double HgFr=Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[4];
            double DownTolFr=Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[5];
            int FBoltNr=SBCIBolted.FBoltN;
            int WbN=SBCIBolted.WBoltNx;
            int WvbN=SBCIBolted.WBoltNy;

            AutoCAD.AcadPolyline Polyline;
            #region 坐标标注

            AutoCAD.AcadLayers Layers=AcadDoc.Layers;
            AcadDoc.ActiveLayer=Layers.Item(LayerIndex);

            double[] PointCoords=new double[3];
            double[] PointCoords2=new double[3];


            double y1Backup;
            double x1Backup;
            // The backups let every chain restart from the caller's origin after `y1` and `x1` are
            // moved for the chain before.
            x1Backup=x1;
            y1Backup=y1;
            // Lifts the baseline above the upper plate (`t1r`) plus `HFr + DownTolFr + 3`, so the
            // chain clears what sits on the plate.
            y1=y1+t1r+HFr+DownTolFr+3;
            //底部Fe
            PointCoords[0]=x1-(b1r-br)/2;
            // Ticks run from 18*Sc to 22*Sc above the baseline; the dimension line drawn later
            // sits at their midpoint, 20*Sc.
            PointCoords[1]=y1+18*Sc;
            // The plate of width `b1r` is centred on the beam of width `br`, so its left edge is
            // `(b1r-br)/2` left of `x1`; e.g. `br`=200, `b1r`=240 gives `x1`-20.
            PointCoords2[0]=x1-(b1r-br)/2;
            PointCoords2[1]=y1+22*Sc;
            PointCoords[2]=PointCoords2[2]=0;
            Polyline=AcadDoc.ModelSpace.AddPolyline(new double[]{PointCoords[0],PointCoords[1],PointCoords[2],PointCoords2[0],PointCoords2[1],PointCoords2[2]});
            PointCoords[0]=PointCoords[0]+Fe1r;
            PointCoords2[0]=PointCoords2[0]+Fe1r;
            Polyline=AcadDoc.ModelSpace.AddPolyline(new double[]{PointCoords[0],PointCoords[1],PointCoords[2],PointCoords2[0],PointCoords2[1],PointCoords2[2]});

            // Moves by `b1r-2*Fe1r`, landing at `Fe1r` in from the right edge; e.g. left edge -20,
            // `b1r`=240, `Fe1r`=50 gives ticks at -20, 30, 170 and 220.
            PointCoords[0]=PointCoords[0]+(b1r-Fe1r)-Fe1r;
            PointCoords2[0]=PointCoords2[0]+(b1r-Fe1r)-Fe1r;
            Polyline=AcadDoc.ModelSpace.AddPolyline(new double[]{PointCoords[0],PointCoords[1],PointCoords[2],PointCoords2[0],PointCoords2[1],PointCoords2[2]});

            PointCoords[0]=x1-(b1r-br)/2+b1r;
            PointCoords2[0]=x1-(b1r-br)/2+b1r;
            Polyline=AcadDoc.ModelSpace.AddPolyline(new double[]{PointCoords[0],PointCoords[1],PointCoords[2],PointCoords2[0],PointCoords2[1],PointCoords2[2]});

            PointCoords[0]=x1-(b1r-br)/2;
            PointCoords2[0]=x1-(b1r-br)/2+b1r;
            // Adding and subtracting 2*Sc puts both ends at `y1`+20*Sc, so this is one horizontal
            // line across the full plate width.
            Polyline=AcadDoc.ModelSpace.AddPolyline(new double[]{PointCoords[0],PointCoords[1]+2*Sc,PointCoords[2],PointCoords2[0],PointCoords2[1]-2*Sc,PointCoords2[2]});
            // Shifting the text start left by 8.75*Sc roughly centres 20*Sc high text over each
            // span; the middle span is labelled with `Fa1r`.
            AcadDoc.ModelSpace.AddText(Fe1r.ToString(),new double[]{x1-(b1r-br)/2+Fe1r/2-17.5*Sc/2,y1+15,0},20*Sc);
            AcadDoc.ModelSpace.AddText(Fa1r.ToString(),new double[]{x1-(b1r-br)/2+Fe1r+Fa1r/2-17.5*Sc/2,y1+15,0},20*Sc);
            AcadDoc.ModelSpace.AddText(Fe1r.ToString(),new double[]{x1-(b1r-br)/2+b1r-Fe1r/2-17.5*Sc/2,y1+15,0},20*Sc);

            //顶部b1r
            PointCoords[0]=x1-(b1r-br)/2;
            // A second chain 40*Sc higher shows the overall plate width `b1r`, using the same
            // tick, line and text pattern.
            PointCoords[1]=y1+58*Sc;
            PointCoords2[0]=x1-(b1r-br)/2;
            PointCoords2[1]=y1+62*Sc;
            PointCoords[2]=PointCoords2[2]=0;
            Polyline=AcadDoc.ModelSpace.AddPolyline(new double[]{PointCoords[0],PointCoords[1],PointCoords[2],PointCoords2[0],PointCoords2[1],PointCoords2[2]});
            PointCoords[0]=x1-(b1r-br)/2+b1r;
            PointCoords2[0]=x1-(b1r-br)/2+b1r;
            Polyline=AcadDoc.ModelSpace.AddPolyline(new double[]{PointCoords[0],PointCoords[1],PointCoords[2],PointCoords2[0],PointCoords2[1],PointCoords2[2]});
            PointCoords[0]=x1-(b1r-br)/2;
            PointCoords2[0]=x1-(b1r-br)/2+b1r;
            Polyline=AcadDoc.ModelSpace.AddPolyline(new double[]{PointCoords[0],PointCoords[1]+2*Sc,PointCoords[2],PointCoords2[0],PointCoords2[1]-2*Sc,PointCoords2[2]});
            AcadDoc.ModelSpace.AddText(b1r.ToString(),new double[]{x1-(b1r-br)/2+b1r/2-17.5*Sc/2,y1+50,0},20*Sc);

            // Mirrors the upper offset below the section: down through both flanges (`tr`), the
            // clear depth `hr` and the lower plate (`t1r`), then the same bolt allowance.
            y1=y1Backup-tr-hr-tr-t1r-HFr-DownTolFr-3;

            //底部b2
            PointCoords[0]=x1;
            PointCoords[1]=y1-18*Sc;
            PointCoords2[0]=x1;
            PointCoords2[1]=y1-22*Sc;
            PointCoords[2]=PointCoords2[2]=0;
            Polyline=AcadDoc.ModelSpace.AddPolyline(new double[]{PointCoords[0],PointCoords[1],PointCoords[2],PointCoords2[0],PointCoords2[1],PointCoords2[2]});
            Polyline=AcadDoc.ModelSpace.AddPolyline(new double[]{PointCoords[0]+b2r,PointCoords[1],PointCoords[2],PointCoords2[0]+b2r,PointCoords2[1],PointCoords2[2]});
            Polyline=AcadDoc.ModelSpace.AddPolyline(new double[]{PointCoords[0],PointCoords[1]-2*Sc,PointCoords[2],PointCoords2[0]+b2r,PointCoords2[1]+2*Sc,PointCoords2[2]});
            AcadDoc.ModelSpace.AddText(b2r.ToString(),new double[]{x1+b2r/2-17.5*Sc/2,y1-15-17*Sc,0},20*Sc);

            //顶部
            PointCoords[0]=x1;
            PointCoords[1]=y1-58*Sc;
            PointCoords2[0]=x1;
            PointCoords2[1]=y1-62*Sc;
            PointCoords[2]=PointCoords2[2]=0;
            Polyline=AcadDoc.ModelSpace.AddPolyline(new double[]{PointCoords[0],PointCoords[1],PointCoords[2],PointCoords2[0],PointCoords2[1],PointCoords2[2]});
            Polyline=AcadDoc.ModelSpace.AddPolyline(new double[]{PointCoords[0]+br,PointCoords[1],PointCoords[2],PointCoords2[0]+br,PointCoords2[1],PointCoords2[2]});
            Polyline=AcadDoc.ModelSpace.AddPolyline(new double[]{PointCoords[0],PointCoords[1]-2*Sc,PointCoords[2],PointCoords2[0]+br,PointCoords2[1]+2*Sc,PointCoords2[2]});
            AcadDoc.ModelSpace.AddText(br.ToString(),new double[]{x1+br/2-17.5*Sc/2,y1-50-17*Sc,0},20*Sc);



            // The vertical depth chains measure down from the top of the upper flange, so `y1`
            // returns to the caller's value.
            y1=y1Backup;
            // Keeps the chain 20 units clear of whichever is wider, the plate or the beam flange.
            if(b1r-br>=0)x1=x1-(b1r-br)/2-20;
            else x1=x1-20;

            Polyline=AcadDoc.ModelSpace.AddPolyline(new double[]{x1-2,y1,0,x1+2,y1,0});
            Polyline=AcadDoc.ModelSpace.AddPolyline(new double[]{x1-2,y1-tr,0,x1+2,y1-tr,0});
            Polyline=AcadDoc.ModelSpace.AddPolyline(new double[]{x1-2,y1-tr-hr,0,x1+2,y1-tr-hr,0});
            Polyline=AcadDoc.ModelSpace.AddPolyline(new double[]{x1-2,y1-tr-hr-tr,0,x1+2,y1-tr-hr-tr,0});
            Polyline=AcadDoc.ModelSpace.AddPolyline(new double[]{x1,y1,0,x1,y1-tr-hr-tr,0});
            // Rotating each label by pi/2 about its own insertion point makes it read along the
            // vertical chain.
            AcadDoc.ModelSpace.AddText(tr.ToString(),new double[]{x1-17*Sc,y1-tr/2,0},17*Sc).Rotate(new double[]{x1-17*Sc,y1-tr/2,0},Math.PI/2);
            AcadDoc.ModelSpace.AddText(hr.ToString(),new double[]{x1-17*Sc,y1-tr-hr/2,0},17*Sc).Rotate(new double[]{x1-17*Sc,y1-tr-hr/2,0},Math.PI/2);
            AcadDoc.ModelSpace.AddText(tr.ToString(),new double[]{x1-17*Sc,y1-tr-hr-tr/2,0},17*Sc).Rotate(new double[]{x1-17*Sc,y1-tr-hr-tr/2,0},Math.PI/2);

            // A second chain 40 units further left adds the plate thicknesses and shows the beam
            // depth as the single total `2*tr+hr`.
            x1-=40;

            Polyline=AcadDoc.ModelSpace.AddPolyline(new double[]{x1-2,y1+t1r,0,x1+2,y1+t1r,0});
            Polyline=AcadDoc.ModelSpace.AddPolyline(new double[]{x1-2,y1,0,x1+2,y1,0});
            Polyline=AcadDoc.ModelSpace.AddPolyline(new double[]{x1-2,y1-tr-hr-tr,0,x1+2,y1-tr-hr-tr,0});
            Polyline=AcadDoc.ModelSpace.AddPolyline(new double[]{x1-2,y1-tr-hr-tr-t1r,0,x1+2,y1-tr-hr-tr-t1r,0});
            Polyline=AcadDoc.ModelSpace.AddPolyline(new double[]{x1,y1+t1r,0,x1,y1-tr-hr-tr-t1r,0});
            AcadDoc.ModelSpace.AddText(t1r.ToString(),new double[]{x1-17*Sc,y1+t1r/2,0},17*Sc).Rotate(new double[]{x1-17*Sc,y1+t1r/2,0},Math.PI/2);
            AcadDoc.ModelSpace.AddText((2*tr+hr).ToString(),new double[]{x1-17*Sc,y1-tr-hr/2,0},17*Sc).Rotate(new double[]{x1-17*Sc,y1-tr-hr/2,0},Math.PI/2);
            AcadDoc.ModelSpace.AddText(t1r.ToString(),new double[]{x1-17*Sc,y1-tr-hr-tr-t1r/2,0},17*Sc).Rotate(new double[]{x1-17*Sc,y1-tr-hr-tr-t1r/2,0},Math.PI/2);


            // The web bolt chain sits 40*Sc right of the beam's right edge.
            x1=x1Backup+br+40*Sc;
            // `y1` still holds the caller's value here, so this is the top of a web plate of
            // height `h1r` centred in the clear depth `hr`.
            y1=y1-tr-(hr-h1r)/2;

            Polyline=AcadDoc.ModelSpace.AddPolyline(new double[]{x1-2,y1,0,x1+2,y1,0});
            AcadDoc.ModelSpace.AddText(We1r.ToString(),new double[]{x1+25*Sc,y1-We1r/2,0},17*Sc).Rotate(new double[]{x1+25*Sc,y1-We1r/2,0},Math.PI/2);
            Polyline=AcadDoc.ModelSpace.AddPolyline(new double[]{x1-2,y1-h1r,0,x1+2,y1-h1r,0});
            AcadDoc.ModelSpace.AddText(We1r.ToString(),new double[]{x1+25*Sc,y1-h1r+We1r/2,0},17*Sc).Rotate(new double[]{x1+25*Sc,y1-h1r+We1r/2,0},Math.PI/2);
            // One tick per bolt row, at `We1r + (i-1)*Wa1r` below the plate top; spacing labels go
            // between rows only, so `WvbN`=3 gives three ticks and two `Wa1r` labels. `WvbN` of 0
            // draws no row ticks.
            for(int i=1;i<=WvbN;++i)
            {
                Polyline=AcadDoc.ModelSpace.AddPolyline(new double[]{x1-2,y1-We1r-(i-1)*Wa1r,0,x1+2,y1-We1r-(i-1)*Wa1r,0});
                if(i!=WvbN)AcadDoc.ModelSpace.AddText((Math.Round(Wa1r)).ToString(),new double[]{x1+25*Sc,y1-We1r-(i-1)*Wa1r-Wa1r/2,0},17*Sc).Rotate(new double[]{x1+25*Sc,y1-We1r-(i-1)*Wa1r-Wa1r/2,0},Math.PI/2);
            }
            Polyline=AcadDoc.ModelSpace.AddPolyline(new double[]{x1,y1,0,x1,y1-h1r,0});
            #endregion
        }
        /// <summary>
        /// Places leader lines and part tags (P1, P2, P3) plus bolt count and size callouts.
        /// `Mirror` adds a reflected copy and keeps the original, so one call labels both the upper
        /// and lower instances.
        /// </summary>
        void DrawLabelCad(double x1,double y1,int LayerIndex)
        {
            double br=SBCIBolted.b;
            double tr=SBCIBolted.t;
            double hr=SBCIBolted.h;
            double sr=SBCIBolted.s;
            double b1r=SBCIBolted.b1;
            double t1r=SBCIBolted.t1;
            double s1r=SBCIBolted.s1;
            double h1r=SBCIBolted.h1;
            double t2r=SBCIBolted.t2;
            double b2r=SBCIBolted.b2;
            double Fe1r=SBCIBolted.Fe1;
            double Fe2r=SBCIBolted.Fe2;
            double Fa1r=SBCIBolted.Fa1;
            double Fa2r=SBCIBolted.Fa2;
            double We1r=SBCIBolted.We1;
            double We2r=SBCIBolted.We2;
            double Wa1r=SBCIBolted.Wa1;
            double Wa2r=SBCIBolted.Wa2;
            double dFr=Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[0];
            double ThkFr=Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[1];
            double AwFr=Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[2];
            double HFr=Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[3];
            double HgFr=Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[4];
            double DownTolFr=Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[5];
            int FBoltNr=SBCIBolted.FBoltN;
            int WbN=SBCIBolted.WBoltNx;
            int WvbN=SBCIBolted.WBoltNy;

            AutoCAD.AcadPolyline Polyline;
            #region 构件标记
            AutoCAD.AcadLayers Layers=AcadDoc.Layers;
            AcadDoc.ActiveLayer=Layers.Item(LayerIndex);

            double[] PointCoords=new double[3];

            double x1Backup=x1;
            double y1Backup=y1;
            // Starts at the right edge of the centred plate, halfway through its thickness `t1r`
            // above the flange.
            x1=x1+br+(b1r-br)/2;
            y1=y1+t1r/2;


            AcadText TePointCoords;
            PointCoords[0]=x1;PointCoords[1]=y1;PointCoords[2]=0;
            // Three points: a 50 by 50 diagonal followed by a 50-long horizontal shoulder that
            // carries the text.
            Polyline=AcadDoc.ModelSpace.AddPolyline(new double[]{PointCoords[0],PointCoords[1],PointCoords[2],PointCoords[0]+50,PointCoords[1]+50,PointCoords[2],PointCoords[0]+50+50,PointCoords[1]+50,PointCoords[2]});
            // The mirror axis is the horizontal line at the beam's mid-depth, `y1Backup-tr-hr/2`;
            // the reflected copy points at the lower plate.
            Polyline.Mirror(new double[]{x1,y1Backup-tr-hr/2,0},new double[]{x1+10,y1Backup-tr-hr/2,0});
            TePointCoords=AcadDoc.ModelSpace.AddText("P1",new double[]{PointCoords[0]+50+50/2,PointCoords[1]+50+10,PointCoords[2]},17);
            TePointCoords.Mirror(new double[]{x1,y1Backup-tr-hr/2,0},new double[]{x1+10,y1Backup-tr-hr/2,0});

            //顶部
            x1=x1Backup+br;
            // P2 points at the middle of a part `t2r` thick hanging just under the upper flange at
            // the beam's right edge; its leader runs down-right and is mirrored to the lower
            // flange the same way.
            y1=y1Backup-tr-t2r/2;
            PointCoords[0]=x1;PointCoords[1]=y1;PointCoords[2]=0;
            Polyline=AcadDoc.ModelSpace.AddPolyline(new double[]{PointCoords[0],PointCoords[1],PointCoords[2],PointCoords[0]+50,PointCoords[1]-50,PointCoords[2],PointCoords[0]+50+50,PointCoords[1]-50,PointCoords[2]});
            Polyline.Mirror(new double[]{x1,y1Backup-tr-hr/2,0},new double[]{x1+10,y1Backup-tr-hr/2,0});
            TePointCoords=AcadDoc.ModelSpace.AddText("P2",new double[]{PointCoords[0]+50+50/2,PointCoords[1]-50+10,PointCoords[2]},17);
            TePointCoords.Mirror(new double[]{x1,y1Backup-tr-hr/2,0},new double[]{x1+10,y1Backup-tr-hr/2,0});

            //中部
            x1=x1Backup+br/2-sr/2-s1r/2;
            y1=y1Backup-tr-hr/2;
            PointCoords[0]=x1;PointCoords[1]=y1;PointCoords[2]=0;
            Polyline=AcadDoc.ModelSpace.AddPolyline(new double[]{PointCoords[0],PointCoords[1],PointCoords[2],PointCoords[0]-s1r-75,PointCoords[1],PointCoords[2]});
            TePointCoords=AcadDoc.ModelSpace.AddText("P3",new double[]{PointCoords[0]-(35+s1r/2)-17,PointCoords[1]+10,PointCoords[2]},17);


            //底部
            //基于1端板
            x1=x1Backup+(Fe1r-(b1r-br)/2);
            y1=y1Backup+t1r+HFr+DownTolFr+3;

            PointCoords[0]=x1;PointCoords[1]=y1;PointCoords[2]=0;
            Polyline=AcadDoc.ModelSpace.AddPolyline(new double[]{PointCoords[0],PointCoords[1],PointCoords[2],PointCoords[0]+Fa1r/2,PointCoords[1]+40,PointCoords[2]});
            // The leader is mirrored about the beam's vertical centreline, so the opposite bolt
            // line gets a matching leader.
            Polyline.Mirror(new double[]{x1Backup+br/2,y1,0},new double[]{x1Backup+br/2,y1+10,0});
            Polyline=AcadDoc.ModelSpace.AddPolyline(new double[]{PointCoords[0]+Fa1r/2,PointCoords[1]+40,PointCoords[2],PointCoords[0]+Fa1r/2+50,PointCoords[1]+40,PointCoords[2]});
            // The count doubles `FBoltNr` for the two sides, then the diameter value is appended;
            // e.g. `FBoltNr`=4 gives "8" followed by `FlangeBoltDia`.
            TePointCoords=AcadDoc.ModelSpace.AddText(((FBoltNr)*2).ToString()+SBCIBolted.FlangeBoltDia,new double[]{PointCoords[0]+Fa1r/2,PointCoords[1]+40+10,PointCoords[2]},17);

            
            // Starts right of the web by half of `sr`, plus `s1r`, plus the same flange bolt
            // allowance used above.
            x1=x1Backup+br/2+sr/2+s1r+HFr+DownTolFr+3;
            y1=y1Backup-tr-(hr-h1r)/2;
            // Every bolt row gets its own leader, and all of them end at one point 40 right of the
            // web plate's mid-height, forming a fan.
            for(int i=1;i<=WvbN;++i)
            {
                Polyline=AcadDoc.ModelSpace.AddPolyline(new double[]{x1,y1-We1r-(i-1)*Wa1r,0,x1+40,y1-h1r/2,0});
            }
            Polyline=AcadDoc.ModelSpace.AddPolyline(new double[]{x1+40,y1-h1r/2,0,x1+40+50,y1-h1r/2,0});
            // Total web bolts are columns times rows times 2; e.g. `WbN`=2, `WvbN`=3 gives "12"
            // followed by `WebBoltDia`.
            TePointCoords=AcadDoc.ModelSpace.AddText((WbN*WvbN*2).ToString()+SBCIBolted.WebBoltDia,new double[]{x1+40,y1-h1r/2+10,0},17);
            #endregion
            }
        /// <summary>
        /// Draws the flange outlines and web edge lines of the shifted view by drawing one quarter
        /// and mirroring it three times. Axes are the vertical line at `x1+5` and the beam's
        /// horizontal mid-depth, so the pieces meet with a 10-unit gap at the axis.
        /// </summary>
        void DrawIBeamCad2(double x1,double y1,int LayerIndex)
        {
            double br=SBCIBolted.b;
            double tr=SBCIBolted.t;
            double hr=SBCIBolted.h;
            double sr=SBCIBolted.s;
            double b1r=SBCIBolted.b1;
            double t1r=SBCIBolted.t1;
            double s1r=SBCIBolted.s1;
            double h1r=SBCIBolted.h1;
            double t2r=SBCIBolted.t2;
            double b2r=SBCIBolted.b2;
            double Fe1r=SBCIBolted.Fe1;
            double Fe2r=SBCIBolted.Fe2;
            double Fa1r=SBCIBolted.Fa1;
            double Fa2r=SBCIBolted.Fa2;
            double We1r=SBCIBolted.We1;
            double We2r=SBCIBolted.We2;
            double Wa1r=SBCIBolted.Wa1;
            double Wa2r=SBCIBolted.Wa2;
            double dFr=Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[0];
            double ThkFr=Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[1];
            double AwFr=Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[2];
            double HFr=Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[3];
            double HgFr=Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[4];
            double DownTolFr=Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[5];
            int FBoltNr=SBCIBolted.FBoltN;
            int WbN=SBCIBolted.WBoltNx;
            int WvbN=SBCIBolted.WBoltNy;


            #region 画实体

            AutoCAD.AcadPolyline Polyline;
            AutoCAD.AcadPolyline MirroredPolyline;
            AutoCAD.AcadLayers Layers=AcadDoc.Layers;
            AcadDoc.ActiveLayer=Layers.Item(LayerIndex);

            // Shifts right past the section view by `br+200` plus the plate length
            // `2*Fe2r+(FBoltNr-1)*Fa2r`, making `x1` the right end of the left-hand pieces;
            // `DrawPlateOnBeamCad2` applies the same shift.
            x1=x1+br+150+50+Fe2r+(FBoltNr-1)*Fa2r+Fe2r;
            
            // The flange rectangle runs 50 further left than the plate length, so the beam extends
            // beyond the plates drawn by `DrawPlateOnBeamCad2`.
            double[] PointCoords4=new double[]{x1-Fe2r-(FBoltNr-1)*Fa2r-Fe2r-50,y1,0,x1,y1,0,x1,y1-tr,0,x1-Fe2r-(FBoltNr-1)*Fa2r-Fe2r-50,y1-tr,0};
            
            Polyline=AcadDoc.ModelSpace.AddPolyline(PointCoords4);
            Polyline.Mirror(new double[]{x1+5,y1,0},new double[]{x1+5,y1+10,0});
            // `Mirror` returns the new copy, which is reflected again about the vertical axis;
            // together the calls give upper and lower flanges on both sides.
            MirroredPolyline=Polyline.Mirror(new double[]{x1,y1-tr-hr/2,0},new double[]{x1+5,y1-tr-hr/2,0});
            MirroredPolyline.Mirror(new double[]{x1+5,y1,0},new double[]{x1+5,y1+10,0});
            // The web end line covers only the strip between the flange and the web plate,
            // `(hr-h1r)/2` long, and is mirrored into all four corners.
            Polyline=AcadDoc.ModelSpace.AddPolyline(new double[]{x1,y1-tr,0,x1,y1-tr-(hr-h1r)/2,0});
            Polyline.Mirror(new double[]{x1+5,y1,0},new double[]{x1+5,y1+10,0});
            MirroredPolyline=Polyline.Mirror(new double[]{x1,y1-tr-hr/2,0},new double[]{x1+5,y1-tr-hr/2,0});
            MirroredPolyline.Mirror(new double[]{x1+5,y1,0},new double[]{x1+5,y1+10,0});


            // The following shape is always drawn on layer 7, whatever `LayerIndex` the caller
            // passed.
            AcadDoc.ActiveLayer=Layers.Item(7);

            // A vertical line at the beam's left end, interrupted at mid-depth by a small zigzag,
            // is drawn and mirrored to the right-hand end.
            AcadDoc.ModelSpace.AddPolyline(new double[]
            {
                x1-Fe2r-(FBoltNr-1)*Fa2r-Fe2r-50,y1+20,0,
                x1-Fe2r-(FBoltNr-1)*Fa2r-Fe2r-50,y1-tr-hr/2+20,0,
                x1-Fe2r-(FBoltNr-1)*Fa2r-Fe2r-50-20,y1-tr-hr/2,0,
                x1-Fe2r-(FBoltNr-1)*Fa2r-Fe2r-50+20,y1-tr-hr/2,0,
                x1-Fe2r-(FBoltNr-1)*Fa2r-Fe2r-50,y1-tr-hr/2-20,0,
                x1-Fe2r-(FBoltNr-1)*Fa2r-Fe2r-50,y1-tr-hr-tr-20,0,
            }).Mirror(new double[]{x1+5,y1,0},new double[]{x1+5,y1+10,0});
            #endregion
            }
        /// <summary>
        /// Draws the web plate and flange plate outlines of the shifted view on `LayerIndex`, using
        /// the same origin shift and mirror axes as `DrawIBeamCad2` so they line up with its
        /// flanges.
        /// </summary>
        void DrawPlateOnBeamCad2(double x1,double y1,int LayerIndex)
        {
            double br=SBCIBolted.b;
            double tr=SBCIBolted.t;
            double hr=SBCIBolted.h;
            double sr=SBCIBolted.s;
            double b1r=SBCIBolted.b1;
            double t1r=SBCIBolted.t1;
            double s1r=SBCIBolted.s1;
            double h1r=SBCIBolted.h1;
            double t2r=SBCIBolted.t2;
            double b2r=SBCIBolted.b2;
            double Fe1r=SBCIBolted.Fe1;
            double Fe2r=SBCIBolted.Fe2;
            double Fa1r=SBCIBolted.Fa1;
            double Fa2r=SBCIBolted.Fa2;
            double We1r=SBCIBolted.We1;
            double We2r=SBCIBolted.We2;
            double Wa1r=SBCIBolted.Wa1;
            double Wa2r=SBCIBolted.Wa2;
            double dFr=Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[0];
            double ThkFr=Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[1];
            double AwFr=Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[2];
            double HFr=Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[3];
            double HgFr=Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[4];
            double DownTolFr=Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[5];
            int FBoltNr=SBCIBolted.FBoltN;
            int WbN=SBCIBolted.WBoltNx;
            int WvbN=SBCIBolted.WBoltNy;

            AutoCAD.AcadPolyline Polyline;
            AutoCAD.AcadPolyline MirroredPolyline;
            AutoCAD.AcadLayers Layers=AcadDoc.Layers;
            AcadDoc.ActiveLayer=Layers.Item(LayerIndex);

            double y1Backup=y1;
            // Same right shift as `DrawIBeamCad2`; `y1` then moves to the top of the web plate,
            // centred in `hr`.
            x1=x1+br+150+50+Fe2r+(FBoltNr-1)*Fa2r+Fe2r;
            y1=y1-tr-(hr-h1r)/2;

            //端板中部辅助线
            AcadDoc.ModelSpace.AddPolyline(new double[]{x1+5,y1,0,x1-We2r-(WbN-1)*Wa2r-We2r,y1,0,x1-We2r-(WbN-1)*Wa2r-We2r,y1-h1r,0,x1+5,y1-h1r,0}).Mirror(new double[]{x1+5,y1,0},new double[]{x1+5,y1+10,0});
            y1=y1Backup-tr;
            // Three sides of a `t2r` thick plate under the upper flange, open on top where it
            // meets the flange; mirroring about `y1-hr/2` (the beam mid-depth, since `y1` is
            // already below the flange) places its copy above the lower flange.
            Polyline=AcadDoc.ModelSpace.AddPolyline(new double[]{x1,y1,0,x1,y1-t2r,0,x1-Fe2r-(FBoltNr-1)*Fa2r-Fe2r,y1-t2r,0,x1-Fe2r-(FBoltNr-1)*Fa2r-Fe2r,y1,0});
            Polyline.Mirror(new double[]{x1+5,y1,0},new double[]{x1+5,y1+10,0});
            MirroredPolyline=Polyline.Mirror(new double[]{x1,y1-hr/2,0},new double[]{x1+5,y1-hr/2,0});
            MirroredPolyline.Mirror(new double[]{x1+5,y1,0},new double[]{x1+5,y1+10,0});

            //底部
            y1=y1Backup;
            // The plate on top of the upper flange starts on the mirror axis so its halves join,
            // and its lower edge is the flange top itself. The second mirror puts it below the
            // lower flange.
            Polyline=AcadDoc.ModelSpace.AddPolyline(new double[]{x1+5,y1+t1r,0,x1-Fe2r-(FBoltNr-1)*Fa2r-Fe2r,y1+t1r,0,x1-Fe2r-(FBoltNr-1)*Fa2r-Fe2r,y1,0});
            Polyline.Mirror(new double[]{x1+5,y1,0},new double[]{x1+5,y1+10,0});
            MirroredPolyline=Polyline.Mirror(new double[]{x1,y1-tr-hr/2,0},new double[]{x1+5,y1-tr-hr/2,0});
            MirroredPolyline.Mirror(new double[]{x1+5,y1,0},new double[]{x1+5,y1+10,0});
        }

        
        

        
    }    
    
}
