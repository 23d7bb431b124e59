/*
 * Draws a welded I-beam connection into an AutoCAD document through its COM API. One view is a
 * cross-section with plates over both flanges and on both sides of the web, plus dimensions and
 * weld callouts. A second view, starting 150 right of the section, shows two beam ends 10 apart
 * with plates across the joint. Every method takes the same origin (x1, y1), the top-left corner
 * of the top flange, so matching arguments keep the views aligned. Each method first activates
 * LayerIndex, and most shapes are drawn once and then copied with Mirror.
 */
using System;

namespace ConnectionDesign.WeldedConnection
{
    /// <summary>
    /// The drawn coordinates fix the parameters: b and t are flange width and thickness, h is the
    /// web height between the flanges and s is the web thickness. For the plates, b1 and t1 size
    /// the flange plates, and h1 and s1 size the web plates.
    /// </summary>
    public class DrawInCad_SBC_IWelded
    {
        /// <summary>
        /// Draws three closed rectangles: the top flange, the centred web and the bottom flange,
        /// for a total depth of 2t + h. With x1 = 0, y1 = 0, b = 200, t = 10, h = 300 and s = 8,
        /// the web spans x 96 to 104 and y -10 to -310, and the bottom flange spans y -310 to -320.
        /// </summary>
        public static void DrawIBeamCad(double x1, double y1, double b, double t, double h, double s, int LayerIndex, AutoCAD.AcadDocument AcadDoc)
        {
            AutoCAD.AcadPolyline aPoly;
            AutoCAD.AcadLayers oLayers = AcadDoc.Layers;
            AcadDoc.ActiveLayer = oLayers.Item(LayerIndex);
            // AddPolyline takes a flat array of x, y, z triples, so 15 values give five vertices,
            // the last one repeating the first.
            double[] allargs = new double[15] { x1, y1, 0, x1 + b, y1, 0, x1 + b, y1 - t, 0, x1, y1 - t, 0, x1, y1, 0 }; //x1 y1 x2 y2 x3 y3 x4 y4 x1 y1
            aPoly = AcadDoc.ModelSpace.AddPolyline(allargs);
            allargs = new double[15] { x1 + b / 2 - s / 2, y1 - t, 0, x1 + b / 2 + s / 2, y1 - t, 0, x1 + b / 2 + s / 2, y1 - t - h, 0, x1 + b / 2 - s / 2, y1 - t - h, 0, x1 + b / 2 - s / 2, y1 - t, 0 }; //x1 y1 x2 y2 x3 y3 x4 y4 x1 y1
            aPoly = AcadDoc.ModelSpace.AddPolyline(allargs);
            allargs = new double[15] { x1, y1 - t - h, 0, x1 + b, y1 - t - h, 0, x1 + b, y1 - t - h - t, 0, x1, y1 - t - h - t, 0, x1, y1 - t - h, 0 }; //x1 y1 x2 y2 x3 y3 x4 y4 x1 y1
            aPoly = AcadDoc.ModelSpace.AddPolyline(allargs);
        }
        /// <summary>
        /// Draws the flange plate as an open outline resting on the top flange, then mirrors it to
        /// sit under the bottom flange. The web plate is mirrored from one face of the web to the
        /// other. Each plate is centred on the flange, so with b = 200 and b1 = 240 it spans x1 -
        /// 20 to x1 + 220, and with b1 = 160 it spans x1 + 20 to x1 + 180.
        /// </summary>
        public static void DrawPlateOnBeamCad(double x1, double y1, double b1, double t1, double h1, double s1, double b, double t, double h, double s, int LayerIndex, AutoCAD.AcadDocument AcadDoc) //Draw Support fin Plate On I beam    
        {
            AutoCAD.AcadPolyline aPoly;
            AutoCAD.AcadLayers oLayers = AcadDoc.Layers;
            AcadDoc.ActiveLayer = oLayers.Item(LayerIndex);
            double[] allargs;
            if (b1 >= b)
            {
                // The outline steps out (or in, when the value is negative) by (b1 - b)/2 from the
                // flange's left corner. It then rises t1, crosses b1, drops back to y1 and ends at
                // the flange's right corner.
                allargs = new double[18] { x1, y1, 0, x1 - (b1 - b) / 2, y1, 0, x1 - (b1 - b) / 2, y1 + t1, 0, x1 - (b1 - b) / 2 + b1, y1 + t1, 0, x1 - (b1 - b) / 2 + b1, y1, 0, x1 + b, y1, 0 }; //x1 y1 x2 y2 x3 y3 x4 y4 x1 y1
                aPoly = AcadDoc.ModelSpace.AddPolyline(allargs);
                // Mirror keeps the original and adds a copy reflected across the line through both
                // points, here the beam's mid-depth. The second point only sets the line's
                // direction.
                aPoly.Mirror(new double[3] { x1, y1 - t - h / 2, 0 }, new double[3] { x1 + 10, y1 - t - h / 2, 0 });
            }
            if (b1 < b)
            {
                allargs = new double[18] { x1, y1, 0, x1 - (b1 - b) / 2, y1, 0, x1 - (b1 - b) / 2, y1 + t1, 0, x1 - (b1 - b) / 2 + b1, y1 + t1, 0, x1 - (b1 - b) / 2 + b1, y1, 0, x1 + b, y1, 0 }; //x1 y1 x2 y2 x3 y3 x4 y4 x1 y1
                aPoly = AcadDoc.ModelSpace.AddPolyline(allargs);
                aPoly.Mirror(new double[3] { x1, y1 - t - h / 2, 0 }, new double[3] { x1 + 10, y1 - t - h / 2, 0 });
            }

            //WEB
            allargs = new double[12] { x1 + b / 2 - s / 2, y1 - t - (h - h1) / 2, 0, x1 + b / 2 - s / 2 - s1, y1 - t - (h - h1) / 2, 0, x1 + b / 2 - s / 2 - s1, y1 - t - (h - h1) / 2 - h1, 0, x1 + b / 2 - s / 2, y1 - t - (h - h1) / 2 - h1, 0 }; //x1 y1 x2 y2 x3 y3 x4 y4 x1 y1
            // The web plate top sits (h - h1)/2 below the flange, which centres the plate in
            // depth; with h = 300 and h1 = 200 it is 50 below. The outline goes s1 out from the
            // web's left face, down h1 and back. Mirroring across x1 + b/2 places the matching
            // plate on the right face.
            aPoly = AcadDoc.ModelSpace.AddPolyline(allargs);
            aPoly.Mirror(new double[3] { x1 + b / 2, y1, 0 }, new double[3] { x1 + b / 2, y1 + 10, 0 });
        }
        /// <summary>
        /// Adds dimensions, each made of two 10-unit ticks, a connecting line and a centred label
        /// 12 units high. Widths go above the section, two depth columns go to the left and the web
        /// plate height goes to the right. The side columns are offset by |(b1 - b)/2| so they
        /// clear whichever of beam or plate is wider.
        /// </summary>
        public static void DrawDimCad(double x1, double y1, double b1, double t1, double h1, double s1, double b, double t, double h, double s, int LayerIndex, AutoCAD.AcadDocument AcadDoc)
        {
            AutoCAD.AcadPolyline aPoly;
            AutoCAD.AcadText aText;
            AutoCAD.AcadMText aMText;
            AutoCAD.AcadLayers oLayers = AcadDoc.Layers;
            AcadDoc.ActiveLayer = oLayers.Item(LayerIndex);

            int TextHeight = 12;

            double y_org = y1; //orginal y location
            double x_org = x1; //original x location
            // The first dimension sits 15 above the top of the top plate, which is at y1 + t1.
            y1 = y1 + t1 + 15;

            //Beam width
            double[] allargs = new double[6] { x1, y1 - 5, 0, x1, y1 + 5, 0 };
            aPoly = AcadDoc.ModelSpace.AddPolyline(allargs);
            allargs = new double[6] { x1 + b, y1 - 5, 0, x1 + b, y1 + 5, 0 };
            aPoly = AcadDoc.ModelSpace.AddPolyline(allargs);
            allargs = new double[6] { x1, y1, 0, x1 + b, y1, 0 }; //x1 y1 x2 y2
            aPoly = AcadDoc.ModelSpace.AddPolyline(allargs);
            double[] oVertex = new double[3] { x1 + b / 2, y1 + TextHeight / 2, 0 };
            // The label is raised half a text height above the line. With centre alignment,
            // AutoCAD positions it by TextAlignmentPoint rather than by the insertion point.
            aText = AcadDoc.ModelSpace.AddText(b.ToString(), oVertex, TextHeight);
            aText.Alignment = AutoCAD.AcAlignment.acAlignmentCenter;
            aText.TextAlignmentPoint = new double[3] { x1 + b / 2, y1 + TextHeight / 2, 0 };

            y1 += 20;
            //Plate on Beam
            allargs = new double[6] { x1 - (b1 - b) / 2, y1 - 5, 0, x1 - (b1 - b) / 2, y1 + 5, 0 };
            // The ticks mark the plate edges, which lie (b1 - b)/2 outside each flange edge, so
            // this line spans b1.
            aPoly = AcadDoc.ModelSpace.AddPolyline(allargs);
            allargs = new double[6] { x1 + b + (b1 - b) / 2, y1 - 5, 0, x1 + b + (b1 - b) / 2, y1 + 5, 0 };
            aPoly = AcadDoc.ModelSpace.AddPolyline(allargs);
            allargs = new double[6] { x1 - (b1 - b) / 2, y1, 0, x1 + b + (b1 - b) / 2, y1, 0 }; //x1 y1 x2 y2
            aPoly = AcadDoc.ModelSpace.AddPolyline(allargs);
            oVertex = new double[3] { x1 + b / 2, y1 + TextHeight / 2, 0 };
            aText = AcadDoc.ModelSpace.AddText(b1.ToString(), oVertex, TextHeight);
            aText.Alignment = AutoCAD.AcAlignment.acAlignmentCenter;
            aText.TextAlignmentPoint = new double[3] { x1 + b / 2, y1 + TextHeight / 2, 0 };

            // Returns to the original top and moves left by the plate overhang plus 20; with b =
            // 200 and b1 = 240 the column is at x1 - 40.
            y1 = y_org; x1 = x1 - Math.Abs((b1 - b) / 2) - 20;

            //Dim beam flange and web
            allargs = new double[6] { (x1 + 5), y1, 0, (x1 - 5), y1, 0 }; //x1 y1 x2 y2
            // The ticks sit 0, t, t + h and 2t + h below the top, marking each flange face.
            aPoly = AcadDoc.ModelSpace.AddPolyline(allargs);
            allargs = new double[6] { (x1 + 5), y1 - t, 0, (x1 - 5), y1 - t, 0 }; //x1 y1 x2 y2
            aPoly = AcadDoc.ModelSpace.AddPolyline(allargs);
            allargs = new double[6] { (x1 + 5), y1 - t - h, 0, (x1 - 5), y1 - t - h, 0 }; //x1 y1 x2 y2
            aPoly = AcadDoc.ModelSpace.AddPolyline(allargs);
            allargs = new double[6] { (x1 + 5), y1 - t - h - t, 0, (x1 - 5), y1 - t - h - t, 0 }; //x1 y1 x2 y2
            aPoly = AcadDoc.ModelSpace.AddPolyline(allargs);

            allargs = new double[6] { x1, y1, 0, x1, y1 - t - h - t, 0 }; //x1 y1 x2 y2
            aPoly = AcadDoc.ModelSpace.AddPolyline(allargs);

            // Labels are turned a quarter turn, Math.PI / 2 radians, to read along the vertical
            // line, and are centred 5 units to its left.
            oVertex = new double[3] { x1, y1 - t / 2, 0 };
            aText = AcadDoc.ModelSpace.AddText(t.ToString(), oVertex, TextHeight);
            aText.Alignment = AutoCAD.AcAlignment.acAlignmentCenter;
            aText.TextAlignmentPoint = new double[3] { x1 - 5, y1 - t / 2, 0 };
            aText.Rotation = Math.PI / 2;

            oVertex = new double[3] { x1, y1 - t - h - t / 2, 0 };
            aText = AcadDoc.ModelSpace.AddText(t.ToString(), oVertex, TextHeight);
            aText.Alignment = AutoCAD.AcAlignment.acAlignmentCenter;
            aText.TextAlignmentPoint = new double[3] { x1 - 5, y1 - t - h - t / 2, 0 };
            aText.Rotation = Math.PI / 2;

            oVertex = new double[3] { x1, y1 - t - h / 2, 0 };
            aText = AcadDoc.ModelSpace.AddText(h.ToString(), oVertex, TextHeight);
            aText.Alignment = AutoCAD.AcAlignment.acAlignmentCenter;
            aText.TextAlignmentPoint = new double[3] { x1 - 5, y1 - t - h / 2, 0 };
            aText.Rotation = Math.PI / 2;

            //Dim plate thickness
            x1 -= 4 * TextHeight;
            // The second column sits 4 text heights (48 units) further left. It starts at the
            // upper plate's top, so its span t1 + 2t + h + t1 covers both plates and the beam.
            y1 += t1;
            allargs = new double[6] { (x1 + 5), y1, 0, (x1 - 5), y1, 0 }; //x1 y1 x2 y2
            aPoly = AcadDoc.ModelSpace.AddPolyline(allargs);
            allargs = new double[6] { (x1 + 5), y1 - t1, 0, (x1 - 5), y1 - t1, 0 }; //x1 y1 x2 y2
            aPoly = AcadDoc.ModelSpace.AddPolyline(allargs);
            allargs = new double[6] { (x1 + 5), y1 - t1 - t - h - t, 0, (x1 - 5), y1 - t1 - t - h - t, 0 }; //x1 y1 x2 y2
            aPoly = AcadDoc.ModelSpace.AddPolyline(allargs);
            allargs = new double[6] { (x1 + 5), y1 - t1 - t - h - t - t1, 0, (x1 - 5), y1 - t1 - t - h - t - t1, 0 }; //x1 y1 x2 y2
            aPoly = AcadDoc.ModelSpace.AddPolyline(allargs);
            allargs = new double[6] { x1, y1, 0, x1, y1 - t1 - t - h - t - t1, 0 }; //x1 y1 x2 y2
            aPoly = AcadDoc.ModelSpace.AddPolyline(allargs);

            oVertex = new double[3] { x1, y1 - t1 / 2, 0 };
            aText = AcadDoc.ModelSpace.AddText(t1.ToString(), oVertex, TextHeight);
            aText.Alignment = AutoCAD.AcAlignment.acAlignmentCenter;
            aText.TextAlignmentPoint = new double[3] { x1 - 5, y1 - t1 / 2, 0 };
            aText.Rotation = Math.PI / 2;

            oVertex = new double[3] { x1, y1 - t1 - t - h / 2, 0 };
            // The middle label is the beam depth 2t + h, the same value as SBConIWelded.GetHeight.
            // It is centred at y_org - t - h/2, because y1 - t1 equals y_org here.
            aText = AcadDoc.ModelSpace.AddText((2 * t + h).ToString(), oVertex, TextHeight);
            aText.Alignment = AutoCAD.AcAlignment.acAlignmentCenter;
            aText.TextAlignmentPoint = new double[3] { x1 - 5, y1 - t1 - t - h / 2, 0 };
            aText.Rotation = Math.PI / 2;

            oVertex = new double[3] { x1, y1 - t1 - t - h - t - t1 / 2, 0 };
            aText = AcadDoc.ModelSpace.AddText(t1.ToString(), oVertex, TextHeight);
            aText.Alignment = AutoCAD.AcAlignment.acAlignmentCenter;
            aText.TextAlignmentPoint = new double[3] { x1 - 5, y1 - t1 - t - h - t - t1 / 2, 0 };
            aText.Rotation = Math.PI / 2;

            //Dim Web
            x1 = x_org + b + Math.Abs((b1 - b) / 2) + 20;
            // Placed right of the beam with the same clearance, starting at the web plate top so
            // the span is h1.
            y1 = y_org - t - (h - h1) / 2;
            allargs = new double[6] { (x1 - 5), y1, 0, (x1 + 5), y1, 0 }; //x1 y1 x2 y2
            aPoly = AcadDoc.ModelSpace.AddPolyline(allargs);
            allargs = new double[6] { (x1 - 5), y1 - h1, 0, (x1 + 5), y1 - h1, 0 }; //x1 y1 x2 y2
            aPoly = AcadDoc.ModelSpace.AddPolyline(allargs);
            allargs = new double[6] { x1, y1, 0, x1, y1 - h1, 0 }; //x1 y1 x2 y2
            aPoly = AcadDoc.ModelSpace.AddPolyline(allargs);

            oVertex = new double[3] { x1, y1 - h1 / 2, 0 };
            aText = AcadDoc.ModelSpace.AddText(h1.ToString(), oVertex, TextHeight);
            aText.Alignment = AutoCAD.AcAlignment.acAlignmentCenter;
            aText.TextAlignmentPoint = new double[3] { x1 - 5, y1 - h1 / 2, 0 };
            aText.Rotation = Math.PI / 2;
        }

