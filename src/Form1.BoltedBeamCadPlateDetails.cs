/*
 * Draws the AutoCAD plate details for a bolted beam connection: dimension chains for plate P1, the
 * outline, holes and dimensions of plate P2, and the outline and bolt grid of plate P3. Each
 * method reads section sizes, edge distances, bolt pitches and bolt counts from the static
 * SBCIBolted values, makes the given layer active, and adds polylines, circles and text to model
 * space. All four methods start from the same (x1, y1) origin and apply the same downward offset,
 * so the plate tops line up. P2 and P3 are shifted right by multiples of P1's overall width plus a
 * 150 gap, which places the views side by side. Most features are drawn once on the left half and
 * copied with Mirror across a vertical axis, which keeps each plate symmetric.
 */
using System;
using System.Windows.Forms;
using ConnectionDesign.BoltedConnection;
using ConnectionDesign.BoltedConnection.BeamToBeam;
using System.Diagnostics.Eventing.Reader;
using System.Runtime.CompilerServices;
using ETABSv1;

namespace ConnectionDesign
{
    public partial class Form1 : Form
    {
        private void DrawP1Dim(double x1, double y1, int LayerIndex)
        {
            double b = SBCIBolted.b;
            double t = SBCIBolted.t;
            double h = SBCIBolted.h;
            double s = SBCIBolted.s;

            double b1 = SBCIBolted.b1;
            double t1 = SBCIBolted.t1;
            double s1 = SBCIBolted.s1;
            double h1 = SBCIBolted.h1;

            double t2 = SBCIBolted.t2;
            double b2 = SBCIBolted.b2;

            double Fe1 = SBCIBolted.Fe1;
            double Fe2 = SBCIBolted.Fe2;
            double Fa1 = SBCIBolted.Fa1;
            double Fa2 = SBCIBolted.Fa2;
            double We1 = SBCIBolted.We1;
            double We2 = SBCIBolted.We2;
            double Wa1 = SBCIBolted.Wa1;
            double Wa2 = SBCIBolted.Wa2;

            // Each bolt property is looked up by index for the flange bolt size; only WashThi and
            // NutHei feed the drawing offset below.
            double FlangeBoltDia = Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[0];
            double FlangeBoltHoleDia = Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[1];
            double WashDia = Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[2];
            double WashThi = Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[3];
            double NutDia = Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[4];
            double NutHei = Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[5];

            int Fn = SBCIBolted.FBoltN;
            int Wnx = SBCIBolted.WBoltNx;
            int Wny = SBCIBolted.WBoltNy;
            double FHoleDia = 0;
            // If the hole diameter text does not parse, TryParse leaves FHoleDia at 0.
            double.TryParse(Bolt.GetHoleDia(SBCIBolted.FlangeBoltDia), out FHoleDia);
            AutoCAD.AcadPolyline pline;
            AutoCAD.AcadCircle circle;
            AutoCAD.AcadText text;
            AutoCAD.AcadLayers layers = AcadDoc.Layers;
            // Entities added afterwards land on this layer, so it must be set before any Add call.
            AcadDoc.ActiveLayer = layers.Item(LayerIndex);
            double y11 = y1;
            double x11 = x1;
            y1 = y1 - t - h - t - t1 - WashThi - NutHei - 3 - 17 - (100 - 60) - 150 + 17;
            //Flange
            double[] pts = { x1, y1 + 2, 0, x1, y1 - 2, 0 };
            pline = AcadDoc.ModelSpace.AddPolyline(pts);
            // Mirror keeps the original and adds a copy reflected across the vertical line at x1 +
            // half + 5, so each tick appears on both halves, 10 units apart at the centre.
            pline.Mirror(new double[] { x1 + Fe2 + (Fn - 1) * Fa2 + Fe2 + 5, y1, 0 }, new double[] { x1 + Fe2 + (Fn - 1) * Fa2 + Fe2 + 5, y1 + 10, 0 });
            pts = new double[] { x1 + Fe2 + (Fn - 1) * Fa2 + Fe2, y1 + 2, 0, x1 + Fe2 + (Fn - 1) * Fa2 + Fe2, y1 - 2, 0 };
            pline = AcadDoc.ModelSpace.AddPolyline(pts);
            pline.Mirror(new double[] { x1 + Fe2 + (Fn - 1) * Fa2 + Fe2 + 5, y1, 0 }, new double[] { x1 + Fe2 + (Fn - 1) * Fa2 + Fe2 + 5, y1 + 10, 0 });
            // This baseline spans only the left half; its mirrored copy covers the right half.
            pts = new double[] { x1, y1, 0, x1 + Fe2 + (Fn - 1) * Fa2 + Fe2, y1, 0 };
            pline = AcadDoc.ModelSpace.AddPolyline(pts);
            pline.Mirror(new double[] { x1 + Fe2 + (Fn - 1) * Fa2 + Fe2 + 5, y1, 0 }, new double[] { x1 + Fe2 + (Fn - 1) * Fa2 + Fe2 + 5, y1 + 10, 0 });
            // One tick per bolt column at x1 + Fe2 + (i - 1) * Fa2; with Fn = 1 only one tick is
            // drawn, at Fe2.
            for (int i = 1; i <= Fn; i++)
            {
                pts = new double[] { x1 + Fe2 + (i - 1) * Fa2, y1 + 2, 0, x1 + Fe2 + (i - 1) * Fa2, y1 - 2, 0 };
                pline = AcadDoc.ModelSpace.AddPolyline(pts);
                pline.Mirror(new double[] { x1 + Fe2 + (Fn - 1) * Fa2 + Fe2 + 5, y1, 0 }, new double[] { x1 + Fe2 + (Fn - 1) * Fa2 + Fe2 + 5, y1 + 10, 0 });
            }
            // Labels are placed 10 above the line at the middle of each segment and then mirrored
            // like the ticks.
            text = AcadDoc.ModelSpace.AddText(Convert.ToString(Fe2), new double[] { x1 + Fe2 / 2, y1 + 10, 0 }, 17);
            text.Mirror(new double[] { x1 + Fe2 + (Fn - 1) * Fa2 + Fe2 + 5, y1, 0 }, new double[] { x1 + Fe2 + (Fn - 1) * Fa2 + Fe2 + 5, y1 + 10, 0 });
            text = AcadDoc.ModelSpace.AddText(Convert.ToString(Fe2), new double[] { x1 + Fe2 + (Fn - 1) * Fa2 + Fe2 / 2, y1 + 10, 0 }, 17);
            text.Mirror(new double[] { x1 + Fe2 + (Fn - 1) * Fa2 + Fe2 + 5, y1, 0 }, new double[] { x1 + Fe2 + (Fn - 1) * Fa2 + Fe2 + 5, y1 + 10, 0 });
            // There are Fn - 1 pitch gaps, so with Fn = 1 no Fa2 label is written.
            for (int i = 1; i <= Fn - 1; i++)
            {
                text = AcadDoc.ModelSpace.AddText(Convert.ToString(Fa2), new double[] { x1 + Fe2 + (i - 1) * Fa2 + Fa2 / 2, y1 + 10, 0 }, 17);
                text.Mirror(new double[] { x1 + Fe2 + (Fn - 1) * Fa2 + Fe2 + 5, y1, 0 }, new double[] { x1 + Fe2 + (Fn - 1) * Fa2 + Fe2 + 5, y1 + 10, 0 });
            }

            // The overall dimension sits 40 above the chain and spans the whole width, 2 * half +
            // 10.
            y1 = y1 + 40;
            pts = new double[] { x1, y1 + 2, 0, x1, y1 - 2, 0 };
            pline = AcadDoc.ModelSpace.AddPolyline(pts);
            pts = new double[] { x1 + (Fe2 + (Fn - 1) * Fa2 + Fe2) * 2 + 10, y1 + 2, 0, x1 + (Fe2 + (Fn - 1) * Fa2 + Fe2) * 2 + 10, y1 - 2, 0 };
            pline = AcadDoc.ModelSpace.AddPolyline(pts);
            pts = new double[] { x1, y1, 0, x1 + (Fe2 + (Fn - 1) * Fa2 + Fe2) * 2 + 10, y1, 0 };
            pline = AcadDoc.ModelSpace.AddPolyline(pts);
            // Fd equals the length of the overall line: with half = 200, (200 + 5) * 2 = 410 = 2 *
            // 200 + 10.
            double Fd = (Fe2 + (Fn - 1) * Fa2 + Fe2 + 5) * 2;
            text = AcadDoc.ModelSpace.AddText(Convert.ToString(Fd), new double[] { x1 + Fe2 + (Fn - 1) * Fa2 + Fe2 + 5, y1 + 10, 0 }, 17);
            // Resets to the plate's top edge (no +17) as the start of the vertical chain.
            y1 = y11 - t - h - t - t1 - WashThi - NutHei - 3 - 17 - (100 - 60) - 150;
            // The vertical chain is drawn 17 units left of the plate's left edge.
            x1 = x1 - 17;
            pts = new double[] { x1 + 2, y1, 0, x1 - 2, y1, 0 };
            pline = AcadDoc.ModelSpace.AddPolyline(pts);
            // Vertical labels are placed left of the line at the middle of the segment and rotated
            // by pi/2, so they read along the line.
            text = AcadDoc.ModelSpace.AddText(Convert.ToString(Fe1), new double[] { x1 - 0 - 17, y1 - Fe1 / 2, 0 }, 17);
            text.Rotate(new double[] { x1 - 0 - 17, y1 - Fe1 / 2, 0 }, (90 / 180.0) * Math.PI);
            pts = new double[] { x1 + 2, y1 - Fe1, 0, x1 - 2, y1 - Fe1, 0 };
            pline = AcadDoc.ModelSpace.AddPolyline(pts);
            text = AcadDoc.ModelSpace.AddText(Convert.ToString(Fa1), new double[] { x1 - 0 - 17, y1 - Fe1 - Fa1 / 2, 0 }, 17);
            text.Rotate(new double[] { x1 - 0 - 17, y1 - Fe1 - Fa1 / 2, 0 }, (90 / 180.0) * Math.PI);
            // The ticks sit at 0, Fe1, Fe1 + Fa1 and 2 * Fe1 + Fa1 below the top, splitting the
            // height into Fe1, Fa1, Fe1.
            pts = new double[] { x1 + 2, y1 - Fe1 - Fa1, 0, x1 - 2, y1 - Fe1 - Fa1, 0 };
            pline = AcadDoc.ModelSpace.AddPolyline(pts);
            text = AcadDoc.ModelSpace.AddText(Convert.ToString(Fe1), new double[] { x1 - 0 - 17, y1 - Fe1 - Fa1 - Fe1 / 2, 0 }, 17);
            text.Rotate(new double[] { x1 - 0 - 17, y1 - Fe1 - Fa1 - Fe1 / 2, 0 }, (90 / 180.0) * Math.PI);
            pts = new double[] { x1 + 2, y1 - Fe1 - Fa1 - Fe1, 0, x1 - 2, y1 - Fe1 - Fa1 - Fe1, 0 };
            pline = AcadDoc.ModelSpace.AddPolyline(pts);
            pts = new double[] { x1, y1, 0, x1, y1 - Fe1 - Fa1 - Fe1, 0 };
            pline = AcadDoc.ModelSpace.AddPolyline(pts);
            // The overall vertical line sits a further 40 to the left, outside the chain.
            x1 = x1 - 40;
            pts = new double[] { x1 + 2, y1, 0, x1 - 2, y1, 0 };
            pline = AcadDoc.ModelSpace.AddPolyline(pts);
            pts = new double[] { x1 + 2, y1 - Fe1 - Fa1 - Fe1, 0, x1 - 2, y1 - Fe1 - Fa1 - Fe1, 0 };
            pline = AcadDoc.ModelSpace.AddPolyline(pts);
            pts = new double[] { x1, y1, 0, x1, y1 - Fe1 - Fa1 - Fe1, 0 };
            pline = AcadDoc.ModelSpace.AddPolyline(pts);
            // The overall label shows b1 and is centred using b1, but the line above spans
            // 2*Fe1+Fa1. The two agree only when b1 equals that sum.
            text = AcadDoc.ModelSpace.AddText(Convert.ToString(b1), new double[] { x1 - 0 - 17, y1 - b1 / 2 - 17, 0 }, 17);
            text.Rotate(new double[] { x1 - 0 - 17, y1 - b1 / 2 - 17, 0 }, (90 / 180.0) * Math.PI);
            // The title is placed at the original x and 85 below the plate's b1 extent, with a
            // 100-long underline 25 below it.
            text = AcadDoc.ModelSpace.AddText("P1", new double[] { x11, y1 - b1 - 85, 0 }, 25);
            pts = new double[] { x11, y1 - b1 - 85 - 25, 0, x11 + 100, y1 - b1 - 85 - 25, 0 };
            pline = AcadDoc.ModelSpace.AddPolyline(pts);
            // SetWidth makes segment 0 of the underline 5 units wide at both ends, so it prints as
            // a heavy bar.
            pline.SetWidth(0, 5, 5);
        } //Draw P1 Dimensions to drawing

