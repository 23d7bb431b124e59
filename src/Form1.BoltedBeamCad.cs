/*
 * Builds an AutoCAD drawing of a bolted I-beam connection through the AutoCAD COM interface, and
 * includes two helpers that give the second moment of a web bolt group. CreateCadFileSbCIBolted is
 * the entry point. It needs AcadApp and AcadDoc to be set already, and it calls the drawing
 * helpers in sequence from one base point. Those helpers read their dimensions straight from the
 * static SBCIBolted values and BoltedConnection.Bolt.GetBoltProp, so those values must be filled
 * in first. Each helper switches the active layer and then adds polylines to ModelSpace. The
 * origin (x1, y1) is the top-left corner of the top flange, and y decreases downward. Symmetric
 * parts are drawn once and copied with Mirror.
 */
using System;
using System.Windows.Forms;
using ETABSv1;
using System.Runtime.InteropServices;
using AutoCAD;

namespace ConnectionDesign
{
    public partial class Form1 : Form
    {
        /// <summary>
        /// Rounds to one decimal place with Math.Round's default midpoint rule (to even), so 12.25
        /// gives 12.2 and 12.35 gives 12.4.
        /// </summary>
        private double R(double V)
        {
            return Math.Round(V, 1);
        }

        /// <summary>
        /// Adds up the squared distances of bolt columns from the group's centre line and
        /// multiplies the sum by the bolt area pi*d_bw²/4. It works on one half of the group and
        /// doubles the result for the mirrored half. Example: Nx=4, Ny=2, bw=200, We2=30, Wa2=60,
        /// d_bw=20 gives distances 70 and 10, so 2*(4900+100)=10000, doubled to 20000, times 314.16
        /// is about 6.28e6.
        /// </summary>
        private double CalculateIxw(int Nx, int Ny, double bw, double d_bw, double We2, double Wa2)
        {
            double Ixw = 0;
            // Nx/2 is integer division. With an odd Nx the middle column is not counted, and with
            // Nx below 2 the loop never runs and the result is 0.
            for(int i=1;i<= Nx/2; i++)
            {
                // Distance of column i from the centre. Column 1 sits We2 inside the half-width
                // bw/2, and each later column moves Wa2 closer to the centre.
                var ccx = bw / 2 - We2 - (i - 1) * Wa2;
                Ixw = Ixw + Ny * Math.Pow(ccx, 2);
            }
            // The factor 2 adds the mirrored half of the group, and pi*d²/4 turns the count of
            // squared distances into area times distance squared.
            Ixw = Ixw * 2 * Math.PI * Math.Pow(d_bw, 2) / 4;
            return Ixw;
        }
        /// <summary>
        /// Same method as CalculateIxw, but across rows. It uses the plate height h1 with edge
        /// distance We1 and pitch Wa1, and each row holds Nx bolts. An odd Ny leaves out the middle
        /// row.
        /// </summary>
        private double CalculateIyw(int Ny, int Nx, double h1, double d_bw, double We1, double Wa1)
        {
            double Iyw = 0;
            for (int i = 1; i <= Ny/2; i++)
            {
                var ccx = h1 / 2 - We1 - (i - 1) * Wa1;
                Iyw = Iyw + Nx * Math.Pow(ccx, 2);
            }
            Iyw = Iyw * 2 * Math.PI * Math.Pow(d_bw, 2) / 4;
            return Iyw;
        }