        /// <summary>
        /// Second view: each beam end is drawn as flange strips t deep and Lf/2 + 50 long, plus a
        /// short end line above and below the web plate, with a 10-unit gap at the joint. After Lf
        /// is halved, x1 becomes the left beam's end. For example, x1 = 0, b = 200 and Lf = 300 put
        /// the joint at x 550 to 560 and the strips from 350 to 760.
        /// </summary>
        public static void DrawIBeamCad2(double x1, double y1, double b1, double t1, double h1, double s1, double b, double t, double h, double s, double Lf, int LayerIndex, AutoCAD.AcadDocument AcadDoc)
        {
            AutoCAD.AcadPolyline aPoly;
            AutoCAD.AcadLayers oLayers = AcadDoc.Layers;
            AcadDoc.ActiveLayer = oLayers.Item(LayerIndex);

            Lf = Lf / 2;
            x1 = x1 + b + 150 + 50 + Lf;

            double[] allargs = new double[12] { (x1 - Lf - 50), y1, 0, x1, y1, 0, x1, y1 - t, 0, (x1 - Lf - 50), y1 - t, 0 }; //x1 y1 x2 y2 x3 y3 x4 y4 x1 y1
            aPoly = AcadDoc.ModelSpace.AddPolyline(allargs);
            // The first copy moves the top-left strip across the joint. The second copy reflects
            // it across mid-depth and is kept in aPoly, so the third call copies that bottom-left
            // strip across the joint.
            aPoly.Mirror(new double[3] { x1 + 5, y1, 0 }, new double[3] { x1 + 5, y1 + 10, 0 });
            aPoly = aPoly.Mirror(new double[3] { x1, y1 - (t + h / 2), 0 }, new double[3] { x1 + 5, y1 - (t + h / 2), 0 });
            aPoly.Mirror(new double[3] { x1 + 5, y1, 0 }, new double[3] { x1 + 5, y1 + 10, 0 });

            // This end line runs from under the top flange down (h - h1)/2 to the web plate top.
            // It is copied to the same four places as the strips.
            allargs = new double[6] { x1, y1 - t, 0, x1, y1 - t - (h - h1) / 2, 0 }; //x1 y1 x2 y2 x3 y3 x4 y4 x1 y1
            aPoly = AcadDoc.ModelSpace.AddPolyline(allargs);
            aPoly.Mirror(new double[3] { x1 + 5, y1, 0 }, new double[3] { x1 + 5, y1 + 10, 0 });
            aPoly = aPoly.Mirror(new double[3] { x1, y1 - (t + h / 2), 0 }, new double[3] { x1 + 5, y1 - (t + h / 2), 0 });
            aPoly.Mirror(new double[3] { x1 + 5, y1, 0 }, new double[3] { x1 + 5, y1 + 10, 0 });

            //Markiing
            AcadDoc.ActiveLayer = oLayers.Item(7);
            // At the left strip's end the mark runs down to 20 above mid-depth and slants 20 left.
            // It then crosses 40 right, slants back to 20 below mid-depth and continues to 20
            // under the beam. Layer index 7, set just before, stays active after return.
            allargs = new double[18] { x1 - Lf - 50, y1 + 20, 0, x1 - Lf - 50, y1 - (t + h / 2) + 20, 0, x1 - Lf - 50 - 20, y1 - (t + h / 2), 0, x1 - Lf - 50 + 20, y1 - (t + h / 2), 0, x1 - Lf - 50, y1 - (t + h / 2) - 20, 0, x1 - Lf - 50, y1 - t - h - t - 20, 0 }; //x1 y1 x2 y2 x3 y3 x4 y4 x1 y1
            aPoly = AcadDoc.ModelSpace.AddPolyline(allargs);
            aPoly.Mirror(new double[3] { x1 + 5, y1, 0 }, new double[3] { x1 + 5, y1 + 10, 0 });
        }