        /// <summary>
        /// Draws plate P2 as a closed rectangle of height b2 with one row of flange-bolt holes,
        /// placed to the right of P1's view.
        /// </summary>
        private void DrawP2(double x1, double y1, int LayerIndex)
        {
            double b = SBCIBolted.b;
            double t = SBCIBolted.t;
            double h = SBCIBolted.h;
            double s = SBCIBolted.s;

            double b1 = SBCIBolted.b1;
            double t1 = SBCIBolted.t1;
            double s1 = SBCIBolted.s1;
            double h1 = SBCIBolted.h1;

            double t2 = SBCIBolted.t2;
            double b2 = SBCIBolted.b2;

            double Fe1 = SBCIBolted.Fe1;
            double Fe2 = SBCIBolted.Fe2;
            double Fa1 = SBCIBolted.Fa1;
            double Fa2 = SBCIBolted.Fa2;
            double We1 = SBCIBolted.We1;
            double We2 = SBCIBolted.We2;
            double Wa1 = SBCIBolted.Wa1;
            double Wa2 = SBCIBolted.Wa2;

            double FlangeBoltDia = Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[0];
            double FlangeBoltHoleDia = Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[1];
            double WashDia = Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[2];
            double WashThi = Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[3];
            double NutDia = Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[4];
            double NutHei = Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[5];

            int Fn = SBCIBolted.FBoltN;
            int Wnx = SBCIBolted.WBoltNx;
            int Wny = SBCIBolted.WBoltNy;
            double FHoleDia = 0;
            double.TryParse(Bolt.GetHoleDia(SBCIBolted.FlangeBoltDia), out FHoleDia);
            AutoCAD.AcadPolyline pline;
            AutoCAD.AcadCircle circle;
            AutoCAD.AcadText text;
            AutoCAD.AcadLayers layers = AcadDoc.Layers;
            AcadDoc.ActiveLayer = layers.Item(LayerIndex);
            double y11 = y1;
            double x11 = x1;
            // Same downward offset as the other views, so P2's top edge lines up with P1's.
            y1 = y1 - t - h - t - t1 - WashThi - NutHei - 3 - 17 - (100 - 60) - 150;
            // Shift right by P1's full width (2 * half + 10) plus a 150 gap; DrawP2Dim uses the
            // same shift.
            x1 = x1 + (Fe2 + (Fn - 1) * Fa2 + Fe2) * 2 + 10 + 150;
            // The closed rectangle has width 2*half+10 and height b2. The last point repeats
            // the first point to close the outline.
            double[] pts = { x1, y1, 0, x1 + (Fe2 + (Fn - 1) * Fa2 + Fe2) * 2 + 10, y1, 0, x1 + (Fe2 + (Fn - 1) * Fa2 + Fe2) * 2 + 10, y1 - b2, 0, x1, y1 - b2, 0, x1, y1, 0 };
            pline = AcadDoc.ModelSpace.AddPolyline(pts);
            for (int i = 1; i <= Fn; i++)
            {
                // Holes sit in one row at depth Fe1 - (b1 - b) / 2 below the top; for example Fe1
                // = 50, b1 = 200 and b = 180 give 40.
                pts = new double[] { x1 + Fe2 + (i - 1) * Fa2, y1 - (Fe1 - (b1 - b) / 2), 0 };
                // The radius is half the parsed hole diameter; when parsing failed, the circles
                // have radius 0.
                circle = AcadDoc.ModelSpace.AddCircle(pts, FHoleDia / 2);
                // Each hole on the left half gets a mirrored twin across x1 + half + 5, so the
                // rectangle shows 2 * Fn holes.
                circle.Mirror(new double[] { x1 + Fe2 + (Fn - 1) * Fa2 + Fe2 + 5, y1, 0 }, new double[] { x1 + Fe2 + (Fn - 1) * Fa2 + Fe2 + 5, y1 + 10, 0 });
            }
        } //Draw P2 to drawing