        /// <summary>
        /// Does nothing unless both COM references are set. The drawing is built in this order: the
        /// main elevation, a second view from the *2 helpers, the sections drawn by DrawP1 to
        /// DrawP3 with their dimensions, a repeated elevation placed to the right, and finally the
        /// labels.
        /// </summary>
        private void CreateCadFileSbCIBolted()
        {
            // Both checks are needed because every helper writes through this.AcadDoc and would
            // fail on null.
            if (this.AcadApp != null && this.AcadDoc != null)
            {
                var b = SBCIBolted.b;
                var t = SBCIBolted.t;
                var h = SBCIBolted.h;
                var s = SBCIBolted.s;

                var b1 = SBCIBolted.b1;
                var t1 = SBCIBolted.t1;
                var s1 = SBCIBolted.s1;
                var h1 = SBCIBolted.h1;
                var t2 = SBCIBolted.t2;
                var b2 = SBCIBolted.b2;

                var Fe1 = SBCIBolted.Fe1;
                var Fe2 = SBCIBolted.Fe2;
                var Fa1 = SBCIBolted.Fa1;
                var Fa2 = SBCIBolted.Fa2;
                var We1 = SBCIBolted.We1;
                var We2 = SBCIBolted.We2;
                var Wa1 = SBCIBolted.Wa1;
                var Wa2 = SBCIBolted.Wa2;
                // Each call looks up the same bolt diameter again. Element 0 is used as the bolt's
                // drawn width and elements 1 to 5 as the part sizes that DrawBoltOnFlangeBeamCad
                // uses.
                var df = BoltedConnection.Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[0];
                var Sf1 = BoltedConnection.Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[1];
                var Sf2 = BoltedConnection.Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[2];
                var Sf3 = BoltedConnection.Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[3];
                var Sf4 = BoltedConnection.Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[4];
                var Sf5 = BoltedConnection.Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[5];

                var Nf = SBCIBolted.FBoltN;
                var Nx = SBCIBolted.WBoltNx;
                var Ny = SBCIBolted.WBoltNy;

                // Fixed base point in drawing units. Every view is placed relative to it.
                double x1 = 400;
                double y1 = 200;

                //Add IBeam
                this.DrawIBeamCad(x1, y1, b, t, h, s, 1);
                //Add Plate
                this.DrawPlateOnBeamCad(x1, y1, b1, t1, h1, s1, b, t, h, s, b2, t2, 2);
                //Add Flange Bolt
                this.DrawBoltOnFlangeBeamCad(x1, y1, 3);
                //Add Web Bolt
                this.DrawBoltOnWebBeamCad(x1, y1, 3);
                //Add Dim
                this.DrawDimCad(x1, y1, 4);

                //Add IBeam2
                this.DrawIBeamCad2(x1, y1, 1);
                //Add Plate2
                this.DrawPlateOnBeamCad2(x1, y1, 2);
                //Add Flange Bolt 2
                this.DrawBoltOnFlangeBeamCad2(x1, y1, 3);
                //Add Web Bolt 2
                this.DrawBoltOnWebBeamCad2(x1, y1, 3);
                //Add Dim2
                this.DrawDimCad2(x1, y1, 4);

                //Add 1-1
                this.DrawP1(x1, y1, 2);
                //Add 1-1
                this.DrawP1Dim(x1, y1, 4);

                //Add 2-2
                this.DrawP2(x1, y1, 2);
                //Add 2-2
                this.DrawP2Dim(x1, y1, 4);

                //Add 3-3
                this.DrawP3(x1, y1, 2);
                //Add 3-3
                this.DrawP3Dim(x1, y1, 4);

                //Add final
                x1 = x1 + b + 150 + 100 + (Fe2 + (Nf - 1) * Fa2 + Fe2) * 2 + 10 + 150;
                // The x1 shift above puts this copy beside the earlier views. For example, with
                // b=200, Fe2=40, Nf=3 and Fa2=70 it gives 400+200+150+100+(40+140+40)*2+10+150 =
                // 1450. Dimension and section views are not redrawn for this copy.
                this.DrawIBeamCad(x1, y1, b, t, h, s, 1);
                this.DrawPlateOnBeamCad(x1, y1, b1, t1, h1, s1, b, t, h, s, b2, t2, 2);
                this.DrawBoltOnFlangeBeamCad(x1, y1, 3);
                this.DrawBoltOnWebBeamCad(x1, y1, 3);


                //Add Label
                this.DrawLabelCad(x1, y1, 8);

                // The message box is modal, so the COM references are released only after the user
                // closes it.
                MessageBox.Show("The AutoCad drawing is finished", "Information", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                // Releasing these references leaves the fields non-null. Any later drawing through
                // them works on COM objects that have already been released.
                if (this.AcadApp != null && Marshal.IsComObject(this.AcadApp)) Marshal.ReleaseComObject(this.AcadApp);
                if (this.AcadDoc != null && Marshal.IsComObject(this.AcadDoc)) Marshal.ReleaseComObject(this.AcadDoc);
            }
        }
        /// <summary>
        /// Draws three closed rectangles (top flange, web, bottom flange) on the layer at
        /// LayerIndex. Together they give an I-section of total depth 2t+h.
        /// </summary>
        private void DrawIBeamCad(double x1, double y1, double b, double t, double h, double s, int LayerIndex)
        {
            AcadLayers layers = this.AcadDoc.Layers;
            this.AcadDoc.ActiveLayer = layers.Item(LayerIndex);
            double[] arrpoint;
            AcadPolyline plineObj;
            // Top flange, b wide and t thick. The first point is repeated at the end so the
            // outline closes.
            arrpoint = new double[] { x1, y1, 0, x1 + b, y1, 0, x1 + b, y1 - t, 0, x1, y1 - t, 0, x1, y1, 0 };
            plineObj = this.AcadDoc.ModelSpace.AddPolyline(arrpoint);
            // Web, s wide and h high, centred at x1+b/2 and hanging from the underside of the top
            // flange.
            arrpoint = new double[] { x1 + b / 2 - s / 2, y1 - t, 0, x1 + b / 2 + s / 2, y1 - t, 0, x1 + b / 2 + s / 2, y1 - t - h, 0, x1 + b / 2 - s / 2, y1 - t - h, 0, x1 + b / 2 - s / 2, y1 - t, 0 };
            plineObj = this.AcadDoc.ModelSpace.AddPolyline(arrpoint);
            // Bottom flange, the same size as the top one, starting at depth t+h below y1.
            arrpoint = new double[] { x1, y1 - t - h, 0, x1 + b, y1 - t - h, 0, x1 + b, y1 - t - h - t, 0, x1, y1 - t - h - t, 0, x1, y1 - t - h, 0 };
            plineObj = this.AcadDoc.ModelSpace.AddPolyline(arrpoint);
        }
        /// <summary>
        /// Draws the connection plates and copies them with Mirror. The outer flange plates are
        /// drawn only when b1 &gt; b. A web plate goes on each side of the web. Four inner flange
        /// plates go under the top flange and over the bottom flange. Mirror lines are the vertical
        /// centre line x1+b/2 and the mid-depth line y1-t-h/2.
        /// </summary>
        private void DrawPlateOnBeamCad(double x1, double y1, double b1, double t1, double h1, double s1, double b, double t, double h, double s, double b2, double t2, int LayerIndex)
        {
            AcadLayers layers = this.AcadDoc.Layers;
            this.AcadDoc.ActiveLayer = layers.Item(LayerIndex);
            // How far the outer plate reaches past each flange edge. For example, b1=240 and b=200
            // give laz=20.
            double laz = (b1 - b) / 2;
            double[] arrpoint;
            AcadPolyline plineObj;
            // If the plate is no wider than the flange, no outer flange plate is drawn at all.
            if (b1 > b)
            {
                arrpoint = new double[] { x1, y1, 0, x1 - laz, y1, 0, x1 - laz, y1 + t1, 0, x1 - laz + b1, y1 + t1, 0, x1 - laz + b1, y1, 0, x1 + b, y1, 0 };
                plineObj = this.AcadDoc.ModelSpace.AddPolyline(arrpoint);
                // The top outer plate is an open outline that starts and ends at the flange
                // corners. Mirroring it about mid-depth gives the plate under the bottom flange.
                plineObj.Mirror(new double[] { x1, y1 - t - h / 2, 0 }, new double[] { x1 + 10, y1 - t - h / 2, 0 });
            }
            // Left web plate, s1 thick against the web face. It is h1 high and centred in the web
            // depth, because its top edge is (h-h1)/2 below the flange.
            arrpoint = new double[] { x1 + b / 2 - s / 2, y1 - t - (h - h1) / 2, 0, x1 + b / 2 - s / 2 - s1, y1 - t - (h - h1) / 2, 0, x1 + b / 2 - s / 2 - s1, y1 - t - (h - h1) / 2 - h1, 0, x1 + b / 2 - s / 2, y1 - t - (h - h1) / 2 - h1, 0 };
            plineObj = this.AcadDoc.ModelSpace.AddPolyline(arrpoint);
            // Copy for the right-hand web plate.
            plineObj.Mirror(new double[] { x1 + b / 2, y1, 0 }, new double[] { x1 + b / 2, y1 + 10, 0 });
            // Inner plate b2 wide under the top flange, starting at the left flange edge. The
            // three mirrors that follow give the other three corners of the section.
            arrpoint = new double[] { x1, y1 - t, 0, x1, y1 - t - t2, 0, x1 + b2, y1 - t - t2, 0, x1 + b2, y1 - t, 0 };
            plineObj = this.AcadDoc.ModelSpace.AddPolyline(arrpoint);
            plineObj.Mirror(new double[] { x1 + b / 2, y1, 0 }, new double[] { x1 + b / 2, y1 + 10, 0 });
            // Only this copy is kept. It is the bottom-left plate, and mirroring it about the
            // centre line gives the bottom-right plate.
            plineObj = plineObj.Mirror(new double[] { x1, y1 - t - h / 2, 0 }, new double[] { x1 + 10, y1 - t - h / 2, 0 });
            plineObj.Mirror(new double[] { x1 + b / 2, y1, 0 }, new double[] { x1 + b / 2, y1 + 10, 0 });
        }
        /// <summary>
        /// Draws the pieces of one flange bolt and makes four copies of each piece: about the
        /// vertical centre line, about mid-depth, and the mid-depth copy again about the centre
        /// line. So one bolt appears in each corner of the section. x2 keeps the beam origin for
        /// the mirror lines, and x1 becomes the bolt axis.
        /// </summary>
        private void DrawBoltOnFlangeBeamCad(double x1, double y1, int LayerIndex)
        {
            var b = SBCIBolted.b;
            var t = SBCIBolted.t;
            var h = SBCIBolted.h;
            var s = SBCIBolted.s;

            var b1 = SBCIBolted.b1;
            var t1 = SBCIBolted.t1;
            var s1 = SBCIBolted.s1;
            var h1 = SBCIBolted.h1;
            var t2 = SBCIBolted.t2;
            var b2 = SBCIBolted.b2;

            var Fe1 = SBCIBolted.Fe1;
            var Fe2 = SBCIBolted.Fe2;
            var Fa1 = SBCIBolted.Fa1;
            var Fa2 = SBCIBolted.Fa2;
            var We1 = SBCIBolted.We1;
            var We2 = SBCIBolted.We2;
            var Wa1 = SBCIBolted.Wa1;
            var Wa2 = SBCIBolted.Wa2;
            var df = BoltedConnection.Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[0];
            var Sf1 = BoltedConnection.Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[1];
            var Sf2 = BoltedConnection.Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[2];
            var Sf3 = BoltedConnection.Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[3];
            var Sf4 = BoltedConnection.Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[4];
            var Sf5 = BoltedConnection.Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[5];

            var Nf = SBCIBolted.FBoltN;
            var Nx = SBCIBolted.WBoltNx;
            var Ny = SBCIBolted.WBoltNy;

            AcadLayers layers = this.AcadDoc.Layers;
            AcadDoc.ActiveLayer = layers.Item(LayerIndex);

            var x2 = x1;
            // Bolt axis is Fe1 in from the outer plate's left edge, which lies (b1-b)/2 left of
            // the flange. Example: Fe1=45, b1=240 and b=200 give x2+25.
            x1 = x1 + Fe1 - (b1 - b) / 2;
            double[] arrpoint;
            AcadPolyline plineObj, plineObjM;

            // Open rectangle of width df, running Sf1 downward from the underside of the inner
            // plate at y1-t-t2.
            arrpoint = new double[] { x1 - df / 2, y1 - t - t2, 0, x1 - df / 2, y1 - t - t2 - Sf1, 0, x1 + df / 2, y1 - t - t2 - Sf1, 0, x1 + df / 2, y1 - t - t2, 0 };
            plineObj = this.AcadDoc.ModelSpace.AddPolyline(arrpoint);
            // Neither this mirror's result nor the one in the matching later step is kept, because
            // the copy is not mirrored again.
            plineObj.Mirror(new double[] { x2 + b / 2, y1, 0 }, new double[] { x2 + b / 2, y1 + 10, 0 });
            // plineObjM holds the mid-depth copy so it can be mirrored about the centre line,
            // which fills the fourth corner.
            plineObjM = plineObj.Mirror(new double[] { x2, y1 - t - h / 2, 0 }, new double[] { x2 + 10, y1 - t - h / 2, 0 });
            plineObjM.Mirror(new double[] { x2 + b / 2, y1, 0 }, new double[] { x2 + b / 2, y1 + 10, 0 });

            // Two vertical lines, at df/4 either side of the axis, drawn over the same Sf1 span.
            arrpoint = new double[] { x1 - df / 4, y1 - t - t2, 0, x1 - df / 4, y1 - t - t2 - Sf1, 0 };
            plineObj = this.AcadDoc.ModelSpace.AddPolyline(arrpoint);
            plineObj.Mirror(new double[] { x2 + b / 2, y1, 0 }, new double[] { x2 + b / 2, y1 + 10, 0 });
            plineObjM = plineObj.Mirror(new double[] { x2, y1 - t - h / 2, 0 }, new double[] { x2 + 10, y1 - t - h / 2, 0 });
            plineObjM.Mirror(new double[] { x2 + b / 2, y1, 0 }, new double[] { x2 + b / 2, y1 + 10, 0 });

            arrpoint = new double[] { x1 + df / 4, y1 - t - t2, 0, x1 + df / 4, y1 - t - t2 - Sf1, 0 };
            plineObj = this.AcadDoc.ModelSpace.AddPolyline(arrpoint);
            plineObj.Mirror(new double[] { x2 + b / 2, y1, 0 }, new double[] { x2 + b / 2, y1 + 10, 0 });
            plineObjM = plineObj.Mirror(new double[] { x2, y1 - t - h / 2, 0 }, new double[] { x2 + 10, y1 - t - h / 2, 0 });
            plineObjM.Mirror(new double[] { x2 + b / 2, y1, 0 }, new double[] { x2 + b / 2, y1 + 10, 0 });

            // A rectangle Sf2 wide and Sf3 high sits on the top of the outer plate at y1+t1. The
            // next part, Sf4 wide and Sf5 high, stacks directly on it.
            arrpoint = new double[] { x1 - Sf2 / 2, y1 + t1, 0, x1 - Sf2 / 2, y1 + t1 + Sf3, 0, x1 + Sf2 / 2, y1 + t1 + Sf3, 0, x1 + Sf2 / 2, y1 + t1, 0 };
            plineObj = this.AcadDoc.ModelSpace.AddPolyline(arrpoint);
            plineObj.Mirror(new double[] { x2 + b / 2, y1, 0 }, new double[] { x2 + b / 2, y1 + 10, 0 });
            plineObjM = plineObj.Mirror(new double[] { x2, y1 - t - h / 2, 0 }, new double[] { x2 + 10, y1 - t - h / 2, 0 });
            plineObjM.Mirror(new double[] { x2 + b / 2, y1, 0 }, new double[] { x2 + b / 2, y1 + 10, 0 });
            // Second stacked rectangle. It starts where the first one ends, at height y1+t1+Sf3.
            arrpoint = new double[] { x1 - Sf4 / 2, y1 + t1 + Sf3, 0, x1 - Sf4 / 2, y1 + t1 + Sf3 + Sf5, 0, x1 + Sf4 / 2, y1 + t1 + Sf3 + Sf5, 0, x1 + Sf4 / 2, y1 + t1 + Sf3, 0 };
            plineObj = this.AcadDoc.ModelSpace.AddPolyline(arrpoint);
            plineObj.Mirror(new double[] { x2 + b / 2, y1, 0 }, new double[] { x2 + b / 2, y1 + 10, 0 });
            plineObjM = plineObj.Mirror(new double[] { x2, y1 - t - h / 2, 0 }, new double[] { x2 + 10, y1 - t - h / 2, 0 });
            plineObjM.Mirror(new double[] { x2 + b / 2, y1, 0 }, new double[] { x2 + b / 2, y1 + 10, 0 });

            arrpoint = new double[] { x1 - Sf4 / 4, y1 + t1 + Sf3, 0, x1 - Sf4 / 4, y1 + t1 + Sf3 + Sf5, 0 };
            plineObj = this.AcadDoc.ModelSpace.AddPolyline(arrpoint);
            plineObj.Mirror(new double[] { x2 + b / 2, y1, 0 }, new double[] { x2 + b / 2, y1 + 10, 0 });
            plineObjM = plineObj.Mirror(new double[] { x2, y1 - t - h / 2, 0 }, new double[] { x2 + 10, y1 - t - h / 2, 0 });
            plineObjM.Mirror(new double[] { x2 + b / 2, y1, 0 }, new double[] { x2 + b / 2, y1 + 10, 0 });
            arrpoint = new double[] { x1 + Sf4 / 4, y1 + t1 + Sf3, 0, x1 + Sf4 / 4, y1 + t1 + Sf3 + Sf5, 0 };
            plineObj = this.AcadDoc.ModelSpace.AddPolyline(arrpoint);
            plineObj.Mirror(new double[] { x2 + b / 2, y1, 0 }, new double[] { x2 + b / 2, y1 + 10, 0 });
            plineObjM = plineObj.Mirror(new double[] { x2, y1 - t - h / 2, 0 }, new double[] { x2 + 10, y1 - t - h / 2, 0 });
            plineObjM.Mirror(new double[] { x2 + b / 2, y1, 0 }, new double[] { x2 + b / 2, y1 + 10, 0 });

            // Small cap, 3 units high and Sf4/2 wide, on top of the Sf5 part.
            arrpoint = new double[] { x1 - Sf4 / 4, y1 + t1 + Sf3 + Sf5, 0, x1 - Sf4 / 4, y1 + t1 + Sf3 + Sf5 + 3, 0, x1 + Sf4 / 4, y1 + t1 + Sf3 + Sf5 + 3, 0, x1 + Sf4 / 4, y1 + t1 + Sf3 + Sf5, 0 };
            plineObj = this.AcadDoc.ModelSpace.AddPolyline(arrpoint);
            plineObj.Mirror(new double[] { x2 + b / 2, y1, 0 }, new double[] { x2 + b / 2, y1 + 10, 0 });
            plineObjM = plineObj.Mirror(new double[] { x2, y1 - t - h / 2, 0 }, new double[] { x2 + 10, y1 - t - h / 2, 0 });
            plineObjM.Mirror(new double[] { x2 + b / 2, y1, 0 }, new double[] { x2 + b / 2, y1 + 10, 0 });
        }
        /// <summary>
        /// Draws one bolt per row for Ny rows on each web plate. The left side shows a body and a
        /// single line mirrored to both sides. The right side shows the stacked parts sized by
        /// elements 2 to 5 of the web bolt's properties.
        /// </summary>
        private void DrawBoltOnWebBeamCad(double x1, double y1, int LayerIndex)
        {
            var b = SBCIBolted.b;
            var t = SBCIBolted.t;
            var h = SBCIBolted.h;
            var s = SBCIBolted.s;

            var b1 = SBCIBolted.b1;
            var t1 = SBCIBolted.t1;
            var s1 = SBCIBolted.s1;
            var h1 = SBCIBolted.h1;
            var t2 = SBCIBolted.t2;
            var b2 = SBCIBolted.b2;

            var Fe1 = SBCIBolted.Fe1;
            var Fe2 = SBCIBolted.Fe2;
            var Fa1 = SBCIBolted.Fa1;
            var Fa2 = SBCIBolted.Fa2;
            var We1 = SBCIBolted.We1;
            var We2 = SBCIBolted.We2;
            var Wa1 = SBCIBolted.Wa1;
            var Wa2 = SBCIBolted.Wa2;
            var dw = BoltedConnection.Bolt.GetBoltProp(SBCIBolted.WebBoltDia)[0];
            var Sw1 = BoltedConnection.Bolt.GetBoltProp(SBCIBolted.WebBoltDia)[1];
            var Sw2 = BoltedConnection.Bolt.GetBoltProp(SBCIBolted.WebBoltDia)[2];
            var Sw3 = BoltedConnection.Bolt.GetBoltProp(SBCIBolted.WebBoltDia)[3];
            var Sw4 = BoltedConnection.Bolt.GetBoltProp(SBCIBolted.WebBoltDia)[4];
            var Sw5 = BoltedConnection.Bolt.GetBoltProp(SBCIBolted.WebBoltDia)[5];

            var Nf = SBCIBolted.FBoltN;
            var Nx = SBCIBolted.WBoltNx;
            var Ny = SBCIBolted.WBoltNy;

            AcadLayers layers = this.AcadDoc.Layers;
            AcadDoc.ActiveLayer = layers.Item(LayerIndex);

            var x2 = x1;
            // Moves x1 to the outer face of the left web plate, which is s/2+s1 left of the web
            // centre.
            x1 = x1 + b / 2 - s / 2 - s1;
            // Moves y1 to the top edge of the web plate, so rows are measured from the plate, not
            // from the beam.
            y1 = y1 - t - (h - h1) / 2;
            double[] arrpoint;
            AcadPolyline plineObj;
            // Row i is centred at y1-We1-(i-1)*Wa1. For example, We1=40, Wa1=70 and i=3 place the
            // row 180 below the plate top.
            for (int i =1; i <= Ny; i++)
            {
                // Open rectangle dw tall, running s1 further left from the plate's outer face and
                // centred on the row.
                arrpoint = new double[] { x1, y1 - We1 - (i - 1) * Wa1 + dw / 2, 0, x1 - s1, y1 - We1 - (i - 1) * Wa1 + dw / 2, 0, x1 - s1, y1 - We1 - (i - 1) * Wa1 - dw / 2, 0, x1, y1 - We1 - (i - 1) * Wa1 - dw / 2, 0 };
                plineObj = this.AcadDoc.ModelSpace.AddPolyline(arrpoint);

                // A line dw/4 above the row centre. Mirroring it about the row gives the matching
                // line dw/4 below.
                arrpoint = new double[] { x1, y1 - We1 - (i - 1) * Wa1 + dw / 4, 0, x1 - s1, y1 - We1 - (i - 1) * Wa1 + dw / 4, 0 };
                plineObj = this.AcadDoc.ModelSpace.AddPolyline(arrpoint);
                plineObj = plineObj.Mirror(new double[] { x1, y1 - We1 - (i - 1) * Wa1, 0 }, new double[] { x1 + 10, y1 - We1 - (i - 1) * Wa1, 0 });
            }
            // Moves x1 to the outer face of the right web plate, mirroring the offset used for the
            // left side.
            x1 = x2 + b / 2 + s / 2 + s1;
            for (int i = 1; i <= Ny; i++)
            {
                // Rectangle Sw2 tall and Sw3 wide off the right plate face. The next part, Sw4
                // tall and Sw5 wide, starts where it ends at x1+Sw3.
                arrpoint = new double[] { x1, y1 - We1 - (i - 1) * Wa1 + Sw2 / 2, 0, x1 + Sw3, y1 - We1 - (i - 1) * Wa1 + Sw2 / 2, 0, x1 + Sw3, y1 - We1 - (i - 1) * Wa1 - Sw2 / 2, 0, x1, y1 - We1 - (i - 1) * Wa1 - Sw2 / 2, 0 };
                plineObj = this.AcadDoc.ModelSpace.AddPolyline(arrpoint);
                arrpoint = new double[] { x1 + Sw3, y1 - We1 - (i - 1) * Wa1 + Sw4 / 2, 0, x1 + Sw3 + Sw5, y1 - We1 - (i - 1) * Wa1 + Sw4 / 2, 0, x1 + Sw3 + Sw5, y1 - We1 - (i - 1) * Wa1 - Sw4 / 2, 0, x1 + Sw3, y1 - We1 - (i - 1) * Wa1 - Sw4 / 2, 0 };
                plineObj = this.AcadDoc.ModelSpace.AddPolyline(arrpoint);
                arrpoint = new double[] { x1 + Sw3, y1 - We1 - (i - 1) * Wa1 + Sw4 / 4, 0, x1 + Sw3 + Sw5, y1 - We1 - (i - 1) * Wa1 + Sw4 / 4, 0 };
                plineObj = this.AcadDoc.ModelSpace.AddPolyline(arrpoint);
                // Copies the Sw4/4 line about the row centre so it shows at both Sw4/4 offsets.
                plineObj = plineObj.Mirror(new double[] { x1, y1 - We1 - (i - 1) * Wa1, 0 }, new double[] { x1 + 10, y1 - We1 - (i - 1) * Wa1, 0 });
                // Cap 3 units wide and Sw4/2 tall at the outer end of the Sw5 part.
                arrpoint = new double[] { x1 + Sw3 + Sw5, y1 - We1 - (i - 1) * Wa1 + Sw4 / 4, 0, x1 + Sw3 + Sw5 + 3, y1 - We1 - (i - 1) * Wa1 + Sw4 / 4, 0, x1 + Sw3 + Sw5 + 3, y1 - We1 - (i - 1) * Wa1 - Sw4 / 4, 0, x1 + Sw3 + Sw5, y1 - We1 - (i - 1) * Wa1 - Sw4 / 4, 0 };
                plineObj = this.AcadDoc.ModelSpace.AddPolyline(arrpoint);
            }
        }
    }
}