        /// <summary>
        /// Draws the second view's plates centred on the joint line x1 + 5. It uses the same
        /// halving and shift as DrawIBeamCad2 so the plates line up with the beam ends. Each half
        /// is drawn from the joint line and mirrored, so the web plate is Lw + 10 long and each
        /// flange plate is Lf + 10.
        /// </summary>
        public static void DrawPlateOnBeamCad2(double x1, double y1, double b1, double t1, double h1, double s1, double b, double t, double h, double s, double Lf, double Lw, int LayerIndex, AutoCAD.AcadDocument AcadDoc) //Draw Support fin Plate On I beam    
        {
            AutoCAD.AcadPolyline aPoly;
            AutoCAD.AcadLayers oLayers = AcadDoc.Layers;
            AcadDoc.ActiveLayer = oLayers.Item(LayerIndex);


            //WEB
            Lw = Lw / 2;
            Lf = Lf / 2;
            double y_org = y1;
            x1 = x1 + b + 150 + 50 + Lf;
            y1 = y1 - t - (h - h1) / 2;
            // The web plate half runs from mid-gap to x1 - Lw, then down h1 and back; its top is
            // (h - h1)/2 under the flange, as in the section.
            double[] allargs = new double[12] { x1 + 5, y1, 0, x1 - Lw, y1, 0, x1 - Lw, y1 - h1, 0, x1 + 5, y1 - h1, 0 }; //x1 y1 x2 y2 x3 y3 x4 y4 x1 y1
            aPoly = AcadDoc.ModelSpace.AddPolyline(allargs);
            aPoly.Mirror(new double[3] { x1 + 5, y1, 0 }, new double[3] { x1 + 5, y1 + 10, 0 });
            //Flange
            y1 = y_org;
            // The open outline draws only the top edge at y1 + t1 and the outer end; the underside
            // lies on the flange strip's top edge at y1.
            allargs = new double[9] { x1 + 5, y1 + t1, 0, x1 - Lf, y1 + t1, 0, x1 - Lf, y1, 0 };
            aPoly = AcadDoc.ModelSpace.AddPolyline(allargs);
            aPoly.Mirror(new double[3] { x1 + 5, y1, 0 }, new double[3] { x1 + 5, y1 + 10, 0 });
            aPoly = aPoly.Mirror(new double[3] { x1, y1 - (t + h / 2), 0 }, new double[3] { x1 + 5, y1 - (t + h / 2), 0 });
            aPoly.Mirror(new double[3] { x1 + 5, y1, 0 }, new double[3] { x1 + 5, y1 + 10, 0 });
        }