        /// <summary>
        /// Dimensions P2 using the same horizontal chain and overall line as DrawP1Dim, then a
        /// vertical chain split at the hole row, and an underlined "P2" title.
        /// </summary>
        private void DrawP2Dim(double x1, double y1, int LayerIndex)
        {
            double b = SBCIBolted.b;
            double t = SBCIBolted.t;
            double h = SBCIBolted.h;
            double s = SBCIBolted.s;

            double b1 = SBCIBolted.b1;
            double t1 = SBCIBolted.t1;
            double s1 = SBCIBolted.s1;
            double h1 = SBCIBolted.h1;

            double t2 = SBCIBolted.t2;
            double b2 = SBCIBolted.b2;

            double Fe1 = SBCIBolted.Fe1;
            double Fe2 = SBCIBolted.Fe2;
            double Fa1 = SBCIBolted.Fa1;
            double Fa2 = SBCIBolted.Fa2;
            double We1 = SBCIBolted.We1;
            double We2 = SBCIBolted.We2;
            double Wa1 = SBCIBolted.Wa1;
            double Wa2 = SBCIBolted.Wa2;

            double FlangeBoltDia = Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[0];
            double FlangeBoltHoleDia = Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[1];
            double WashDia = Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[2];
            double WashThi = Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[3];
            double NutDia = Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[4];
            double NutHei = Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[5];

            int Fn = SBCIBolted.FBoltN;
            int Wnx = SBCIBolted.WBoltNx;
            int Wny = SBCIBolted.WBoltNy;
            double FHoleDia = 0;
            double.TryParse(Bolt.GetHoleDia(SBCIBolted.FlangeBoltDia), out FHoleDia);
            AutoCAD.AcadPolyline pline;
            AutoCAD.AcadCircle circle;
            AutoCAD.AcadText text;
            AutoCAD.AcadLayers layers = AcadDoc.Layers;
            AcadDoc.ActiveLayer = layers.Item(LayerIndex);
            double y11 = y1;
            double x11 = x1;
            // The +17 raises the horizontal chain above P2's top edge, as in DrawP1Dim.
            y1 = y1 - t - h - t - t1 - WashThi - NutHei - 3 - 17 - (100 - 60) - 150 + 17;
            // Must match the shift in DrawP2, or the dimensions would not line up with the plate.
            x1 = x1 + (Fe2 + (Fn - 1) * Fa2 + Fe2) * 2 + 10 + 150;
            //Flange
            double[] pts = { x1, y1 + 2, 0, x1, y1 - 2, 0 };
            pline = AcadDoc.ModelSpace.AddPolyline(pts);
            // Mirrored across the same axis as the holes in DrawP2, so ticks fall on the holes of
            // both halves.
            pline.Mirror(new double[] { x1 + Fe2 + (Fn - 1) * Fa2 + Fe2 + 5, y1, 0 }, new double[] { x1 + Fe2 + (Fn - 1) * Fa2 + Fe2 + 5, y1 + 10, 0 });
            pts = new double[] { x1 + Fe2 + (Fn - 1) * Fa2 + Fe2, y1 + 2, 0, x1 + Fe2 + (Fn - 1) * Fa2 + Fe2, y1 - 2, 0 };
            pline = AcadDoc.ModelSpace.AddPolyline(pts);
            pline.Mirror(new double[] { x1 + Fe2 + (Fn - 1) * Fa2 + Fe2 + 5, y1, 0 }, new double[] { x1 + Fe2 + (Fn - 1) * Fa2 + Fe2 + 5, y1 + 10, 0 });
            pts = new double[] { x1, y1, 0, x1 + Fe2 + (Fn - 1) * Fa2 + Fe2, y1, 0 };
            pline = AcadDoc.ModelSpace.AddPolyline(pts);
            pline.Mirror(new double[] { x1 + Fe2 + (Fn - 1) * Fa2 + Fe2 + 5, y1, 0 }, new double[] { x1 + Fe2 + (Fn - 1) * Fa2 + Fe2 + 5, y1 + 10, 0 });
            for (int i = 1; i <= Fn; i++)
            {
                pts = new double[] { x1 + Fe2 + (i - 1) * Fa2, y1 + 2, 0, x1 + Fe2 + (i - 1) * Fa2, y1 - 2, 0 };
                pline = AcadDoc.ModelSpace.AddPolyline(pts);
                pline.Mirror(new double[] { x1 + Fe2 + (Fn - 1) * Fa2 + Fe2 + 5, y1, 0 }, new double[] { x1 + Fe2 + (Fn - 1) * Fa2 + Fe2 + 5, y1 + 10, 0 });
            }
            text = AcadDoc.ModelSpace.AddText(Convert.ToString(Fe2), new double[] { x1 + Fe2 / 2, y1 + 10, 0 }, 17);
            text.Mirror(new double[] { x1 + Fe2 + (Fn - 1) * Fa2 + Fe2 + 5, y1, 0 }, new double[] { x1 + Fe2 + (Fn - 1) * Fa2 + Fe2 + 5, y1 + 10, 0 });
            text = AcadDoc.ModelSpace.AddText(Convert.ToString(Fe2), new double[] { x1 + Fe2 + (Fn - 1) * Fa2 + Fe2 / 2, y1 + 10, 0 }, 17);
            text.Mirror(new double[] { x1 + Fe2 + (Fn - 1) * Fa2 + Fe2 + 5, y1, 0 }, new double[] { x1 + Fe2 + (Fn - 1) * Fa2 + Fe2 + 5, y1 + 10, 0 });
            for (int i = 1; i <= Fn - 1; i++)
            {
                text = AcadDoc.ModelSpace.AddText(Convert.ToString(Fa2), new double[] { x1 + Fe2 + (i - 1) * Fa2 + Fa2 / 2, y1 + 10, 0 }, 17);
                text.Mirror(new double[] { x1 + Fe2 + (Fn - 1) * Fa2 + Fe2 + 5, y1, 0 }, new double[] { x1 + Fe2 + (Fn - 1) * Fa2 + Fe2 + 5, y1 + 10, 0 });
            }

            // The overall line spans the full plate width, 2 * half + 10, matching the rectangle
            // in DrawP2.
            y1 = y1 + 40;
            pts = new double[] { x1, y1 + 2, 0, x1, y1 - 2, 0 };
            pline = AcadDoc.ModelSpace.AddPolyline(pts);
            pts = new double[] { x1 + (Fe2 + (Fn - 1) * Fa2 + Fe2) * 2 + 10, y1 + 2, 0, x1 + (Fe2 + (Fn - 1) * Fa2 + Fe2) * 2 + 10, y1 - 2, 0 };
            pline = AcadDoc.ModelSpace.AddPolyline(pts);
            pts = new double[] { x1, y1, 0, x1 + (Fe2 + (Fn - 1) * Fa2 + Fe2) * 2 + 10, y1, 0 };
            pline = AcadDoc.ModelSpace.AddPolyline(pts);
            // As in DrawP1Dim, Fd equals the drawn length, for example 410 when half is 200.
            double Fd = (Fe2 + (Fn - 1) * Fa2 + Fe2 + 5) * 2;
            text = AcadDoc.ModelSpace.AddText(Convert.ToString(Fd), new double[] { x1 + Fe2 + (Fn - 1) * Fa2 + Fe2 + 5, y1 + 10, 0 }, 17);
            y1 = y11 - t - h - t - t1 - WashThi - NutHei - 3 - 17 - (100 - 60) - 150;
            // Moves left of the plate's left edge for the vertical chain.
            x1 = x1 - 17;
            // The vertical ticks mark the top edge, the hole row at distance a, and the bottom at
            // b2. This matches the single hole row drawn by DrawP2.
            pts = new double[] { x1 - 2, y1, 0, x1 + 2, y1, 0 };
            pline = AcadDoc.ModelSpace.AddPolyline(pts);
            pts = new double[] { x1 - 2, y1 - (Fe1 - (b1 - b) / 2), 0, x1 + 2, y1 - (Fe1 - (b1 - b) / 2), 0 };
            pline = AcadDoc.ModelSpace.AddPolyline(pts);
            pts = new double[] { x1 - 2, y1 - b2, 0, x1 + 2, y1 - b2, 0 };
            pline = AcadDoc.ModelSpace.AddPolyline(pts);
            pts = new double[] { x1, y1, 0, x1, y1 - b2, 0 };
            pline = AcadDoc.ModelSpace.AddPolyline(pts);
            // The same depth expression used for the hole row in DrawP2, so the label matches the
            // tick drawn above.
            double a = Fe1 - (b1 - b) / 2;
            text = AcadDoc.ModelSpace.AddText(Convert.ToString(a), new double[] { x1 - 0 - 10, y1 - a / 2, 0 }, 17);
            text.Rotate(new double[] { x1 - 0 - 10, y1 - a / 2, 0 }, (90 / 180.0) * Math.PI);
            // The remainder b2 - a is labelled, so the two labels sum to b2. The extra -17 moves
            // the text down because rotated text extends upward from its insertion point.
            text = AcadDoc.ModelSpace.AddText(Convert.ToString(b2 - a), new double[] { x1 - 0 - 10, y1 - b2 + (b2 - a) / 2 - 17, 0 }, 17);
            text.Rotate(new double[] { x1 - 0 - 10, y1 - b2 + (b2 - a) / 2 - 17, 0 }, (90 / 180.0) * Math.PI);
            // Because x1 was moved 17 to the left, x1 + 17 puts the title back at the plate's left
            // edge, 85 below its bottom.
            text = AcadDoc.ModelSpace.AddText("P2", new double[] { x1 + 17, y1 - b2 - 85, 0 }, 25);
            pts = new double[] { x1 + 17, y1 - b2 - 85 - 25, 0, x1 + 17 + 100, y1 - b2 - 85 - 25, 0 };
            pline = AcadDoc.ModelSpace.AddPolyline(pts);
            // Same heavy 5-unit underline as the P1 title.
            pline.SetWidth(0, 5, 5);
        } //Draw P2 Dimensions to drawing