        /// <summary>
        /// Dimensions the second view's plate lengths above the top plate. It reads Lf/2 without
        /// changing Lf, so x1 lands on the left beam's end as in DrawIBeamCad2. Each line spans x1
        /// - L/2 to x1 + 10 + L/2 and is labelled L + 10; with Lf = 300 it runs from 150 left of x1
        /// to 160 right and reads 310.
        /// </summary>
        public static void DrawDimCad2(double x1, double y1, double b1, double t1, double h1, double s1, double b, double t, double h, double s, double Lf, double Lw, int LayerIndex, AutoCAD.AcadDocument AcadDoc)
        {
            AutoCAD.AcadPolyline aPoly;
            AutoCAD.AcadText aText;
            AutoCAD.AcadMText aMText;
            AutoCAD.AcadLayers oLayers = AcadDoc.Layers;
            AcadDoc.ActiveLayer = oLayers.Item(LayerIndex);

            int TextHeight = 12;

            double y_org = y1; //orginal y location
            double x_org = x1; //original x location
            x1 = x1 + b + 150 + 50 + Lf / 2;
            y1 = y1 + t1 + 15;

            //Plate
            double[] allargs = new double[6] { (x1 - Lf / 2), y1 - 5, 0, (x1 - Lf / 2), y1 + 5, 0 };
            aPoly = AcadDoc.ModelSpace.AddPolyline(allargs);
            allargs = new double[6] { (x1 + 10 + Lf / 2), y1 - 5, 0, (x1 + 10 + Lf / 2), y1 + 5, 0 };
            aPoly = AcadDoc.ModelSpace.AddPolyline(allargs);
            allargs = new double[6] { (x1 - Lf / 2), y1, 0, (x1 + 10 + Lf / 2), y1, 0 }; //x1 y1 x2 y2
            aPoly = AcadDoc.ModelSpace.AddPolyline(allargs);
            double[] oVertex = new double[3] { x1, y1 + TextHeight / 2, 0 };
            aText = AcadDoc.ModelSpace.AddText((Lf + 10).ToString(), oVertex, TextHeight);
            aText.Alignment = AutoCAD.AcAlignment.acAlignmentCenter;
            aText.TextAlignmentPoint = new double[3] { x1, y1 + TextHeight / 2, 0 };

            y1 += 20;
            //Plate on Beam
            allargs = new double[6] { x1 - Lw / 2, y1 - 5, 0, x1 - Lw / 2, y1 + 5, 0 };
            aPoly = AcadDoc.ModelSpace.AddPolyline(allargs);
            allargs = new double[6] { (x1 + 10 + Lw / 2), y1 - 5, 0, (x1 + 10 + Lw / 2), y1 + 5, 0 };
            aPoly = AcadDoc.ModelSpace.AddPolyline(allargs);
            allargs = new double[6] { (x1 - Lw / 2), y1, 0, (x1 + 10 + Lw / 2), y1, 0 }; //x1 y1 x2 y2
            aPoly = AcadDoc.ModelSpace.AddPolyline(allargs);
            oVertex = new double[3] { x1, y1 + TextHeight / 2, 0 };
            aText = AcadDoc.ModelSpace.AddText((Lw + 10).ToString(), oVertex, TextHeight);
            aText.Alignment = AutoCAD.AcAlignment.acAlignmentCenter;
            aText.TextAlignmentPoint = new double[3] { x1, y1 + TextHeight / 2, 0 };
        }