        /// <summary>
        /// Draws plate P3 as a closed rectangle holding a grid of web-bolt holes, placed to the
        /// right of P2.
        /// </summary>
        private void DrawP3(double x1, double y1, int LayerIndex)
        {
            double b = SBCIBolted.b;
            double t = SBCIBolted.t;
            double h = SBCIBolted.h;
            double s = SBCIBolted.s;

            double b1 = SBCIBolted.b1;
            double t1 = SBCIBolted.t1;
            double s1 = SBCIBolted.s1;
            double h1 = SBCIBolted.h1;

            double t2 = SBCIBolted.t2;
            double b2 = SBCIBolted.b2;

            double Fe1 = SBCIBolted.Fe1;
            double Fe2 = SBCIBolted.Fe2;
            double Fa1 = SBCIBolted.Fa1;
            double Fa2 = SBCIBolted.Fa2;
            double We1 = SBCIBolted.We1;
            double We2 = SBCIBolted.We2;
            double Wa1 = SBCIBolted.Wa1;
            double Wa2 = SBCIBolted.Wa2;

            double FlangeBoltDia = Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[0];
            double FlangeBoltHoleDia = Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[1];
            double WashDia = Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[2];
            double WashThi = Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[3];
            double NutDia = Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[4];
            double NutHei = Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[5];

            int Fn = SBCIBolted.FBoltN;
            int Wnx = SBCIBolted.WBoltNx;
            int Wny = SBCIBolted.WBoltNy;
            // Web holes use the web bolt size, unlike P2, which uses the flange bolt size; a
            // failed parse leaves 0.
            double WHoleDia = 0;
            double.TryParse(Bolt.GetHoleDia(SBCIBolted.WebBoltDia), out WHoleDia);
            AutoCAD.AcadPolyline pline;
            AutoCAD.AcadCircle circle;
            AutoCAD.AcadText text;
            AutoCAD.AcadLayers layers = AcadDoc.Layers;
            AcadDoc.ActiveLayer = layers.Item(LayerIndex);
            double y11 = y1;
            double x11 = x1;
            // Uses the flange bolt's washer and nut sizes in the same offset as the other views,
            // so all plate tops line up.
            y1 = y1 - t - h - t - t1 - WashThi - NutHei - 3 - 17 - (100 - 60) - 150;
            // Twice P1's width plus gap, which clears P2 because P2 has the same width as P1.
            x1 = x1 + ((Fe2 + (Fn - 1) * Fa2 + Fe2) * 2 + 10 + 150) * 2;
            // Width is 2 * (We2 + (Wnx - 1) * Wa2 + We2) + 10 and height is We1 + (Wny - 1) * Wa1
            // + We1; for example We2 = 35, Wa2 = 70 and Wnx = 2 give a 290-wide plate.
            double[] pts = { x1, y1, 0, x1 + (We2 + (Wnx - 1) * Wa2 + We2) * 2 + 10, y1, 0, x1 + (We2 + (Wnx - 1) * Wa2 + We2) * 2 + 10, y1 - We1 - (Wny - 1) * Wa1 - We1, 0, x1, y1 - We1 - (Wny - 1) * Wa1 - We1, 0, x1, y1, 0 };
            pline = AcadDoc.ModelSpace.AddPolyline(pts);
            // Rows run down from the top in steps of Wa1 starting at We1; columns run right in
            // steps of Wa2 starting at We2.
            for (int i = 1; i <= Wny; i++)
                for (int k = 1; k <= Wnx; k++)
                {
                    pts = new double[] { x1 + We2 + (k - 1) * Wa2, y1 - We1 - (i - 1) * Wa1, 0 };
                    circle = AcadDoc.ModelSpace.AddCircle(pts, WHoleDia / 2);
                    // Each hole is mirrored across x1 + webHalf + 5; with webHalf = 140 the hole
                    // at x1 + 35 gets a twin at x1 + 255, which is We2 from the right edge at x1 +
                    // 290.
                    circle.Mirror(new double[] { x1 + We2 + (Wnx - 1) * Wa2 + We2 + 5, y1, 0 }, new double[] { x1 + We2 + (Wnx - 1) * Wa2 + We2 + 5, y1 + 10, 0 });
                }
        } //Draw P3 to drawing
    }
}