        /// <summary>
        /// Draws two weld callouts on the section view. Each has a leader to a knee, a 50-long
        /// reference line, a radius-7 circle at the knee, a small mark and the weld size as text. A
        /// second leader runs to the same knee from the weld on the opposite side. Every piece is
        /// mirrored across mid-depth so that the lower plates get the same callout.
        /// </summary>
        public static void DrawWeldLabel(double x1, double y1, double b1, double t1, double h1, double s1, double b, double t, double h, double s, double Lf, double Lw, double WldF, double WldW, int LayerIndex, AutoCAD.AcadDocument AcadDoc)
        {
            AutoCAD.AcadPolyline aPoly;
            AutoCAD.AcadLayers oLayers = AcadDoc.Layers;
            AcadDoc.ActiveLayer = oLayers.Item(LayerIndex);

            AutoCAD.AcadText aText;
            AutoCAD.AcadMText aMText;
            AutoCAD.AcadCircle Circle;
            int tx_hight = 12;
            double y_org = y1; //orginal y location
            double x_org = x1;

            //Weld plate on flange
            if (b1 >= b)
            {
                // When the plate is at least as wide as the beam, the leaders start at the
                // flange's top corners. One starts at x1 + b and drops 50 at 45 degrees; the other
                // starts at (x_org, y_org).
                x1 += b;
                double[] args = new double[9] { x1, y1, 0, x1 + 50, y1 - 50, 0, x1 + 50 + 50, y1 - 50, 0 };
                aPoly = AcadDoc.ModelSpace.AddPolyline(args);
                aPoly.Mirror(new double[3] { x1, y1 - t - h / 2, 0 }, new double[3] { x1 + 10, y1 - t - h / 2, 0 });

                args = new double[6] { x_org, y_org, 0, x1 + 50, y1 - 50, 0 };
                aPoly = AcadDoc.ModelSpace.AddPolyline(args);
                aPoly.Mirror(new double[3] { x1, y1 - t - h / 2, 0 }, new double[3] { x1 + 10, y1 - t - h / 2, 0 });

                // The mark on the reference line rises 10 at x1 + 75 and returns to the line at x1
                // + 85; the text is centred 2 past that end and 2 above the line.
                args = new double[9] { x1 + 50 + 25, y1 - 50, 0, x1 + 50 + 25, y1 - 50 + 10, 0, x1 + 50 + 35, y1 - 50, 0 };
                aPoly = AcadDoc.ModelSpace.AddPolyline(args);
                aPoly.Mirror(new double[3] { x1, y1 - t - h / 2, 0 }, new double[3] { x1 + 10, y1 - t - h / 2, 0 });

                double[] oCenterPt = new double[3] { x1 + 50, y1 - 50, 0 };
                Circle = AcadDoc.ModelSpace.AddCircle(oCenterPt, 7);
                Circle.Mirror(new double[3] { x1, y1 - t - h / 2, 0 }, new double[3] { x1 + 10, y1 - t - h / 2, 0 });

                aText = AcadDoc.ModelSpace.AddText((WldF).ToString(), new double[3] { x1 + 50 + 35 + 2, y1 - 50 + 2, 0 }, tx_hight);
                aText.Alignment = AutoCAD.AcAlignment.acAlignmentCenter;
                aText.TextAlignmentPoint = new double[3] { x1 + 50 + 35 + 2, y1 - 50 + 2, 0 };
                aText.Mirror(new double[3] { x1, y1 - t - h / 2, 0 }, new double[3] { x1 + 10, y1 - t - h / 2, 0 });
            }

            if (b1 < b)
            {
                // With a narrower plate, the leaders start at the plate edges instead, inset (b -
                // b1)/2; b = 200 and b1 = 160 give x_org + 180 and x_org + 20.
                x1 = x1 + b - (b - b1) / 2;
                double[] args = new double[9] { x1, y1, 0, x1 + 50, y1 - 50, 0, x1 + 50 + 50, y1 - 50, 0 };
                aPoly = AcadDoc.ModelSpace.AddPolyline(args);
                aPoly.Mirror(new double[3] { x1, y1 - t - h / 2, 0 }, new double[3] { x1 + 10, y1 - t - h / 2, 0 });

                args = new double[6] { x_org + (b - b1) / 2, y_org, 0, x1 + 50, y1 - 50, 0 };
                aPoly = AcadDoc.ModelSpace.AddPolyline(args);
                aPoly.Mirror(new double[3] { x1, y1 - t - h / 2, 0 }, new double[3] { x1 + 10, y1 - t - h / 2, 0 });

                args = new double[9] { x1 + 50 + 25, y1 - 50, 0, x1 + 50 + 25, y1 - 50 + 10, 0, x1 + 50 + 35, y1 - 50, 0 };
                aPoly = AcadDoc.ModelSpace.AddPolyline(args);
                aPoly.Mirror(new double[3] { x1, y1 - t - h / 2, 0 }, new double[3] { x1 + 10, y1 - t - h / 2, 0 });

                double[] oCenterPt = new double[3] { x1 + 50, y1 - 50, 0 };
                Circle = AcadDoc.ModelSpace.AddCircle(oCenterPt, 7);
                Circle.Mirror(new double[3] { x1, y1 - t - h / 2, 0 }, new double[3] { x1 + 10, y1 - t - h / 2, 0 });

                aText = AcadDoc.ModelSpace.AddText((WldF).ToString(), new double[3] { x1 + 50 + 35 + 2, y1 - 50 + 2, 0 }, tx_hight);
                aText.Alignment = AutoCAD.AcAlignment.acAlignmentCenter;
                aText.TextAlignmentPoint = new double[3] { x1 + 50 + 35 + 2, y1 - 50 + 2, 0 };
                aText.Mirror(new double[3] { x1, y1 - t - h / 2, 0 }, new double[3] { x1 + 10, y1 - t - h / 2, 0 });
            }

            //Weld Plate on Web
            x1 = x_org + b / 2 + s / 2 + s1 / 2;
            // The web callout starts at the top of the right web plate at its mid-thickness; the
            // second leader starts s + s1 to the left, on the left plate.
            y1 = y_org - t - (h - h1) / 2;
            // The knee is 50 right of the start and 50 above the top plate's upper face y_org +
            // t1, which places the label above the section.
            double[] args1 = new double[9] { x1, y1, 0, x1 + 50, y_org + t1 + 50, 0, x1 + 50 + 50, y_org + t1 + 50, 0 };
            aPoly = AcadDoc.ModelSpace.AddPolyline(args1);
            // Mirroring across mid-depth y_org - t - h/2 puts the copy at the web plates' lower
            // end, because the plates are centred in depth.
            aPoly.Mirror(new double[3] { x1, y_org - t - h / 2, 0 }, new double[3] { x1 + 10, y_org - t - h / 2, 0 });

            args1 = new double[6] { x1 - s1 / 2 - s - s1 / 2, y1, 0, x1 + 50, y_org + t1 + 50, 0 };
            aPoly = AcadDoc.ModelSpace.AddPolyline(args1);
            aPoly.Mirror(new double[3] { x1, y_org - t - h / 2, 0 }, new double[3] { x1 + 10, y_org - t - h / 2, 0 });

            double[] oCenterPt1 = new double[3] { x1 + 50, y_org + t1 + 50, 0 };
            Circle = AcadDoc.ModelSpace.AddCircle(oCenterPt1, 7);
            Circle.Mirror(new double[3] { x1, y_org - t - h / 2, 0 }, new double[3] { x1 + 10, y_org - t - h / 2, 0 });

            args1 = new double[9] { x1 + 50 + 25, y_org + t1 + 50, 0, x1 + 50 + 25, y_org + t1 + 50 + 10, 0, x1 + 50 + 35, y_org + t1 + 50, 0 };
            aPoly = AcadDoc.ModelSpace.AddPolyline(args1);
            aPoly.Mirror(new double[3] { x1, y_org - t - h / 2, 0 }, new double[3] { x1 + 10, y_org - t - h / 2, 0 });

            aText = AcadDoc.ModelSpace.AddText((WldW).ToString(), new double[3] { x1 + 50 + 35 + 2, y_org + t1 + 50 + 2, 0 }, tx_hight);
            aText.Alignment = AutoCAD.AcAlignment.acAlignmentCenter;
            aText.TextAlignmentPoint = new double[3] { x1 + 50 + 35 + 2, y_org + t1 + 50 + 2, 0 };
            aText.Mirror(new double[3] { x1, y_org - t - h / 2, 0 }, new double[3] { x1 + 10, y_org - t - h / 2, 0 });
        }
    }
}
