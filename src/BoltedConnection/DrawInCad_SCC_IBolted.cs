/*
 * Draws a bolted joint between two I-sections into an AutoCAD document through the COM automation
 * API. The drawing has cross sections with their cover and web plates, bolts and dimension chains,
 * an elevation along the member, and flat plan views of each plate with its holes. Every method is
 * static and independent: it takes an insertion point (x1, y1), a layer index and the
 * AcadDocument, makes that layer active and adds polylines, circles and text straight to
 * ModelSpace. Symmetric parts are drawn once and copied with Mirror, which keeps the original and
 * returns the copy, so three mirrors of one piece give four. The views line up only because each
 * method recomputes the same offsets from the same origin, so a change to one offset formula must
 * be repeated in every method that shares it.
 */
using AutoCAD;
using ConnectionDesign.BoltedConnection.ColumnToColumn;
using System;

namespace ConnectionDesign.BoltedConnection

{
    /// <summary>
    /// Has no fields, so each call works only from its arguments and the document passed in. The
    /// one effect that outlives a call is the document's active layer.
    /// </summary>
    public class DrawInCad_SCC_IBolted
    {
        public static void
DrawIBeamOneCadOne
(double x1, double y1,
               double b, double t, double h, double s,
               int LayerIndex, AutoCAD.AcadDocument AcadDoc)
        {
            AutoCAD.AcadPolyline plineOne;
            AutoCAD.AcadLayers layers = AcadDoc.Layers;
            // Makes the indexed layer current so every entity added below lands on it. The setting
            // stays in the document after the method returns, and an index outside the collection
            // fails inside the COM call.
            AcadDoc.ActiveLayer = layers.Item(LayerIndex);

            // AddPolyline takes a flat array of x, y, z triples. Each rectangle is closed by
            // repeating its first vertex as a fifth point rather than by setting the polyline's
            // Closed flag.
            double[] pt4 = {x1 ,y1,0,
                            x1+ b,y1,0,
                            x1+b,y1-t,0,
                            x1,y1-t,0,
                            x1,y1,0};
            // The returned polyline is kept only in a local variable; each new AddPolyline
            // overwrites it, and the entity already added stays in model space.
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt4);

            // The web rectangle spans from the underside of the top flange (y1 - t) to the top of
            // the bottom flange (y1 - t - h), centred horizontally on the flange.
            double[] pt5 = {x1+b/2-s/2,y1 -t,0,
                            x1+b/2+s/2,y1-t,0,
                            x1+b/2+s/2,y1-t-h,0,
                            x1+b/2-s/2,y1-t-h,0,
                            x1+b/2-s/2,y1-t,0};
            plineOne = AcadDoc.ModelSpace
                       .AddPolyline(pt5);

            // The bottom flange is the top rectangle moved down by t + h, so its lower edge is at
            // y1 - 2t - h.
            double[] pt6 = {x1 ,y1-t-h,0,
                            x1+ b,y1-t-h,0,
                            x1+b,y1-t-h-t,0,
                            x1,y1-t-h-t,0,
                            x1,y1-t-h,0};
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt6);

        }

        /// <summary>
        /// Draws the plates around a section drawn by DrawIBeamOneCadOne at the same (x1, y1). (b1,
        /// t1) is the plate on the outer face of the flanges, (h1, s1) the plates on both faces of
        /// the web, and (b2, t2) the plates under the flanges. (b, t, h, s) are the section sizes
        /// used to place them. Each part is drawn once in the top-left position and the rest come
        /// from Mirror copies.
        /// </summary>
        public static void
       DrawPlateOnBeamCadOne(
              double x1, double y1,
              double b1, double t1, double h1, double s1,
              double b2, double t2,
              double b, double t, double h, double s,
              int LayerIndex, AutoCAD.AcadDocument AcadDoc)              
        {
            AutoCAD.AcadPolyline plineOne,plinetwo; 
            AutoCAD.AcadLayers layers = AcadDoc.Layers;
            // Sets the layer before anything is added; all plates, including the mirrored copies,
            // go on it.
            AcadDoc.ActiveLayer = layers.Item(LayerIndex);

            
            // The outer plate is drawn only when it is at least as wide as the flange; a narrower
            // b1 leaves no outer plate at all, top or bottom.
            if (b1 >= b) 
            {
                // Open six-point outline: from the flange corner x1 it runs out to the overhang,
                // up t1, across b1, down again and back in to x1 + b. The plate's lower edge over
                // the flange is left to the flange line. Example: b = 200, b1 = 240 gives a 20
                // overhang each side, so the plate runs from x1 - 20 to x1 + 220.
                double[] pt7 = {x1,y1,0,
                            x1-(b1-b)/2,y1,0,
                            x1-(b1-b)/2,y1+t1,0,
                            x1-(b1-b)/2+b1,y1+t1,0,
                            x1-(b1-b)/2+b1,y1,0,
                            x1+b,y1,0 };
                plineOne = AcadDoc.ModelSpace
                    .AddPolyline(pt7);
                // Mirrors about the horizontal line y1 - t - h/2, the section's mid-depth (depth
                // 2t + h), to make the bottom plate. The two axis points differ only by 10 in x;
                // any nonzero gap defines the same line. The returned copy is not kept, but it
                // stays in model space.
                plineOne
                .Mirror(
            new double[] { x1, y1 - t - h / 2, 0 },
            new double[] { x1 + 10, y1 - t - h / 2, 0 });

            }

            // Left web plate: it starts at the web face x1 + b/2 - s/2 and extends s1 outward,
            // with height h1 centred in the clear depth h, leaving (h - h1)/2 above and below.
            // Example: h = 270, h1 = 200 leaves a 35 gap at each end. The side against the web is
            // left open.
            double[] pt8 = {x1+b/2-s/2,y1 -t-(h-h1)/2,0,
                           x1+b/2-s/2-s1,y1-t-(h-h1)/2,0,
                           x1+b/2-s/2-s1,y1-t-(h-h1)/2-h1,0,
                           x1+b/2-s/2,y1-t-(h-h1)/2-h1,0 };
            plineOne = AcadDoc.ModelSpace
                       .AddPolyline(pt8);
            // The vertical axis through x1 + b/2 is the section's centreline, so the copy is the
            // plate on the right face of the web.
            plineOne
                .Mirror(
            new double[] { x1 + b / 2, y1, 0 },
            new double[] { x1 + b / 2, y1 + 10, 0 });


            // Plate under the top flange, from the flange's left tip x1 to x1 + b2 and t2 thick,
            // hanging below y1 - t. It is open along the flange underside.
            double[] pt9 = {x1,y1 -t,0,
                           x1,y1-t-t2,0,
                           x1+b2,y1-t-t2,0,
                           x1+b2,y1-t,0 };
            plineOne = AcadDoc.ModelSpace
                       .AddPolyline(pt9);
            // Gives the right-hand inner plate. The return value is dropped, so plineOne still
            // refers to the left original, and the next mirror copies that original.
            plineOne
                .Mirror(
            new double[] { x1 + b / 2, y1, 0 },
            new double[] { x1 + b / 2, y1 + 10, 0 });


            // Copies the left inner plate below the bottom flange; plinetwo keeps the copy so it
            // can be mirrored in turn.
            plinetwo = plineOne
                .Mirror(
            new double[] { x1, y1 - t - h / 2, 0 },
            new double[] { x1 + 10, y1 - t - h / 2, 0 });

            // The fourth copy, bottom right. Together with the original and the two earlier copies
            // this gives an inner plate under every flange tip.
            plinetwo
               .Mirror(
            new double[] { x1 + b / 2, y1, 0 },
            new double[] { x1 + b / 2, y1 + 10, 0 });

        }




        /// <summary>
        /// Draws the flange bolts of section one in the cross section. Each bolt is a stack of
        /// rectangles and lines, with one part below the inner plate and one part above the outer
        /// plate. The loop draws only the bolts left of the centreline in the top flange; three
        /// mirrors per piece supply the right half and the bottom flange.
        /// </summary>
        public static void
DrawBoltOnFlangeBeamCadOne(
       double x1, double y1,
       ColumnToColumn.SCConIBolted SCCIBolted,
       int LayerIndex, AutoCAD.AcadDocument AcadDoc)

        {
            // All sizes come from the section-one fields of SCCIBolted, so the bolts line up with
            // what DrawPlateOnBeamCadOne draws when it is given the same values.
            double b = SCCIBolted.b_one;
            double t = SCCIBolted.t_one;
            double h = SCCIBolted.h_one;
            double s = SCCIBolted.s_one;
            double b1 = SCCIBolted.b1;
            double t1 = SCCIBolted.t1;
            double s1 = SCCIBolted.s1;
            double h1 = SCCIBolted.h1;
            double t2 = SCCIBolted.t2;
            double b2 = SCCIBolted.b2;
            double Fe1 = SCCIBolted.Fe1;
            double Fe2 = SCCIBolted.Fe2;
            double Fa1 = SCCIBolted.Fa1;
            double Fa2 = SCCIBolted.Fa2;
            double We1 = SCCIBolted.We1;
            double We2 = SCCIBolted.We2;
            double Wa1 = SCCIBolted.Wa1;
            double Wa2 = SCCIBolted.Wa2;


            // GetBoltProp is indexed 0 to 5 and each index is stored under its own name: diameter,
            // head thickness, width, nut thickness, head width and length, as the names read. An
            // array shorter than six elements throws IndexOutOfRangeException here.
            double FlangeDia = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[0];
            double FlangeHeadTk = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[1];
            double FlangeWd = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[2];
            double FlangeNutTk = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[3];
            double FlangeHeadWd = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[4];
            double FlangeLength = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[5];

            // The counts are cast to float so the division by 2f below keeps its fraction. For
            // example, a count of 5 becomes 2.5, and the loop then runs for i = 1 and 2.
            float F_n_AcrossOneHalf = (float)SCCIBolted.FBoltN_Accross;
            float W_n_AlongOneHalf = (float)SCCIBolted.WBoltN_Along;
            float W_n_AcrossOneHalf = (float)SCCIBolted.WBoltN_Accross;



            AutoCAD.AcadPolyline plineOne, plinetwo;
            AutoCAD.AcadLayers layers = AcadDoc.Layers;
            AcadDoc.ActiveLayer = layers.Item(LayerIndex); ;

            // The starting x is saved because x1 moves one bolt spacing per pass, while the mirror
            // axes must stay on the fixed centreline x1orign + b/2.
            double x1orign = x1;

            // First bolt column: the outer plate's left edge, x1 - (b1 - b)/2, plus the edge
            // distance Fe1. Example: b = 200, b1 = 240, Fe1 = 40 puts it at x1orign + 20.
            x1 = x1 + Fe1 - (b1 - b) / 2;
            // Runs once for each bolt in the left half of the row. A count of 4 gives i = 1, 2,
            // and the mirror about the centreline supplies the other two.
            for (int i = 1; i <= F_n_AcrossOneHalf / 2f; i++)
            {
                // A rectangle FlangeDia wide and FlangeHeadTk tall hangs from the underside of the
                // inner plate, y1 - t - t2, centred on the bolt column.
                double[] pt7 = {
                               x1-FlangeDia/2, y1-t-t2, 0,
                               x1-FlangeDia/2, y1-t-t2-FlangeHeadTk, 0,
                               x1+FlangeDia/2, y1-t-t2-FlangeHeadTk, 0,
                               x1+FlangeDia/2, y1-t-t2, 0
                                        };

                plineOne = AcadDoc.ModelSpace
                        .AddPolyline(pt7);
                // First mirror, about the centreline, gives the right-hand copy. The return value
                // is dropped so that the next mirror works from the original, not the copy.
                plineOne
                    .Mirror(
                        new double[] {x1orign + b/2, y1, 0 },
                        new double[] {x1orign + b/2, y1 + 10, 0 }
                           );

                // Second mirror, about mid-depth y1 - t - h/2, puts a copy under the bottom
                // flange. It is kept in plinetwo so the third mirror can copy it to the right.
                plinetwo = plineOne
                   .Mirror(
                new double[] { x1orign, y1 - t - h / 2, 0 },
                new double[] { x1orign + 10, y1 - t - h / 2, 0 }
                          );
                plinetwo
                    .Mirror(
                        new double[] { x1orign + b / 2, y1, 0 },
                        new double[] { x1orign + b / 2, y1 + 10, 0 }
                           );


                // Two vertical lines at ±FlangeDia/4 from the bolt axis, spanning the same height
                // as the rectangle; each goes through the same three mirrors.
                double[] pt8 = {
                               x1 - FlangeDia / 4 , y1 - t - t2 , 0,
                               x1 - FlangeDia / 4 , y1 - t - t2 - FlangeHeadTk, 0
                                        };


                plineOne = AcadDoc.ModelSpace
                        .AddPolyline(pt8);
                plineOne
                    .Mirror(
                        new double[] { x1orign + b / 2, y1, 0 },
                        new double[] { x1orign + b / 2, y1 + 10, 0 }
                           );
                
                plinetwo = plineOne
                   .Mirror(
                new double[] { x1orign, y1 - t - h / 2, 0 },
                new double[] { x1orign + 10, y1 - t - h / 2, 0 }
                          );
                plinetwo
                    .Mirror(
                        new double[] { x1orign + b / 2, y1, 0 },
                        new double[] { x1orign + b / 2, y1 + 10, 0 }
                           );


                double[] pt9 = {
                                 x1 + FlangeDia / 4 , y1 - t - t2 , 0,
                                 x1 + FlangeDia / 4 , y1 - t - t2 - FlangeHeadTk, 0
                                        };


                plineOne = AcadDoc.ModelSpace
                        .AddPolyline(pt9);
                plineOne
                    .Mirror(
                        new double[] { x1orign + b / 2, y1, 0 },
                        new double[] { x1orign + b / 2, y1 + 10, 0 }
                           );

                plinetwo = plineOne
                   .Mirror(
                new double[] { x1orign, y1 - t - h / 2, 0 },
                new double[] { x1orign + 10, y1 - t - h / 2, 0 }
                          );
                plinetwo
                    .Mirror(
                        new double[] { x1orign + b / 2, y1, 0 },
                        new double[] { x1orign + b / 2, y1 + 10, 0 }
                           );




                // Rectangle sitting on the top face of the outer plate (y1 + t1), FlangeWd wide
                // and FlangeNutTk tall.
                double[] pt10 = {
                               x1-FlangeWd/2, y1+t1, 0,
                               x1-FlangeWd/2, y1+t1+FlangeNutTk, 0,
                               x1+FlangeWd/2, y1+t1+FlangeNutTk, 0,
                               x1+FlangeWd/2, y1+t1, 0
                                        };

                plineOne = AcadDoc.ModelSpace
                        .AddPolyline(pt10);
                plineOne
                    .Mirror(
                        new double[] { x1orign + b / 2, y1, 0 },
                        new double[] { x1orign + b / 2, y1 + 10, 0 }
                           );

                plinetwo = plineOne
                   .Mirror(
                new double[] { x1orign, y1 - t - h / 2, 0 },
                new double[] { x1orign + 10, y1 - t - h / 2, 0 }
                          );
                plinetwo
                    .Mirror(
                        new double[] { x1orign + b / 2, y1, 0 },
                        new double[] { x1orign + b / 2, y1 + 10, 0 }
                           );



                // Rectangle on top of the previous one, FlangeHeadWd wide and FlangeLength tall.
                // Its top is at y1 + t1 + FlangeNutTk + FlangeLength.
                double[] pt11 = {
                               x1-FlangeHeadWd/2, y1+t1+FlangeNutTk, 0,
                               x1-FlangeHeadWd/2, y1+t1+FlangeNutTk+FlangeLength, 0,
                               x1+FlangeHeadWd/2, y1+t1+FlangeNutTk+FlangeLength, 0,
                               x1+FlangeHeadWd/2, y1+t1+FlangeNutTk, 0
                                        };


                plineOne = AcadDoc.ModelSpace
                        .AddPolyline(pt11);
                plineOne
                    .Mirror(
                        new double[] { x1orign + b / 2, y1, 0 },
                        new double[] { x1orign + b / 2, y1 + 10, 0 }
                           );

                plinetwo = plineOne
                   .Mirror(
                new double[] { x1orign, y1 - t - h / 2, 0 },
                new double[] { x1orign + 10, y1 - t - h / 2, 0 }
                          );
                plinetwo
                    .Mirror(
                        new double[] { x1orign + b / 2, y1, 0 },
                        new double[] { x1orign + b / 2, y1 + 10, 0 }
                           );




                // Inner lines at ±FlangeHeadWd/4 run the full FlangeLength height of the tall
                // rectangle. pt13 below draws the right-hand one.
                double[] pt12 = {
                               x1-FlangeHeadWd/4, y1+t1+FlangeNutTk, 0,
                               x1-FlangeHeadWd/4, y1+t1+FlangeNutTk+FlangeLength, 0
                                        };


                plineOne = AcadDoc.ModelSpace
                        .AddPolyline(pt12);
                plineOne
                    .Mirror(
                        new double[] { x1orign + b / 2, y1, 0 },
                        new double[] { x1orign + b / 2, y1 + 10, 0 }
                           );

                plinetwo = plineOne
                   .Mirror(
                new double[] { x1orign, y1 - t - h / 2, 0 },
                new double[] { x1orign + 10, y1 - t - h / 2, 0 }
                          );
                plinetwo
                    .Mirror(
                        new double[] { x1orign + b / 2, y1, 0 },
                        new double[] { x1orign + b / 2, y1 + 10, 0 }
                           );



                double[] pt13 = {
                               x1+FlangeHeadWd/4, y1+t1+FlangeNutTk, 0,
                               x1+FlangeHeadWd/4, y1+t1+FlangeNutTk+FlangeLength, 0
                                        };

                plineOne = AcadDoc.ModelSpace
                        .AddPolyline(pt13);
                plineOne
                    .Mirror(
                        new double[] { x1orign + b / 2, y1, 0 },
                        new double[] { x1orign + b / 2, y1 + 10, 0 }
                           );

                plinetwo = plineOne
                   .Mirror(
                new double[] { x1orign, y1 - t - h / 2, 0 },
                new double[] { x1orign + 10, y1 - t - h / 2, 0 }
                          );
                plinetwo
                    .Mirror(
                        new double[] { x1orign + b / 2, y1, 0 },
                        new double[] { x1orign + b / 2, y1 + 10, 0 }
                           );



                // A cap 3 units tall and FlangeHeadWd/2 wide ends the stack. Its top, y1 + t1 +
                // FlangeNutTk + FlangeLength + 3, is the level DrawDimCadOne builds its upper
                // dimension chains from.
                double[] pt14 = {
                               x1-FlangeHeadWd/4, y1+t1+FlangeNutTk+FlangeLength, 0,
                               x1-FlangeHeadWd/4, y1+t1+FlangeNutTk+FlangeLength+3, 0,
                               x1+FlangeHeadWd/4, y1+t1+FlangeNutTk+FlangeLength+3, 0,
                               x1+FlangeHeadWd/4, y1+t1+FlangeNutTk+FlangeLength, 0
                                        };

                plineOne = AcadDoc.ModelSpace
                        .AddPolyline(pt14);
                plineOne
                    .Mirror(
                        new double[] { x1orign + b / 2, y1, 0 },
                        new double[] { x1orign + b / 2, y1 + 10, 0 }
                           );

                plinetwo = plineOne
                   .Mirror(
                new double[] { x1orign, y1 - t - h / 2, 0 },
                new double[] { x1orign + 10, y1 - t - h / 2, 0 }
                          );
                plinetwo
                    .Mirror(
                        new double[] { x1orign + b / 2, y1, 0 },
                        new double[] { x1orign + b / 2, y1 + 10, 0 }
                           );


                // Moves to the next bolt column. The vertical positions above depend only on y1,
                // so only x changes per pass.
                x1 = x1 + Fa1;
            }


        }


        /// <summary>
        /// Draws the web bolts of section one in the cross section, one per row. The part left of
        /// the web sits outside the left web plate; the part right of the web is a stack of
        /// rectangles and lines beyond the right web plate.
        /// </summary>
        public static void
        DrawBoltOnWebBeamCadOne(
         double x1, double y1,
         ColumnToColumn.SCConIBolted SCCIBolted,
         int LayerIndex, AutoCAD.AcadDocument AcadDoc)

        {
            double b = SCCIBolted.b_one;
            double t = SCCIBolted.t_one;
            double h = SCCIBolted.h_one;
            double s = SCCIBolted.s_one;
            double b1 = SCCIBolted.b1;
            double t1 = SCCIBolted.t1;
            double s1 = SCCIBolted.s1;
            double h1 = SCCIBolted.h1;
            double t2 = SCCIBolted.t2;
            double b2 = SCCIBolted.b2;
            double Fe1 = SCCIBolted.Fe1;
            double Fe2 = SCCIBolted.Fe2;
            double Fa1 = SCCIBolted.Fa1;
            double Fa2 = SCCIBolted.Fa2;
            double We1 = SCCIBolted.We1;
            double We2 = SCCIBolted.We2;
            double Wa1 = SCCIBolted.Wa1;
            double Wa2 = SCCIBolted.Wa2;


            double WebDia = Bolt.GetBoltProp(SCCIBolted.WebBoltDia)[0];
            double WebHeadTk = Bolt.GetBoltProp(SCCIBolted.WebBoltDia)[1];
            double WebWd = Bolt.GetBoltProp(SCCIBolted.WebBoltDia)[2];
            double WebNutTk = Bolt.GetBoltProp(SCCIBolted.WebBoltDia)[3];
            double WebHeadWd = Bolt.GetBoltProp(SCCIBolted.WebBoltDia)[4];
            double WebLength = Bolt.GetBoltProp(SCCIBolted.WebBoltDia)[5];

            float F_n_AcrossOneHalf = (float)SCCIBolted.FBoltN_Accross;
            float W_n_AlongOneHalf = (float)SCCIBolted.WBoltN_Along;
            float W_n_AcrossOneHalf = (float)SCCIBolted.WBoltN_Accross;



            AutoCAD.AcadPolyline plineOne;
            AutoCAD.AcadLayers layers = AcadDoc.Layers;
            AcadDoc.ActiveLayer = layers.Item(LayerIndex); ;

            double x1orign = x1;
            // x1 becomes the outer face of the left web plate and y1 the top of the web plates,
            // the same positions DrawPlateOnBeamCadOne uses for pt8.
            x1 = x1 + b / 2 - s / 2 - s1;
            y1 = y1 - t - (h - h1) / 2;
            // Unlike the flange loop this count is not halved: each row across the web is drawn
            // directly. Row i is centred at y1 - We1 - (i - 1)·Wa1. Example: We1 = 40, Wa1 = 60
            // and three rows give centres 40, 100 and 160 below the plate top.
            for (int i = 1; i <= W_n_AcrossOneHalf; i++)
            {
                // Rectangle from x1 out to x1 - s1, so s1 wide, and WebDia tall, centred on the
                // row.
                double[] pt7 = {
                               x1, y1-We1-(i-1)*Wa1+WebDia/2, 0,
                               x1-s1, y1-We1-(i-1)*Wa1+WebDia/2, 0,                              
                               x1-s1, y1-We1-(i-1)*Wa1-WebDia/2, 0,
                               x1, y1-We1-(i-1)*Wa1-WebDia/2, 0
                                        };

                plineOne = AcadDoc.ModelSpace
                        .AddPolyline(pt7);

                // One line at +WebDia/4 above the row centre across the same s1 width.
                double[] pt8 = {
                              x1, y1-We1-(i-1)*Wa1+WebDia/4, 0,
                              x1-s1, y1-We1-(i-1)*Wa1+WebDia/4, 0
                                        };


                plineOne = AcadDoc.ModelSpace
                        .AddPolyline(pt8);

                // Mirroring about the horizontal line through the row centre gives the matching
                // line at -WebDia/4.
                plineOne
                    .Mirror(
                        new double[] { x1, y1 - We1 - (i - 1) * Wa1, 0 },
                        new double[] { x1 + 10, y1 - We1 - (i - 1) * Wa1, 0 }
                           );

            }

            // Right side: starts at the outer face of the right web plate, mirroring the left
            // side's start about the centreline.
            x1 = x1orign + b / 2 + s / 2 + s1;
            for (int i = 1; i <= W_n_AcrossOneHalf; i++)
            {
                // Rectangle against the plate face, WebNutTk wide and WebWd tall.
                double[] pt9 = {
                               x1, y1-We1-(i-1)*Wa1+WebWd/2, 0,
                               x1+WebNutTk, y1-We1-(i-1)*Wa1+WebWd/2, 0,
                               x1+WebNutTk, y1-We1-(i-1)*Wa1-WebWd/2, 0,
                               x1, y1-We1-(i-1)*Wa1-WebWd/2, 0
                                        };

                plineOne = AcadDoc.ModelSpace
                        .AddPolyline(pt9);

                // Next rectangle, WebLength long and WebHeadWd tall, starting where the previous
                // one ends.
                double[] pt10 = {
                               x1+WebNutTk, y1-We1-(i-1)*Wa1+WebHeadWd/2, 0,
                               x1+WebNutTk+WebLength, y1-We1-(i-1)*Wa1+WebHeadWd/2, 0,
                               x1+WebNutTk+WebLength, y1-We1-(i-1)*Wa1-WebHeadWd/2, 0,
                               x1+WebNutTk, y1-We1-(i-1)*Wa1-WebHeadWd/2, 0
                                        };

                plineOne = AcadDoc.ModelSpace
                        .AddPolyline(pt10);


                // A line at +WebHeadWd/4 along the full WebLength; the mirror below adds the one
                // at -WebHeadWd/4.
                double[] pt11 = {
                              x1+WebNutTk, y1-We1-(i-1)*Wa1+WebHeadWd/4, 0,
                              x1+WebNutTk+WebLength, y1-We1-(i-1)*Wa1+WebHeadWd/4, 0
                                        };


                plineOne = AcadDoc.ModelSpace
                        .AddPolyline(pt11);

                plineOne
                    .Mirror(
                        new double[] { x1, y1 - We1 - (i - 1) * Wa1, 0 },
                        new double[] { x1 + 10, y1 - We1 - (i - 1) * Wa1, 0 }
                           );

                // Cap 3 units long and WebHeadWd/2 tall at the far end of the stack.
                double[] pt12 = {
                               x1+WebNutTk+WebLength, y1-We1-(i-1)*Wa1+WebHeadWd/4, 0,
                               x1+WebNutTk+WebLength+3, y1-We1-(i-1)*Wa1+WebHeadWd/4, 0,                              
                               x1+WebNutTk+WebLength+3, y1-We1-(i-1)*Wa1-WebHeadWd/4, 0,
                               x1+WebNutTk+WebLength, y1-We1-(i-1)*Wa1-WebHeadWd/4, 0    
                                        };

                plineOne = AcadDoc.ModelSpace
                        .AddPolyline(pt12);

            }




        }


        /// <summary>
        /// Dimensions cross section one with plain polylines and text rather than AutoCAD dimension
        /// objects. There are two horizontal chains above the section, three below, two vertical
        /// chains on the left and one web-bolt chain on the right. Each chain is ticks at the
        /// measured points plus a line joining them.
        /// </summary>
        public static void

       DrawDimCadOne
       (double x1, double y1,
       ColumnToColumn.SCConIBolted SCCIBolted,
       int LayerIndex, AutoCAD.AcadDocument AcadDoc)

        {
            double b = SCCIBolted.b_one;
            double t = SCCIBolted.t_one;
            double h = SCCIBolted.h_one;
            double s = SCCIBolted.s_one;
            double b1 = SCCIBolted.b1;
            double t1 = SCCIBolted.t1;
            double s1 = SCCIBolted.s1;
            double h1 = SCCIBolted.h1;
            double t2 = SCCIBolted.t2;
            double b2 = SCCIBolted.b2;
            double Fe1 = SCCIBolted.Fe1;
            double Fe2 = SCCIBolted.Fe2;
            double Fa1 = SCCIBolted.Fa1;
            double Fa2 = SCCIBolted.Fa2;
            double We1 = SCCIBolted.We1;
            double We2 = SCCIBolted.We2;
            double Wa1 = SCCIBolted.Wa1;
            double Wa2 = SCCIBolted.Wa2;


            double FlangeDia = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[0];
            double FlangeHeadTk = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[1];
            double FlangeWd = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[2];
            double FlangeNutTk = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[3];
            double FlangeHeadWd = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[4];
            double FlangeLength = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[5];

            float F_n_AcrossOneHalf = (float)SCCIBolted.FBoltN_Accross;
            float W_n_AlongOneHalf = (float)SCCIBolted.WBoltN_Along;
            float W_n_AcrossOneHalf = (float)SCCIBolted.WBoltN_Accross;



            AutoCAD.AcadPolyline plineOne;
            AutoCAD.AcadText text;
            AutoCAD.AcadLayers layers = AcadDoc.Layers;
            AcadDoc.ActiveLayer = layers.Item(LayerIndex);


            // T is both the text height and the offset used to centre labels. AddText inserts at
            // the text's left baseline, so a label is moved left by T/2 (or T) from the midpoint
            // it describes, which centres it only roughly.
            double T = 15;
            double y1orign = y1;
            double x1orign = x1;
            // Lifts y1 to the top of the flange bolt cap drawn by DrawBoltOnFlangeBeamCadOne.
            // Ticks run from +17 to +23 with the dimension line at +20, so the chain sits clear of
            // the bolts.
            y1 = y1 + t1 + FlangeNutTk + FlangeLength + 3;
            // Ticks at the outer plate's left edge, the first bolt (edge + Fe1), the last bolt
            // (edge + b1 - Fe1) and the plate's right edge. pt24 joins them across the whole b1.
            double[] pt20 = {x1-(b1-b)/2 ,y1+17,0,
                            x1-(b1-b)/2,y1+23,0};
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt20);

            double[] pt21 = {x1+Fe1-(b1-b)/2 ,y1+17,0,
                            x1+Fe1-(b1-b)/2,y1+23,0};
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt21);

            double[] pt22 = {x1-(b1-b)/2+ b1-Fe1 ,y1+17,0,
                            x1-(b1-b)/2+ b1-Fe1,y1+23,0};
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt22);

            double[] pt23 = {x1-(b1-b)/2+ b1 ,y1+17,0,
                            x1-(b1-b)/2+ b1,y1+23,0};
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt23);

            double[] pt24 = {x1-(b1-b)/2 ,y1+20,0,
                            x1-(b1-b)/2+ b1,y1+20,0};
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt24);

            // Fe1 label centred in the left edge gap; the next one does the same in the right edge
            // gap. ToString uses the default format of the current culture.
            text = AcadDoc.ModelSpace.
                AddText(
            Fe1.ToString(),
            new double[] { x1 - (b1 - b) / 2 + Fe1 / 2 - T / 2, y1 + 20, 0},
            T);

            text = AcadDoc.ModelSpace.
                AddText(
            Fe1.ToString(),
            new double[] { x1 - (b1 - b) / 2 + b1 - Fe1 / 2 - T / 2, y1 + 20, 0 },
            T);

            // Second chain, 40 higher, gives the overall plate width b1 between two end ticks.
            double[] pt25 = {x1-(b1-b)/2 ,y1+57,0,
                            x1-(b1-b)/2,y1+63,0};
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt25);

            double[] pt26 = {x1-(b1-b)/2+b1 ,y1+57,0,
                            x1-(b1-b)/2+b1,y1+63,0};
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt26);

            double[] pt27 = {x1-(b1-b)/2 ,y1+60,0,
                            x1-(b1-b)/2+b1,y1+60,0};
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt27);

            // This label is shifted left by a full T instead of T/2, which allows for a wider
            // number.
            text = AcadDoc.ModelSpace.
                AddText(
            b1.ToString(),
            new double[] { x1 - (b1 - b) / 2 + b1 / 2 - T, y1 + 60,0},
            T);


            // Back to the first bolt column, computed as in DrawBoltOnFlangeBeamCadOne.
            x1 = x1orign + Fe1 - (b1 - b) / 2;
            // Strict < draws the ticks and spacing labels between bolts of the left half. A count
            // of 4 (2 per half) gives only i = 1: a tick at the second bolt and one Fa1 label. A
            // count of 6 gives i = 1, 2.
            for (int i = 1; i < F_n_AcrossOneHalf / 2f; i++)
            {
                double[] pt28 = {x1+Fa1,y1+17,0,
                            x1+Fa1,y1+23,0};
                plineOne = AcadDoc.ModelSpace
                    .AddPolyline(pt28);

                // The tick and its Fa1 label are mirrored about the section centreline to make the
                // right half of the chain.
                plineOne
                    .Mirror(
                        new double[] { x1orign + b / 2, y1, 0 },
                        new double[] { x1orign + b / 2, y1 + 10, 0 }
                           );

                text = AcadDoc.ModelSpace.
                    AddText(
                Fa1.ToString(),
                new double[] { x1 + Fa1 / 2 - T / 2, y1 + 20, 0 },
                T);


                text
                    .Mirror(
                        new double[] { x1orign + b / 2, y1, 0 },
                        new double[] { x1orign + b / 2, y1 + 10, 0 }
                           );

                x1 = x1 + Fa1;
            }

            x1 = x1orign;
            // Moves the base below the bottom bolt stack by subtracting the section depth 2t + h,
            // both plate thicknesses t2 and t1, and the bolt stack FlangeNutTk + FlangeLength + 3
            // from the original y1.
            y1 = y1orign - t - t2 - h - t - t1 - FlangeNutTk - FlangeLength - 3;

            // Web thickness chain: ticks at both web faces and a line between them, 20 below the
            // base. The s label sits one text height under the line.
            double[] pt29 = {x1+b/2 - s/2 ,y1-17,0,
                            x1+b/2-s/2,y1-23,0};
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt29);

            double[] pt30 = {x1+b/2 +s/2 ,y1-17,0,
                            x1+b/2+s/2,y1-23,0};
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt30);

            double[] pt31 = {x1+b/2 - s/2 ,y1-20,0,
                            x1+b/2+s/2,y1-20,0};
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt31);

            text = AcadDoc.ModelSpace.
                AddText(
            s.ToString(),
            new double[] { x1 + b / 2 - T / 2, y1 - 20 - T, 0 },
            T);



            // Inner plate width chain, from the flange tip x1 to x1 + b2.
            double[] pt32 = {x1,y1-17,0,
                            x1,y1-23,0};
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt32);

            double[] pt33 = {x1 + b2,y1-17,0,
                            x1 + b2,y1-23,0};
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt33);

            double[] pt34 = {x1 ,y1-20,0,
                            x1 + b2,y1-20,0};
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt34);

            text = AcadDoc.ModelSpace.
                AddText(    
            b2.ToString(),
            new double[] { x1 + b2 / 2 - T / 2, y1 - 20 - T, 0 },
            T);


            // Flange width chain b, 60 below the base. The "B1" caption is placed 120 below the
            // base at 1.5 times the text height.
            double[] pt35 = {x1,y1-57,0,
                            x1,y1-63,0};
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt35);

            double[] pt36 = {x1 + b,y1-57,0,
                            x1 + b,y1-63,0};
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt36);

            double[] pt37 = {x1 + b,y1-57,0,
                            x1 + b,y1-63,0};
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt37);


            double[] pt38 = {x1 ,y1-60,0,
                            x1 + b,y1-60,0};
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt38);

            text = AcadDoc.ModelSpace.
                AddText(
            b.ToString(),
            new double[] { x1 + b / 2 - T / 2, y1 - 60-T, 0 },
            T);


            text = AcadDoc.ModelSpace.
               AddText("B1",
           new double[] { x1, y1 - 120, 0 },
           T*1.5);


            // Left chains sit 20 left of whichever is wider, the outer plate or the flange.
            // Example: b1 = 240, b = 200 gives x1 = x1orign - 40; if b1 < b, x1 = x1orign - 20.
            y1 = y1orign;
            if (b1 - b >= 0)
                x1 = x1 - (b1 - b) / 2 - 20;
            else x1 = x1 - 20;

            // Ticks at the top face, the flange undersides and the bottom face, plus a vertical
            // line over the full depth 2t + h.
            double[] pt39 = {
                            x1 - 2,y1 ,0,
                            x1 + 2,y1,0};
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt39);

            double[] pt40 = {
                            x1 - 2,y1-t ,0,
                            x1 + 2,y1-t,0};
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt40);

            double[] pt41 = {
                            x1 - 2,y1- t-h ,0,
                            x1 + 2,y1- t - h,0};
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt41);

            double[] pt42 = {
                            x1 - 2,y1- t - h-t ,0,
                            x1 + 2,y1- t - h- t,0};
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt42);

            double[] pt43 = {
                           x1 ,y1,0,
                            x1,y1-t - h-t,0};
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt43);

            // Rotate turns the entity in place by π/2 about the given point, here the insertion
            // point, so the label reads upward alongside the vertical chain.
            text = AcadDoc.ModelSpace.
                AddText(
            t.ToString(),
            new double[] { x1 - T, y1 - t / 2, 0 },
            T);

            text
                .Rotate(
                new double[] { x1 - T, y1 - t / 2, 0 },
                Math.PI / 2);

            text = AcadDoc.ModelSpace.
                AddText(
            h.ToString(),
            new double[] { x1 - T, y1 - t - h / 2, 0 },
            T);

            text
                .Rotate(
                new double[] { x1 - T, y1 - t - h / 2, 0 },
                Math.PI / 2);

            text = AcadDoc.ModelSpace.
                AddText(
            t.ToString(),
            new double[] { x1 - T, y1 - t - h - t / 2, 0 },
            T);

            text
                .Rotate(
                new double[] { x1 - T, y1 - t - h - t / 2, 0 },
                Math.PI / 2);

            // Second vertical chain, 40 further left, adds the outer plates: ticks from y1 + t1
            // down to y1 - 2t - h - t1. Its labels are t1, the section depth 2t + h and t1.
            x1 = x1 - 40;
            double[] pt44 = {
                            x1 - 2,y1 + t1 ,0,
                            x1 + 2,y1 + t1,0};
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt44);

            double[] pt45 = {
                            x1 - 2,y1  ,0,
                            x1 + 2,y1 ,0};
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt45);

            double[] pt46 = {
                            x1 - 2, y1 - t - h-t,0,
                            x1 + 2, y1 - t - h - t,0};
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt46);

            double[] pt47 = {
                            x1 - 2, y1 - t - h - t - t1,0,
                            x1 + 2,y1 - t - h - t- t1,0};
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt47);

            double[] pt48 = {
                            x1  ,y1 + t1,0,
                            x1  ,y1 - t - h - t - t1,0};
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt48);

            text = AcadDoc.ModelSpace.
                AddText(
            t1.ToString(),
            new double[] { x1 - T, y1 + t1 / 2 ,0},
            T);

            text
                .Rotate(
                new double[] { x1 - T, y1 + t1 / 2, 0 },
                Math.PI / 2);

            // The middle label is computed as 2t + h rather than read from a field, so it always
            // equals the drawn flange-to-flange depth.
            text = AcadDoc.ModelSpace.
                AddText(
            (2*t + h).ToString(),
            new double[] { x1 - T, y1 - t - h / 2, 0 },
            T);

            text
                .Rotate(
                new double[] { x1 - T, y1 - t - h / 2, 0 },
                Math.PI / 2);

            text = AcadDoc.ModelSpace.
            AddText(
            t1.ToString(),
            new double[] { x1 - T, y1-t-h-t- t1 / 2, 0 },
            T);

            text
                .Rotate(
                new double[] { x1 - T, y1 - t - h - t - t1 / 2, 0 },
                Math.PI / 2);



            // Web-bolt chain, 35 right of the flange tip, starting at the top of the web plates,
            // the same y as in DrawBoltOnWebBeamCadOne.
            x1 = x1orign + b + 35;
            y1 = y1 - t - (h - h1) / 2;

            double[] pt49 = {
                            x1 - 2, y1,0,
                            x1 + 2, y1,0};
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt49);

            text = AcadDoc.ModelSpace.
            AddText(
            We1.ToString(),
            new double[] { x1 + T, y1 - We1 / 2, 0 },
            T);

            text
                .Rotate(
                new double[] { x1 + T, y1 - We1 / 2, 0 },
                Math.PI / 2);

            double[] pt50 = {
                            x1 - 2, y1-h1,0,
                            x1 + 2, y1-h1,0};
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt50);

            text = AcadDoc.ModelSpace.
            AddText(
            We1.ToString(),
            new double[] { x1 + T, y1 - h1+We1 / 2, 0 },
            T);

            text
                .Rotate(
                new double[] { x1 + T, y1 - h1 + We1 / 2, 0 },
                Math.PI / 2);

            // One tick per row; the spacing label is skipped on the last row because no further
            // row follows it. Comparing the int i with the float count is exact for whole counts.
            for (int i = 1; i <= W_n_AcrossOneHalf; i++)
            {
                double[] pt51 = {
                            x1 - 2, y1-We1-(i-1)*Wa1 ,0,
                            x1 + 2, y1-We1-(i-1)*Wa1,0};
                plineOne = AcadDoc.ModelSpace
                    .AddPolyline(pt51);

                if (i != W_n_AcrossOneHalf)
                {
                    text = AcadDoc.ModelSpace.
                        AddText(
                    Math.Round(Wa1).ToString(),
                    new double[] { x1 + T, y1 - We1 - (i - 1) * Wa1 - Wa1 / 2, 0 },
                    T);

                    text
                        .Rotate(
                        new double[] { x1 + T, y1 - We1 - (i - 1) * Wa1 - Wa1 / 2, 0 },
                        Math.PI / 2);

                }

            }

            // Vertical line over the full web plate height h1 joins the row ticks.
            double[] pt52 = {
                            x1 , y1 ,0,
                            x1 , y1 -h1,0};
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt52);

        }





       /// <summary>
       /// Same three-rectangle section as DrawIBeamOneCadOne; the caller passes the second
       /// section's sizes.
       /// </summary>
       public static void 
       DrawIBeamOneCadTwo(double x1, double y1,
              double b, double t, double h, double s,
              int LayerIndex, AutoCAD.AcadDocument AcadDoc)
        {
            AutoCAD.AcadPolyline plineOne;
            AutoCAD.AcadLayers layers = AcadDoc.Layers;
            AcadDoc.ActiveLayer = layers.Item(LayerIndex);

            double[] pt4 = {x1 ,y1,0,
                            x1+ b,y1,0,
                            x1+b,y1-t,0,
                            x1,y1-t,0,
                            x1,y1,0};
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt4);

            double[] pt5 = {x1+b/2-s/2,y1 -t,0,
                            x1+b/2+s/2,y1-t,0,
                            x1+b/2+s/2,y1-t-h,0,
                            x1+b/2-s/2,y1-t-h,0,
                            x1+b/2-s/2,y1-t,0};
            plineOne = AcadDoc.ModelSpace
                       .AddPolyline(pt5);

            double[] pt6 = {x1 ,y1-t-h,0,
                            x1+ b,y1-t-h,0,
                            x1+b,y1-t-h-t,0,
                            x1,y1-t-h-t,0,
                            x1,y1-t-h,0};
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt6);

        }





        /// <summary>
        /// Draws the plates around the second section (b, t, h, s) while the section-one sizes come
        /// from SCCIBolted. Where section two's flange or web is thinner, the plates are moved out
        /// by the difference and filler rectangles are drawn in the gap. This puts the plates where
        /// they would sit on section one.
        /// </summary>
        public static void 
       DrawPlateOnBeamCadTwo(
              double x1, double y1,
              double b1, double t1, double h1, double s1,
              double b2, double t2,
              double b, double t, double h, double s,
              int LayerIndex,
              ColumnToColumn.SCConIBolted SCCIBolted,
              AutoCAD.AcadDocument AcadDoc)              
        {
            AutoCAD.AcadPolyline plineOne, plinetwo; 
            AutoCAD.AcadLayers layers = AcadDoc.Layers;
            AcadDoc.ActiveLayer = layers.Item(LayerIndex);


            // These capitals are section one's sizes; T here is a flange thickness, not the text
            // height used in the dimension methods.
            double D = SCCIBolted.b_one;
            double T = SCCIBolted.t_one;
            double H= SCCIBolted.h_one;
            double S = SCCIBolted.s_one;
            double x1orign = x1;
            double y1orign = y1;

            // Thickness differences. Example: T = 20, t = 16 gives dif_t = 4; S = 12, s = 10 gives
            // dif_s_by_two = 1, the filler needed on each side of the web.
            double dif_t = T - t;
            double dif_s_by_two = (S-s)/2;
            // Raises the working y so the outer plate sits dif_t above section two's top face,
            // leaving room for the flange filler.
            y1 = y1 + dif_t;

            

            if (b1 >= b)
            {
                double[] pt7 = {x1,y1,0,
                            x1-(b1-b)/2,y1,0,
                            x1-(b1-b)/2,y1+t1,0,
                            x1-(b1-b)/2+b1,y1+t1,0,
                            x1-(b1-b)/2+b1,y1,0,
                            x1+b,y1,0 };
                plineOne = AcadDoc.ModelSpace
                    .AddPolyline(pt7);
                // The mirror axis uses y1orign, not the raised y1, so the bottom plate is placed
                // symmetrically about section two's own mid-depth.
                plineOne
                .Mirror(
            new double[] { x1, y1orign - t - h / 2, 0 },
            new double[] { x1 + 10, y1orign - t - h / 2, 0 });

            }

            // Restores y1. pt77 is the flange filler: b wide and dif_t tall on top of the flange,
            // then mirrored to the bottom. With equal thicknesses it has zero height, and with a
            // negative difference it lies inside the flange.
            y1 = y1 - dif_t;
            double[] pt77 = {x1,y1,0,
                            x1,y1+dif_t,0,
                            x1+b,y1+dif_t,0,
                            x1+b,y1,0 };
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt77);
            plineOne
            .Mirror(
            new double[] { x1, y1-t - h / 2, 0 },
            new double[] { x1 + 10, y1 - t - h / 2, 0 });


            y1 = y1orign;
            // l is the clear gap between flange and web plate, as in DrawPlateOnBeamCadOne.
            double l = (h - h1) / 2;
            // The web plate is pushed out by dif_s_by_two so its inner face is at b/2 - S/2,
            // section one's web face. Example: b = 200, s = 10, S = 12 puts it at x1 + 94 instead
            // of x1 + 95.
            double[] pt8 = {x1+b/2-s/2-dif_s_by_two,y1 -t-l,0,
                           x1+b/2-s/2-s1-dif_s_by_two,y1-t-l,0,
                           x1+b/2-s/2-s1-dif_s_by_two,y1-t-l-h1,0,
                           x1+b/2-s/2-dif_s_by_two,y1-t-l-h1,0 };
            plineOne = AcadDoc.ModelSpace
                       .AddPolyline(pt8);
            plineOne
                .Mirror(
            new double[] { x1 + b / 2, y1, 0 },
            new double[] { x1 + b / 2, y1 + 10, 0 });

            // Web filler: fills from section two's web face b/2 - s/2 out to the plate at b/2 -
            // S/2, height h1, then mirrored to the right face.
            double[] pt88 = {x1+b/2-s/2,y1 -t-l,0,
                           x1+b/2-s/2-dif_s_by_two,y1-t-l,0,
                           x1+b/2-s/2-dif_s_by_two,y1-t-l-h1,0,
                           x1+b/2-s/2,y1-t-l-h1,0 };
            plineOne = AcadDoc.ModelSpace
                       .AddPolyline(pt88);
            plineOne
                .Mirror(
            new double[] { x1 + b / 2, y1, 0 },
            new double[] { x1 + b / 2, y1 + 10, 0 });

            // The inner flange plates are placed from section two's own flange underside y1 - t,
            // with no thickness shift. They get the same four-way mirroring as in
            // DrawPlateOnBeamCadOne.
            double[] pt9 = {x1,y1 -t,0,
                           x1,y1-t-t2,0,
                           x1+b2,y1-t-t2,0,
                           x1+b2,y1-t,0 };
            plineOne = AcadDoc.ModelSpace
                       .AddPolyline(pt9);
            plineOne
                .Mirror(
            new double[] { x1 + b / 2, y1, 0 },
            new double[] { x1 + b / 2, y1 + 10, 0 });


            plinetwo = plineOne
                .Mirror(
            new double[] { x1, y1 - t - h / 2, 0 },
            new double[] { x1 + 10, y1 - t - h / 2, 0 });

            plinetwo
               .Mirror(
            new double[] { x1 + b / 2, y1, 0 },
            new double[] { x1 + b / 2, y1 + 10, 0 });

        }




        /// <summary>
        /// Flange bolts for the second section. The layout is that of DrawBoltOnFlangeBeamCadOne,
        /// shifted up by the flange thickness difference so the bolts meet the raised outer plate
        /// and the filler.
        /// </summary>
        public static void 
DrawBoltOnFlangeBeamCadTwo(
       double x1, double y1,
       ColumnToColumn.SCConIBolted SCCIBolted,
       int LayerIndex, AutoCAD.AcadDocument AcadDoc)

        {
            // t is section two's flange thickness; every other size here comes from section one.
            double t = SCCIBolted.t_two;
            double b_one = SCCIBolted.b_one;
            double t_one = SCCIBolted.t_one;
            double h = SCCIBolted.h_one;
            double s = SCCIBolted.s_one;
            double b1 = SCCIBolted.b1;
            double t1 = SCCIBolted.t1;
            double s1 = SCCIBolted.s1;
            double h1 = SCCIBolted.h1;
            double t2 = SCCIBolted.t2;
            double b2 = SCCIBolted.b2;
            double Fe1 = SCCIBolted.Fe1;
            double Fe2 = SCCIBolted.Fe2;
            double Fa1 = SCCIBolted.Fa1;
            double Fa2 = SCCIBolted.Fa2;
            double We1 = SCCIBolted.We1;
            double We2 = SCCIBolted.We2;
            double Wa1 = SCCIBolted.Wa1;
            double Wa2 = SCCIBolted.Wa2;


            double FlangeDia = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[0];
            double FlangeHeadTk = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[1];
            double FlangeWd = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[2];
            double FlangeNutTk = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[3];
            double FlangeHeadWd = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[4];
            double FlangeLength = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[5];

            float F_n_AcrossOneHalf = (float)SCCIBolted.FBoltN_Accross;
            float W_n_AlongOneHalf = (float)SCCIBolted.WBoltN_Along;
            float W_n_AcrossOneHalf = (float)SCCIBolted.WBoltN_Accross;

            // Example: t_one = 20, t = 16 gives dif_tw = 4, the same value DrawPlateOnBeamCadTwo
            // computes as dif_t.
            double dif_tw = t_one - t;

            AutoCAD.AcadPolyline plineOne, plinetwo;
            AutoCAD.AcadLayers layers = AcadDoc.Layers;
            AcadDoc.ActiveLayer = layers.Item(LayerIndex); ;

            double x1orign = x1;
            double y1orign = y1;

            x1 = x1 + Fe1 - (b1 - b_one) / 2;
            // With y1 raised by dif_tw, y1 - t_one equals y1orign - t, section two's flange
            // underside. y1 + t1 is the top of the raised outer plate, so both halves of each bolt
            // meet the plates drawn for section two.
            y1 = y1 + dif_tw;
            for (int i = 1; i <= F_n_AcrossOneHalf / 2f; i++)
            {
                double[] pt7 = {
                               x1-FlangeDia/2, y1-t_one-t2, 0,
                               x1-FlangeDia/2, y1-t_one-t2-FlangeHeadTk, 0,
                               x1+FlangeDia/2, y1-t_one-t2-FlangeHeadTk, 0,
                               x1+FlangeDia/2, y1-t_one-t2, 0
                                        };

                plineOne = AcadDoc.ModelSpace
                        .AddPolyline(pt7);
                plineOne
                    .Mirror(
                        new double[] {x1orign + b_one / 2, y1orign, 0 },
                        new double[] {x1orign + b_one / 2, y1orign + 10, 0 }
                           );

                // The horizontal axis works out to y1orign - t - h/2 with h taken from section
                // one's depth. The vertical axis uses the fixed x1orign + b_one/2.
                plinetwo = plineOne
                   .Mirror(
                new double[] { x1orign, y1- t_one - h / 2, 0 },
                new double[] { x1orign + 10, y1- t_one - h / 2, 0 }
                          );
                plinetwo
                    .Mirror(
                        new double[] { x1orign + b_one / 2, y1orign, 0 },
                        new double[] { x1orign + b_one / 2, y1orign + 10, 0 }
                           );


                double[] pt8 = {
                               x1 - FlangeDia / 4 , y1 - t_one - t2 , 0,
                               x1 - FlangeDia / 4 , y1 - t_one - t2 - FlangeHeadTk, 0
                                        };


                plineOne = AcadDoc.ModelSpace
                        .AddPolyline(pt8);
                plineOne
                    .Mirror(
                        new double[] { x1orign + b_one / 2, y1orign, 0 },
                        new double[] { x1orign + b_one / 2, y1orign + 10, 0 }
                           );
                
                plinetwo = plineOne
                   .Mirror(
                new double[] { x1orign, y1 - t_one - h / 2, 0 },
                new double[] { x1orign + 10, y1 - t_one - h / 2, 0 }
                          );
                plinetwo
                    .Mirror(
                        new double[] { x1orign + b_one / 2, y1orign, 0 },
                        new double[] { x1orign + b_one / 2, y1orign + 10, 0 }
                           );


                double[] pt9 = {
                                 x1 + FlangeDia / 4 , y1 - t_one - t2 , 0,
                                 x1 + FlangeDia / 4 , y1 - t_one - t2 - FlangeHeadTk, 0
                                        };


                plineOne = AcadDoc.ModelSpace
                        .AddPolyline(pt9);
                plineOne
                    .Mirror(
                        new double[] { x1orign + b_one / 2, y1orign, 0 },
                        new double[] { x1orign + b_one / 2, y1orign + 10, 0 }
                           );

                plinetwo = plineOne
                   .Mirror(
                new double[] { x1orign, y1 - t_one - h / 2, 0 },
                new double[] { x1orign + 10, y1 - t_one - h / 2, 0 }
                          );
                plinetwo
                    .Mirror(
                        new double[] { x1orign + b_one / 2, y1orign, 0 },
                        new double[] { x1orign + b_one / 2, y1orign + 10, 0 }
                           );




                double[] pt10 = {
                               x1-FlangeWd/2, y1+t1, 0,
                               x1-FlangeWd/2, y1+t1+FlangeNutTk, 0,
                               x1+FlangeWd/2, y1+t1+FlangeNutTk, 0,
                               x1+FlangeWd/2, y1+t1, 0
                                        };

                plineOne = AcadDoc.ModelSpace
                        .AddPolyline(pt10);
                plineOne
                    .Mirror(
                        new double[] { x1orign + b_one / 2, y1orign, 0 },
                        new double[] { x1orign + b_one / 2, y1orign + 10, 0 }
                           );

                plinetwo = plineOne
                   .Mirror(
                new double[] { x1orign, y1- t_one - h / 2, 0 },
                new double[] { x1orign + 10, y1- t_one - h / 2, 0 }
                          );
                plinetwo
                    .Mirror(
                        new double[] { x1orign + b_one / 2, y1orign, 0 },
                        new double[] { x1orign + b_one / 2, y1orign + 10, 0 }
                           );



                double[] pt11 = {
                               x1-FlangeHeadWd/2, y1+t1+FlangeNutTk, 0,
                               x1-FlangeHeadWd/2, y1+t1+FlangeNutTk+FlangeLength, 0,
                               x1+FlangeHeadWd/2, y1+t1+FlangeNutTk+FlangeLength, 0,
                               x1+FlangeHeadWd/2, y1+t1+FlangeNutTk, 0
                                        };


                plineOne = AcadDoc.ModelSpace
                        .AddPolyline(pt11);
                plineOne
                    .Mirror(
                        new double[] { x1orign + b_one / 2, y1orign, 0 },
                        new double[] { x1orign + b_one / 2, y1orign + 10, 0 }
                           );

                plinetwo = plineOne
                   .Mirror(
                new double[] { x1orign, y1 - t_one - h / 2, 0 },
                new double[] { x1orign + 10, y1 - t_one - h / 2, 0 }
                          );
                plinetwo
                    .Mirror(
                        new double[] { x1orign + b_one / 2, y1orign, 0 },
                        new double[] { x1orign + b_one / 2, y1orign + 10, 0 }
                           );




                double[] pt12 = {
                               x1-FlangeHeadWd/4, y1+t1+FlangeNutTk, 0,
                               x1-FlangeHeadWd/4, y1+t1+FlangeNutTk+FlangeLength, 0
                                        };


                plineOne = AcadDoc.ModelSpace
                        .AddPolyline(pt12);
                plineOne
                    .Mirror(
                        new double[] { x1orign + b_one / 2, y1orign, 0 },
                        new double[] { x1orign + b_one / 2, y1orign + 10, 0 }
                           );

                plinetwo = plineOne
                   .Mirror(
                new double[] { x1orign, y1 - t_one - h / 2, 0 },
                new double[] { x1orign + 10, y1 - t_one - h / 2, 0 }
                          );
                plinetwo
                    .Mirror(
                        new double[] { x1orign + b_one / 2, y1orign, 0 },
                        new double[] { x1orign + b_one / 2, y1orign + 10, 0 }
                           );



                double[] pt13 = {
                               x1+FlangeHeadWd/4, y1+t1+FlangeNutTk, 0,
                               x1+FlangeHeadWd/4, y1+t1+FlangeNutTk+FlangeLength, 0
                                        };

                plineOne = AcadDoc.ModelSpace
                        .AddPolyline(pt13);
                plineOne
                    .Mirror(
                        new double[] { x1orign + b_one / 2, y1orign, 0 },
                        new double[] { x1orign + b_one / 2, y1orign + 10, 0 }
                           );

                plinetwo = plineOne
                   .Mirror(
                new double[] { x1orign, y1 - t_one - h / 2, 0 },
                new double[] { x1orign + 10, y1 - t_one - h / 2, 0 }
                          );
                plinetwo
                    .Mirror(
                        new double[] { x1orign + b_one / 2, y1orign, 0 },
                        new double[] { x1orign + b_one / 2, y1orign + 10, 0 }
                           );



                double[] pt14 = {
                               x1-FlangeHeadWd/4, y1+t1+FlangeNutTk+FlangeLength, 0,
                               x1-FlangeHeadWd/4, y1+t1+FlangeNutTk+FlangeLength+3, 0,
                               x1+FlangeHeadWd/4, y1+t1+FlangeNutTk+FlangeLength+3, 0,
                               x1+FlangeHeadWd/4, y1+t1+FlangeNutTk+FlangeLength, 0
                                        };

                plineOne = AcadDoc.ModelSpace
                        .AddPolyline(pt14);
                plineOne
                    .Mirror(
                        new double[] { x1orign + b_one / 2, y1orign, 0 },
                        new double[] { x1orign + b_one / 2, y1orign + 10, 0 }
                           );

                plinetwo = plineOne
                   .Mirror(
                new double[] { x1orign, y1 - t_one - h / 2, 0 },
                new double[] { x1orign + 10, y1 - t_one - h / 2, 0 }
                          );
                plinetwo
                    .Mirror(
                        new double[] { x1orign + b_one / 2, y1orign, 0 },
                        new double[] { x1orign + b_one / 2, y1orign + 10, 0 }
                           );


                // Advances one bolt spacing; the mirror axes depend only on x1orign and y1orign
                // and do not move.
                x1 = x1 + Fa1;
            }


        }


        /// <summary>
        /// Same web-bolt geometry as DrawBoltOnWebBeamCadOne, read from section one's sizes, so the
        /// web bolts of the second cross section line up with those of the first.
        /// </summary>
        public static void
        DrawBoltOnWebBeamCadTwo(
         double x1, double y1,
         ColumnToColumn.SCConIBolted SCCIBolted,
         int LayerIndex, AutoCAD.AcadDocument AcadDoc)

        {
            double b = SCCIBolted.b_one;
            double t = SCCIBolted.t_one;
            double h = SCCIBolted.h_one;
            double s = SCCIBolted.s_one;
            double b1 = SCCIBolted.b1;
            double t1 = SCCIBolted.t1;
            double s1 = SCCIBolted.s1;
            double h1 = SCCIBolted.h1;
            double t2 = SCCIBolted.t2;
            double b2 = SCCIBolted.b2;
            double Fe1 = SCCIBolted.Fe1;
            double Fe2 = SCCIBolted.Fe2;
            double Fa1 = SCCIBolted.Fa1;
            double Fa2 = SCCIBolted.Fa2;
            double We1 = SCCIBolted.We1;
            double We2 = SCCIBolted.We2;
            double Wa1 = SCCIBolted.Wa1;
            double Wa2 = SCCIBolted.Wa2;


            double WebDia = Bolt.GetBoltProp(SCCIBolted.WebBoltDia)[0];
            double WebHeadTk = Bolt.GetBoltProp(SCCIBolted.WebBoltDia)[1];
            double WebWd = Bolt.GetBoltProp(SCCIBolted.WebBoltDia)[2];
            double WebNutTk = Bolt.GetBoltProp(SCCIBolted.WebBoltDia)[3];
            double WebHeadWd = Bolt.GetBoltProp(SCCIBolted.WebBoltDia)[4];
            double WebLength = Bolt.GetBoltProp(SCCIBolted.WebBoltDia)[5];

            float F_n_AcrossOneHalf = (float)SCCIBolted.FBoltN_Accross;
            float W_n_AlongOneHalf = (float)SCCIBolted.WBoltN_Along;
            float W_n_AcrossOneHalf = (float)SCCIBolted.WBoltN_Accross;



            AutoCAD.AcadPolyline plineOne;
            AutoCAD.AcadLayers layers = AcadDoc.Layers;
            AcadDoc.ActiveLayer = layers.Item(LayerIndex); ;

            double x1orign = x1;
            x1 = x1 + b / 2 - s / 2 - s1;
            y1 = y1 - t - (h - h1) / 2;
            for (int i = 1; i <= W_n_AcrossOneHalf; i++)
            {
                double[] pt7 = {
                               x1, y1-We1-(i-1)*Wa1+WebDia/2, 0,
                               x1-s1, y1-We1-(i-1)*Wa1+WebDia/2, 0,                              
                               x1-s1, y1-We1-(i-1)*Wa1-WebDia/2, 0,
                               x1, y1-We1-(i-1)*Wa1-WebDia/2, 0
                                        };

                plineOne = AcadDoc.ModelSpace
                        .AddPolyline(pt7);

                double[] pt8 = {
                              x1, y1-We1-(i-1)*Wa1+WebDia/4, 0,
                              x1-s1, y1-We1-(i-1)*Wa1+WebDia/4, 0
                                        };


                plineOne = AcadDoc.ModelSpace
                        .AddPolyline(pt8);

                plineOne
                    .Mirror(
                        new double[] { x1, y1 - We1 - (i - 1) * Wa1, 0 },
                        new double[] { x1 + 10, y1 - We1 - (i - 1) * Wa1, 0 }
                           );

            }

            x1 = x1orign + b / 2 + s / 2 + s1;
            for (int i = 1; i <= W_n_AcrossOneHalf; i++)
            {
                double[] pt9 = {
                               x1, y1-We1-(i-1)*Wa1+WebWd/2, 0,
                               x1+WebNutTk, y1-We1-(i-1)*Wa1+WebWd/2, 0,
                               x1+WebNutTk, y1-We1-(i-1)*Wa1-WebWd/2, 0,
                               x1, y1-We1-(i-1)*Wa1-WebWd/2, 0
                                        };

                plineOne = AcadDoc.ModelSpace
                        .AddPolyline(pt9);

                double[] pt10 = {
                               x1+WebNutTk, y1-We1-(i-1)*Wa1+WebHeadWd/2, 0,
                               x1+WebNutTk+WebLength, y1-We1-(i-1)*Wa1+WebHeadWd/2, 0,
                               x1+WebNutTk+WebLength, y1-We1-(i-1)*Wa1-WebHeadWd/2, 0,
                               x1+WebNutTk, y1-We1-(i-1)*Wa1-WebHeadWd/2, 0
                                        };

                plineOne = AcadDoc.ModelSpace
                        .AddPolyline(pt10);


                double[] pt11 = {
                              x1+WebNutTk, y1-We1-(i-1)*Wa1+WebHeadWd/4, 0,
                              x1+WebNutTk+WebLength, y1-We1-(i-1)*Wa1+WebHeadWd/4, 0
                                        };


                plineOne = AcadDoc.ModelSpace
                        .AddPolyline(pt11);

                plineOne
                    .Mirror(
                        new double[] { x1, y1 - We1 - (i - 1) * Wa1, 0 },
                        new double[] { x1 + 10, y1 - We1 - (i - 1) * Wa1, 0 }
                           );

                double[] pt12 = {
                               x1+WebNutTk+WebLength, y1-We1-(i-1)*Wa1+WebHeadWd/4, 0,
                               x1+WebNutTk+WebLength+3, y1-We1-(i-1)*Wa1+WebHeadWd/4, 0,                              
                               x1+WebNutTk+WebLength+3, y1-We1-(i-1)*Wa1-WebHeadWd/4, 0,
                               x1+WebNutTk+WebLength, y1-We1-(i-1)*Wa1-WebHeadWd/4, 0    
                                        };

                plineOne = AcadDoc.ModelSpace
                        .AddPolyline(pt12);

            }




        }



        /// <summary>
        /// Shorter dimension set for the second section: the left depth chain built from section
        /// two's sizes, the web thickness chain and the "B2" caption.
        /// </summary>
        public static void
       DrawDimCadTwo
       (double x1, double y1,
       ColumnToColumn.SCConIBolted SCCIBolted,
       int LayerIndex, AutoCAD.AcadDocument AcadDoc)

        {
            // Section two's sizes; the plate and bolt values below are shared with section one.
            double b = SCCIBolted.b_two;
            double t = SCCIBolted.t_two;
            double h = SCCIBolted.h_two;
            double s = SCCIBolted.s_two;

            double b1 = SCCIBolted.b1;
            double t1 = SCCIBolted.t1;
            double s1 = SCCIBolted.s1;
            double h1 = SCCIBolted.h1;
            double t2 = SCCIBolted.t2;
            double b2 = SCCIBolted.b2;
            double Fe1 = SCCIBolted.Fe1;
            double Fe2 = SCCIBolted.Fe2;
            double Fa1 = SCCIBolted.Fa1;
            double Fa2 = SCCIBolted.Fa2;
            double We1 = SCCIBolted.We1;
            double We2 = SCCIBolted.We2;
            double Wa1 = SCCIBolted.Wa1;
            double Wa2 = SCCIBolted.Wa2;


            double FlangeDia = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[0];
            double FlangeHeadTk = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[1];
            double FlangeWd = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[2];
            double FlangeNutTk = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[3];
            double FlangeHeadWd = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[4];
            double FlangeLength = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[5];

            float F_n_AcrossOneHalf = (float)SCCIBolted.FBoltN_Accross;
            float W_n_AlongOneHalf = (float)SCCIBolted.WBoltN_Along;
            float W_n_AcrossOneHalf = (float)SCCIBolted.WBoltN_Accross;



            AutoCAD.AcadPolyline plineOne;
            AutoCAD.AcadText text;
            AutoCAD.AcadLayers layers = AcadDoc.Layers;
            AcadDoc.ActiveLayer = layers.Item(LayerIndex);


            double T = 15;
            double y1orign = y1;
            double x1orign = x1;

            // Same left offset rule as DrawDimCadOne: 20 left of the wider of plate and flange.
            if (b1 - b >= 0)
                x1 = x1 - (b1 - b) / 2 - 20;
            else x1 = x1 - 20;

            double[] pt39 = {
                            x1 - 2,y1 ,0,
                            x1 + 2,y1,0};
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt39);

            double[] pt40 = {
                            x1 - 2,y1-t ,0,
                            x1 + 2,y1-t,0};
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt40);

            double[] pt41 = {
                            x1 - 2,y1- t-h ,0,
                            x1 + 2,y1- t - h,0};
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt41);

            double[] pt42 = {
                            x1 - 2,y1- t - h-t ,0,
                            x1 + 2,y1- t - h- t,0};
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt42);

            double[] pt43 = {
                           x1 ,y1,0,
                            x1,y1-t - h-t,0};
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt43);

            text = AcadDoc.ModelSpace.
                AddText(
            t.ToString(),
            new double[] { x1 - T, y1 - t / 2, 0 },
            T);

            text
                .Rotate(
                new double[] { x1 - T, y1 - t / 2, 0 },
                Math.PI / 2);

            text = AcadDoc.ModelSpace.
                AddText(
            h.ToString(),
            new double[] { x1 - T, y1 - t - h / 2, 0 },
            T);

            text
                .Rotate(
                new double[] { x1 - T, y1 - t - h / 2, 0 },
                Math.PI / 2);

            text = AcadDoc.ModelSpace.
                AddText(
            t.ToString(),
            new double[] { x1 - T, y1 - t - h - t / 2, 0 },
            T);

            text
                .Rotate(
                new double[] { x1 - T, y1 - t - h - t / 2, 0 },
                Math.PI / 2);



            // The base for the lower chain subtracts the section depth, FlangeHeadWd, FlangeNutTk
            // and 3 from the top.
            y1 = y1 - t - h - t - FlangeHeadWd - FlangeNutTk - 3;
            x1 = x1orign ;

            double[] pt29 = {x1 + b / 2 - s / 2 ,y1-17,0,
                            x1+b/2-s/2,y1-23,0};
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt29);

            double[] pt30 = {x1+b/2 +s/2 ,y1-17,0,
                            x1+b/2+s/2,y1-23,0};
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt30);

            double[] pt31 = {x1+b/2 - s/2 ,y1-20,0,
                            x1+b/2+s/2,y1-20,0};
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt31);

            text = AcadDoc.ModelSpace.
                AddText(
            s.ToString(),
            new double[] { x1 + b / 2 - T / 2, y1 - 20 - T, 0 },
            T);



            // Caption 120 below the base at 1.5 times the 15-unit text height.
            text = AcadDoc.ModelSpace.
               AddText("B2",
           new double[] { x1, y1 - 120, 0 },
           T*1.5);

        }






        /// <summary>
        /// Draws the elevation along the member: section one's segment left of the joint, a 10-unit
        /// gap, then section two's segment. Zigzag end lines are added at both far ends. The joint
        /// sits to the right of the cross sections.
        /// </summary>
        public static void
DrawIBeamAlong(double x1, double y1,
         ColumnToColumn.SCConIBolted SCCIBolted,
              int LayerIndex, AutoCAD.AcadDocument AcadDoc)
        {
            double b = SCCIBolted.b_two;
            double t = SCCIBolted.t_two;
            double h = SCCIBolted.h_two;
            double s = SCCIBolted.s_two;

            double b_one = SCCIBolted.b_one;
            double t_one = SCCIBolted.t_one;
            double h_one = SCCIBolted.h_one;
            double s_one = SCCIBolted.s_one;

            double b1 = SCCIBolted.b1;
            double t1 = SCCIBolted.t1;
            double s1 = SCCIBolted.s1;
            double h1 = SCCIBolted.h1;
            double t2 = SCCIBolted.t2;
            double b2 = SCCIBolted.b2;
            double Fe1 = SCCIBolted.Fe1;
            double Fe2 = SCCIBolted.Fe2;
            double Fa1 = SCCIBolted.Fa1;
            double Fa2 = SCCIBolted.Fa2;
            double We1 = SCCIBolted.We1;
            double We2 = SCCIBolted.We2;
            double Wa1 = SCCIBolted.Wa1;
            double Wa2 = SCCIBolted.Wa2;


            double FlangeDia = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[0];
            double FlangeHeadTk = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[1];
            double FlangeWd = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[2];
            double FlangeNutTk = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[3];
            double FlangeHeadWd = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[4];
            double FlangeLength = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[5];

            // The along-the-member flange bolt count sets the half length L = Fe2 + (n - 1)·Fa2 +
            // Fe2 used throughout the elevation.
            float F_n_AlongOneHalf = (float)SCCIBolted.FBoltN_Along;
            float W_n_AlongOneHalf = (float)SCCIBolted.WBoltN_Along;
            float W_n_AcrossOneHalf = (float)SCCIBolted.WBoltN_Accross;

            double dif_tw = t_one - t;

            AutoCAD.AcadPolyline plineOne, plinetwo;
            AutoCAD.AcadLayers layers = AcadDoc.Layers;
            AcadDoc.ActiveLayer = layers.Item(LayerIndex); ;

            // Moves to the joint. Example: b_one = 200, Fe2 = 40, Fa2 = 70, n = 3 gives L = 220
            // and x1 = x1 + 620. DrawPlateOnBeamAlong, DrawBoltOnFlangeBeamAlong,
            // DrawBoltOnWebBeamAlong and DrawDimBeamAlong repeat this exact formula.
            x1 = x1 + b_one + 150 + 50 + Fe2+(F_n_AlongOneHalf-1)*Fa2+Fe2;

            double x1orign = x1;
            // Section one's top flange: from 50 beyond the plate end (x1 - L - 50) to the joint
            // x1, t_one thick. It is open at the left end, where the zigzag line is drawn.
            double[] pt6 = {x1-Fe2-(F_n_AlongOneHalf-1)*Fa2-Fe2-50,y1,0,
                            x1,y1,0,
                            x1, y1-t_one,0,
                            x1-Fe2-(F_n_AlongOneHalf-1)*Fa2-Fe2-50, y1-t_one,0};
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt6);

            // Copy about mid-depth y1 - t_one - h_one/2 gives the bottom flange.
            plinetwo = plineOne.
                Mirror(
                new double[] { x1, y1 - t_one - h_one / 2, 0 },
                new double[] { x1+5, y1 - t_one - h_one / 2, 0 });

            // End line of segment one's web from the flange underside down to the top of the web
            // plate, (h_one - h1)/2 lower. The mirror adds the matching piece at the bottom; the
            // part covered by the web plate is left out.
            double[] pt7 = { x1, y1 - t_one, 0,
                             x1, y1-t_one- (h_one-h1 )/2,0 };
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt7);

            plinetwo = plineOne.
               Mirror(
               new double[] { x1, y1 - t_one - h_one / 2, 0 },
               new double[] { x1 + 5, y1 - t_one - h_one / 2, 0 });

            double[] pt8 = { x1+10, y1 - t_one, 0,
                             x1+10, y1-t_one- (h_one-h1 )/2,0 };
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt8);

            plinetwo = plineOne.
               Mirror(
               new double[] { x1, y1 - t_one - h_one / 2, 0 },
               new double[] { x1 + 5, y1 - t_one - h_one / 2, 0 });

            // x1 moves to segment two's far end: x1orign + 10 + L + 50. With L = 220 that is 280
            // beyond the joint.
            x1 = x1 + 10+Fe2 +(F_n_AlongOneHalf-1)*Fa2+Fe2+50;
            // Segment two's top flange, t thick with its top dif_tw lower. Example: t_one = 20, t
            // = 16 puts it from y1 - 4 to y1 - 20, so both flange undersides align at y1 - t_one.
            double[] pt9 = { x1, y1-dif_tw, 0,
                             x1-50-Fe2- (F_n_AlongOneHalf - 1) * Fa2-Fe2,y1-dif_tw,0,
                             x1-50 - Fe2- (F_n_AlongOneHalf - 1) * Fa2 - Fe2,y1-dif_tw-t,0,
                              x1,y1-dif_tw-t,0};
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt9);

            plinetwo = plineOne.
               Mirror(
               new double[] { x1, y1 - t_one - h_one / 2, 0 },
               new double[] { x1 + 5, y1 - t_one - h_one / 2, 0 });

            x1 = x1orign;

            // Switches to the layer at index 7 whatever LayerIndex was. The document keeps that
            // layer active after this method returns.
            AcadDoc.ActiveLayer = layers.Item(7);
            // Vertical line at the left end, from 20 above the top flange to 20 below the bottom
            // flange. At mid-depth it is interrupted by a small zigzag: down to mid + 20, over to
            // -20, across to +20, down from mid - 20.
            double[] pt10 = {x1-Fe2-(F_n_AlongOneHalf-1)*Fa2-Fe2-50,y1+20,0,
                             x1-Fe2-(F_n_AlongOneHalf-1)*Fa2-Fe2-50,y1-t_one-h_one/2+20,0,
                             x1-Fe2-(F_n_AlongOneHalf-1)*Fa2-Fe2-50-20,y1-t_one-h_one/2,0,
                             x1-Fe2-(F_n_AlongOneHalf-1)*Fa2-Fe2-50+20,y1-t_one-h_one/2,0,
                             x1-Fe2-(F_n_AlongOneHalf-1)*Fa2-Fe2-50,y1-t_one-h_one/2-20,0,
                             x1-Fe2-(F_n_AlongOneHalf-1)*Fa2-Fe2-50,y1-t_one-h_one-t_one-20,0
                        };
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt10);

            // Mirrors about the joint centre x1 + 5, which maps x1 - L - 50 to x1 + 10 + L + 50,
            // exactly segment two's far end.
            plineOne.Mirror(new double[] { x1+5, y1, 0 },
                new double[] { x1+5, y1 + 10, 0 });
        }


        /// <summary>
        /// Draws the plates in the elevation: the web plate, the inner and outer flange plates, and
        /// the outline of the step where segment two's thinner flange meets them. Pieces are drawn
        /// left of the joint centre x1 + 5 and mirrored.
        /// </summary>
        public static void
      DrawPlateOnBeamAlong(double x1, double y1,
       ColumnToColumn.SCConIBolted SCCIBolted,
      int LayerIndex, AutoCAD.AcadDocument AcadDoc)
        {
            double b = SCCIBolted.b_two;
            double t = SCCIBolted.t_two;
            double h = SCCIBolted.h_two;
            double s = SCCIBolted.s_two;

            double b_one = SCCIBolted.b_one;
            double t_one = SCCIBolted.t_one;
            double h_one = SCCIBolted.h_one;
            double s_one = SCCIBolted.s_one;

            double b1 = SCCIBolted.b1;
            double t1 = SCCIBolted.t1;
            double s1 = SCCIBolted.s1;
            double h1 = SCCIBolted.h1;
            double t2 = SCCIBolted.t2;
            double b2 = SCCIBolted.b2;
            double Fe1 = SCCIBolted.Fe1;
            double Fe2 = SCCIBolted.Fe2;
            double Fa1 = SCCIBolted.Fa1;
            double Fa2 = SCCIBolted.Fa2;
            double We1 = SCCIBolted.We1;
            double We2 = SCCIBolted.We2;
            double Wa1 = SCCIBolted.Wa1;
            double Wa2 = SCCIBolted.Wa2;


            double FlangeDia = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[0];
            double FlangeHeadTk = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[1];
            double FlangeWd = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[2];
            double FlangeNutTk = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[3];
            double FlangeHeadWd = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[4];
            double FlangeLength = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[5];

            float F_n_AlongOneHalf = (float)SCCIBolted.FBoltN_Along;
            float W_n_AlongOneHalf = (float)SCCIBolted.WBoltN_Along;
            float W_n_AcrossOneHalf = (float)SCCIBolted.WBoltN_Accross;

            double dif_tw = t_one - t;

            AutoCAD.AcadPolyline plineOne, plinetwo;
            AutoCAD.AcadLayers layers = AcadDoc.Layers;
            AcadDoc.ActiveLayer = layers.Item(LayerIndex); ;

            double y1orign = y1;

            // Same joint position as DrawIBeamAlong; y1 drops to the top of the web plate.
            x1 = x1 + b_one + 150 + 50 + Fe2 + (F_n_AlongOneHalf - 1) * Fa2 + Fe2;
            y1 = y1 - t_one-(h_one-h1)/2;

            // Left half of the web plate, from the joint centre x1 + 5 back by Lw = 2·We2 + (m -
            // 1)·Wa2. Mirroring about x1 + 5 gives a full length of 2·Lw + 10. Example: We2 = 40,
            // Wa2 = 70, m = 2 gives Lw = 150 and a plate from x1 - 150 to x1 + 160.
            double[] pt6 = { x1+5,y1 , 0,
                             x1- We2-(W_n_AlongOneHalf-1)*Wa2-We2,y1,0,
                             x1- We2-(W_n_AlongOneHalf-1)*Wa2-We2,y1-h1,0,
                             x1+5,y1-h1,0};
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt6);

            plineOne.Mirror(
                new double[] { x1 + 5, y1, 0 },
                new double[] { x1 + 5, y1 + 10, 0 });

            // Underside of segment one's top flange, where the inner plate hangs.
            y1 = y1orign-t_one;


            // Inner plate half, t2 thick, from the joint back by L. It is mirrored right about x1
            // + 5 and down about y1 - h_one/2, which is mid-depth because y1 is already y1orign -
            // t_one.
            double[] pt7 = { x1, y1, 0,
                             x1, y1-t2, 0,
                             x1- Fe2-(F_n_AlongOneHalf-1)*Fa2-Fe2,y1-t2,0,
                             x1- Fe2-(F_n_AlongOneHalf-1)*Fa2-Fe2,y1,0};
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt7);

            plineOne.Mirror(
                new double[] { x1 + 5, y1, 0 },
                new double[] { x1 + 5, y1 + 10, 0 });

            plinetwo = plineOne.
                Mirror(
                new double[] { x1, y1 - h_one / 2, 0 },
                new double[] { x1 + 5, y1 - h_one / 2, 0 });

            plinetwo.Mirror(
                new double[] { x1 + 5, y1, 0 },
                new double[] { x1 + 5, y1 + 10, 0 });

            y1 = y1orign;

            // Outer plate outline over the top flange: top edge from the joint centre back by L at
            // height t1, then down the plate end. The plate's lower edge is the flange line and is
            // not redrawn.
            double[] pt77 = { x1 + 5, y1 + t1, 0,
                              x1- Fe2-(F_n_AlongOneHalf-1)*Fa2-Fe2, y1 + t1, 0,
                              x1- Fe2-(F_n_AlongOneHalf-1)*Fa2-Fe2, y1, 0 };
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt77);

            plineOne.Mirror(
                new double[] { x1 + 5, y1, 0 },
                new double[] { x1 + 5, y1 + 10, 0 });

            plinetwo = plineOne.
                Mirror(
                new double[] { x1, y1 - t_one - h_one / 2, 0 },
                new double[] { x1 + 5, y1 - t_one - h_one / 2, 0 });

            plinetwo.Mirror(
                new double[] { x1 + 5, y1, 0 },
                new double[] { x1 + 5, y1 + 10, 0 });

            // From the joint, the flange top line continues over the gap and the right half to x1
            // + 10 + L, then steps down dif_tw to segment two's flange top. The mirror about
            // mid-depth does the same at the bottom.
            double[] pt8 = {x1, y1, 0,
                            x1 + 10 + Fe2+ (F_n_AlongOneHalf - 1) * Fa2 + Fe2, y1 , 0,
                            x1 + 10 + Fe2+ (F_n_AlongOneHalf - 1) * Fa2 + Fe2, y1-dif_tw, 0 };
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt8);

            plineOne.Mirror(
                        new double[] { x1 + 5, y1 - t_one - h_one / 2, 0 },
                        new double[] { x1 +10, y1 - t_one - h_one / 2, 0 });

            // Short line across the 10-unit gap at segment two's flange level, y1 - dif_tw.
            double[] pt9 = { x1, y1-dif_tw, 0,
                             x1 + 10,y1-dif_tw,0};
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt9);

            plineOne.Mirror(
                        new double[] { x1 + 5, y1 - t_one - h_one / 2, 0 },
                        new double[] { x1 + 10, y1 - t_one - h_one / 2, 0 });

        }



        /// <summary>
        /// Draws the flange bolts in the elevation. Pieces are placed left of the joint and
        /// mirrored right about x1 + 5 and down about the mid-depth y1orign - t_one - h_one/2, so
        /// each piece is drawn four times.
        /// </summary>
        public static void
           DrawBoltOnFlangeBeamAlong(double x1, double y1,
       ColumnToColumn.SCConIBolted SCCIBolted,
           int LayerIndex, AutoCAD.AcadDocument AcadDoc)
        {
            double b = SCCIBolted.b_two;
            double t = SCCIBolted.t_two;
            double h = SCCIBolted.h_two;
            double s = SCCIBolted.s_two;

            double b_one = SCCIBolted.b_one;
            double t_one = SCCIBolted.t_one;
            double h_one = SCCIBolted.h_one;
            double s_one = SCCIBolted.s_one;

            double b1 = SCCIBolted.b1;
            double t1 = SCCIBolted.t1;
            double s1 = SCCIBolted.s1;
            double h1 = SCCIBolted.h1;
            double t2 = SCCIBolted.t2;
            double b2 = SCCIBolted.b2;
            double Fe1 = SCCIBolted.Fe1;
            double Fe2 = SCCIBolted.Fe2;
            double Fa1 = SCCIBolted.Fa1;
            double Fa2 = SCCIBolted.Fa2;
            double We1 = SCCIBolted.We1;
            double We2 = SCCIBolted.We2;
            double Wa1 = SCCIBolted.Wa1;
            double Wa2 = SCCIBolted.Wa2;


            double FlangeDia = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[0];
            double FlangeHeadTk = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[1];
            double FlangeWd = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[2];
            double FlangeNutTk = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[3];
            double FlangeHeadWd = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[4];
            double FlangeLength = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[5];

            float F_n_AlongOneHalf = (float)SCCIBolted.FBoltN_Along;
            float W_n_AlongOneHalf = (float)SCCIBolted.WBoltN_Along;
            float W_n_AcrossOneHalf = (float)SCCIBolted.WBoltN_Accross;

            double dif_tw = t_one - t;

            AutoCAD.AcadPolyline plineOne, plinetwo;
            AutoCAD.AcadLayers layers = AcadDoc.Layers;
            AcadDoc.ActiveLayer = layers.Item(LayerIndex); ;

            // Same joint position formula as DrawIBeamAlong.
            x1 = x1 + b_one + 150 + 50 + Fe2 + (F_n_AlongOneHalf - 1) * Fa2 + Fe2;

            double y1orign = y1;

            // y1 becomes the underside of the inner plate, y1orign - t_one - t2, where the lower
            // part of each bolt starts.
            y1 = y1 - (1 * t_one + t2);
            // Runs over the full along count for one side of the joint; the mirror about x1 + 5
            // supplies the other side.
            for (int i = 1; i <= F_n_AlongOneHalf; i++)
            {
                // Bolt i sits at x1 - Fe2 - (i-1)*Fa2, counting away from the joint. The loop
                // count is F_n_AlongOneHalf.
                double[] pt7 = {x1-Fe2-(i-1)*Fa2+FlangeDia/2,y1,0,
                            x1-Fe2-(i-1)*Fa2+FlangeDia/2, y1-FlangeHeadTk,0,
                            x1-Fe2-(i-1)*Fa2-FlangeDia/2, y1-FlangeHeadTk,0,
                            x1-Fe2-(i-1)*Fa2-FlangeDia/2, y1,0};
                plineOne = AcadDoc.ModelSpace
                    .AddPolyline(pt7);

                plineOne.Mirror(
                       new double[] { x1 + 5, y1orign, 0 },
                       new double[] { x1 + 5, y1orign + 10, 0 });

                plinetwo = plineOne.
                    Mirror(
                    new double[] { x1, y1orign - t_one - h_one/2, 0 },
                    new double[] { x1+5, y1orign - t_one - h_one / 2, 0 });

                plinetwo.Mirror(
                       new double[] { x1 + 5, y1orign, 0 },
                       new double[] { x1 + 5, y1orign + 10, 0 });



                double[] pt8 = {x1-Fe2-(i-1)*Fa2+FlangeDia/4, y1, 0,
                            x1-Fe2-(i-1)*Fa2+FlangeDia/4, y1-FlangeHeadTk,0};
                plineOne = AcadDoc.ModelSpace
                    .AddPolyline(pt8);

                plineOne.Mirror(
                       new double[] { x1 + 5, y1orign, 0 },
                       new double[] { x1 + 5, y1orign + 10, 0 });

                plinetwo = plineOne.
                    Mirror(
                    new double[] { x1, y1orign - t_one - h_one / 2, 0 },
                    new double[] { x1 + 5, y1orign - t_one - h_one / 2, 0 });

                plinetwo.Mirror(
                       new double[] { x1 + 5, y1orign, 0 },
                       new double[] { x1 + 5, y1orign + 10, 0 });



                double[] pt9 = { x1-Fe2-(i-1)*Fa2-FlangeDia/4, y1,0,
                            x1-Fe2-(i-1)*Fa2-FlangeDia/4, y1-FlangeHeadTk,0};
                plineOne = AcadDoc.ModelSpace
                    .AddPolyline(pt9);

                plineOne.Mirror(
                       new double[] { x1 + 5, y1orign, 0 },
                       new double[] { x1 + 5, y1orign + 10, 0 });

                plinetwo = plineOne.
                    Mirror(
                    new double[] { x1, y1orign - t_one - h_one / 2, 0 },
                    new double[] { x1 + 5, y1orign - t_one - h_one / 2, 0 });

                plinetwo.Mirror(
                       new double[] { x1 + 5, y1orign, 0 },
                       new double[] { x1 + 5, y1orign + 10, 0 });



                // The parts above the plates start at y1 + t2 + t_one + t1, which equals y1orign +
                // t1, the top of the outer plate.
                double[] pt10 = { x1-Fe2-(i-1)*Fa2+FlangeWd/2,y1+t2+t_one+t1,0,
                            x1-Fe2-(i-1)*Fa2+FlangeWd/2,y1+t2+t_one+t1+FlangeNutTk,0,
                            x1-Fe2-(i-1)*Fa2-FlangeWd/2,y1+t2+t_one+t1+FlangeNutTk,0,
                            x1-Fe2-(i-1)*Fa2-FlangeWd/2,y1+t2+t_one+t1,0 };


                plineOne = AcadDoc.ModelSpace
                        .AddPolyline(pt10);

                plineOne.Mirror(
                       new double[] { x1 + 5, y1orign, 0 },
                       new double[] { x1 + 5, y1orign + 10, 0 });

                plinetwo = plineOne.
                    Mirror(
                    new double[] { x1, y1orign - t_one - h_one / 2, 0 },
                    new double[] { x1 + 5, y1orign - t_one - h_one / 2, 0 });

                plinetwo.Mirror(
                       new double[] { x1 + 5, y1orign, 0 },
                       new double[] { x1 + 5, y1orign + 10, 0 });



                double[] pt11 = {x1-Fe2-(i-1)*Fa2+FlangeHeadWd/2.0,y1+t2+t_one+t1+FlangeNutTk,0,
                            x1-Fe2-(i-1)*Fa2+FlangeHeadWd/2.0,y1+t2+t_one+t1+FlangeNutTk+FlangeLength,0,
                            x1-Fe2-(i-1)*Fa2-FlangeHeadWd/2.0,y1+t2+t_one+t1+FlangeNutTk+FlangeLength,0,
                            x1-Fe2-(i-1)*Fa2-FlangeHeadWd/2.0,y1+t2+t_one+t1+FlangeNutTk,0 };


                plineOne = AcadDoc.ModelSpace
                        .AddPolyline(pt11);

                plineOne.Mirror(
                       new double[] { x1 + 5, y1orign, 0 },
                       new double[] { x1 + 5, y1orign + 10, 0 });

                plinetwo = plineOne.
                    Mirror(
                    new double[] { x1, y1orign - t_one - h_one / 2, 0 },
                    new double[] { x1 + 5, y1orign - t_one - h_one / 2, 0 });

                plinetwo.Mirror(
                       new double[] { x1 + 5, y1orign, 0 },
                       new double[] { x1 + 5, y1orign + 10, 0 });




                double[] pt12 = {x1-Fe2-(i-1)*Fa2-FlangeHeadWd/4,y1+t2+t_one+t1+FlangeNutTk,0,
                            x1-Fe2-(i-1)*Fa2-FlangeHeadWd/4,y1+t2+t_one+t1+FlangeNutTk+FlangeLength,0,
                               };


                plineOne = AcadDoc.ModelSpace
                        .AddPolyline(pt12);

                plineOne.Mirror(
                       new double[] { x1 + 5, y1orign, 0 },
                       new double[] { x1 + 5, y1orign + 10, 0 });

                plinetwo = plineOne.
                    Mirror(
                    new double[] { x1, y1orign - t_one - h_one / 2, 0 },
                    new double[] { x1 + 5, y1orign - t_one - h_one / 2, 0 });

                plinetwo.Mirror(
                       new double[] { x1 + 5, y1orign, 0 },
                       new double[] { x1 + 5, y1orign + 10, 0 });



                double[] pt13 = {x1-Fe2-(i-1)*Fa2+FlangeHeadWd/4,y1+t2+t_one+t1+FlangeNutTk,0,
                            x1-Fe2-(i-1)*Fa2+FlangeHeadWd/4,y1+t2+t_one+t1+FlangeNutTk+FlangeLength,0
                                        };

                plineOne = AcadDoc.ModelSpace
                        .AddPolyline(pt13);

                plineOne.Mirror(
                       new double[] { x1 + 5, y1orign, 0 },
                       new double[] { x1 + 5, y1orign + 10, 0 });

                plinetwo = plineOne.
                    Mirror(
                    new double[] { x1, y1orign - t_one - h_one / 2, 0 },
                    new double[] { x1 + 5, y1orign - t_one - h_one / 2, 0 });

                plinetwo.Mirror(
                       new double[] { x1 + 5, y1orign, 0 },
                       new double[] { x1 + 5, y1orign + 10, 0 });



                // Cap top: y1orign + t1 + FlangeNutTk + FlangeLength + 3. DrawDimBeamAlong places
                // its upper chain 17 above this level.
                double[] pt14 = {x1-Fe2-(i-1)*Fa2+FlangeHeadWd/4,y1+t2+t_one+t1+FlangeNutTk+FlangeLength,0,
                               x1-Fe2-(i-1)*Fa2+FlangeHeadWd/4,y1+t2+t_one+t1+FlangeNutTk+FlangeLength+3,0,
                               x1-Fe2-(i-1)*Fa2-FlangeHeadWd/4,y1+t2+t_one+t1+FlangeNutTk+FlangeLength+3,0,
                               x1-Fe2-(i-1)*Fa2-FlangeHeadWd/4,y1+t2+t_one+t1+FlangeNutTk+FlangeLength,0
                                        };

                plineOne = AcadDoc.ModelSpace
                        .AddPolyline(pt14);

                plineOne.Mirror(
                       new double[] { x1 + 5, y1orign, 0 },
                       new double[] { x1 + 5, y1orign + 10, 0 });

                plinetwo = plineOne.
                    Mirror(
                    new double[] { x1, y1orign - t_one - h_one / 2, 0 },
                    new double[] { x1 + 5, y1orign - t_one - h_one / 2, 0 });

                plinetwo.Mirror(
                       new double[] { x1 + 5, y1orign, 0 },
                       new double[] { x1 + 5, y1orign + 10, 0 });

            }

        }




        /// <summary>
        /// Draws the web bolts as seen face-on in the elevation. Each bolt is an eight-sided
        /// outline with a circle at the same centre. The grid covers rows across the web and
        /// columns along it on the left of the joint, then is mirrored right.
        /// </summary>
        public static void
    DrawBoltOnWebBeamAlong(double x1, double y1,
       ColumnToColumn.SCConIBolted SCCIBolted,
    int LayerIndex, AutoCAD.AcadDocument AcadDoc)

        {
            double b = SCCIBolted.b_two;
            double t = SCCIBolted.t_two;
            double h = SCCIBolted.h_two;
            double s = SCCIBolted.s_two;

            double b_one = SCCIBolted.b_one;
            double t_one = SCCIBolted.t_one;
            double h_one = SCCIBolted.h_one;
            double s_one = SCCIBolted.s_one;

            double b1 = SCCIBolted.b1;
            double t1 = SCCIBolted.t1;
            double s1 = SCCIBolted.s1;
            double h1 = SCCIBolted.h1;
            double t2 = SCCIBolted.t2;
            double b2 = SCCIBolted.b2;
            double Fe1 = SCCIBolted.Fe1;
            double Fe2 = SCCIBolted.Fe2;
            double Fa1 = SCCIBolted.Fa1;
            double Fa2 = SCCIBolted.Fa2;
            double We1 = SCCIBolted.We1;
            double We2 = SCCIBolted.We2;
            double Wa1 = SCCIBolted.Wa1;
            double Wa2 = SCCIBolted.Wa2;


            double WebDia = Bolt.GetBoltProp(SCCIBolted.WebBoltDia)[0];
            double WebHeadTk = Bolt.GetBoltProp(SCCIBolted.WebBoltDia)[1];
            double WebWd = Bolt.GetBoltProp(SCCIBolted.WebBoltDia)[2];
            double WebNutTk = Bolt.GetBoltProp(SCCIBolted.WebBoltDia)[3];
            double WebHeadWd = Bolt.GetBoltProp(SCCIBolted.WebBoltDia)[4];
            double WebLength = Bolt.GetBoltProp(SCCIBolted.WebBoltDia)[5];

            float F_n_AlongOneHalf = (float)SCCIBolted.FBoltN_Along;
            float W_n_AlongOneHalf = (float)SCCIBolted.WBoltN_Along;
            float W_n_AcrossOneHalf = (float)SCCIBolted.WBoltN_Accross;

            double dif_tw = t_one - t;

            AutoCAD.AcadPolyline plineOne;
            AutoCAD.AcadCircle circleOne;
            AutoCAD.AcadLayers layers = AcadDoc.Layers;
            AcadDoc.ActiveLayer = layers.Item(LayerIndex); ;

            x1 = x1 + b_one + 150 + 50+ Fe2 + (F_n_AlongOneHalf - 1) * Fa2 + Fe2;

            double y1orign = y1;

            // y1 becomes the top of the web plate, matching DrawPlateOnBeamAlong.
            y1 = y1 - t_one - (h_one - h1) / 2;

            // Rows i run down the web (We1 then Wa1 steps); columns j run away from the joint (We2
            // then Wa2 steps), starting 5 left of x1.
            for (int i = 1; i <= W_n_AcrossOneHalf; i++)
            {
                for (int j = 1; j <= W_n_AlongOneHalf; j++)
                {
                    // Closed eight-sided outline: flats at ±0.5·WebDia from the centre and corners
                    // cut at ±0.16·WebDia. The ninth point repeats the first to close it. Example:
                    // WebDia = 20 gives flats at ±10 and corner points at ±3.2.
                    double[] pt7 = {x1-5-We2-(j-1)*Wa2+0.5*WebDia,y1-0.16*WebDia-We1-(i-1)*Wa1,0,
                            x1-5-We2-(j-1)*Wa2+0.5*WebDia,y1+0.16*WebDia-We1-(i-1)*Wa1,0,
                            x1-5-We2-(j-1)*Wa2+0.16*WebDia,y1+0.5*WebDia-We1-(i-1)*Wa1,0,
                            x1-5-We2-(j-1)*Wa2-0.16*WebDia,y1+0.5*WebDia-We1-(i-1)*Wa1,0,
                            x1-5-We2-(j-1)*Wa2-0.5*WebDia,y1+0.16*WebDia-We1-(i-1)*Wa1,0,
                            x1-5-We2-(j-1)*Wa2-0.5*WebDia,y1-0.16*WebDia-We1-(i-1)*Wa1,0,
                            x1-5-We2-(j-1)*Wa2-0.16*WebDia,y1-0.5*WebDia-We1-(i-1)*Wa1,0,
                            x1-5-We2-(j-1)*Wa2+0.16*WebDia,y1-0.5*WebDia-We1-(i-1)*Wa1,0,
                            x1-5-We2-(j-1)*Wa2+0.5*WebDia,y1-0.16*WebDia-We1-(i-1)*Wa1,0
                        };
                    plineOne = AcadDoc.ModelSpace
                        .AddPolyline(pt7);

                    // Mirrors about the joint centre x1 + 5 to place the matching bolt on the
                    // right half of the web plate.
                    plineOne
                        .Mirror(
                        new double[] { x1 + 5, y1, 0 },
                        new double[] { x1 + 5, y1 + 10, 0 }
                               );

                    double[] pt8 = { x1-5-We2-(j-1)*Wa2, y1-We1-(i-1)*Wa1, 0 };
                    // Circle of radius WebWd/2 on the same centre as the outline.
                    circleOne = AcadDoc.ModelSpace
                        .AddCircle(pt8, WebWd / 2.0);

                    circleOne
                        .Mirror(
                        new double[] { x1 + 5, y1, 0 },
                        new double[] { x1 + 5, y1 + 10, 0 }
                               );


                }



            }



        }



        /// <summary>
        /// Dimensions the elevation. Above: the flange bolt chain on both sides of the joint and
        /// the overall outer-plate length. Below: the web bolt chain and the overall web-plate
        /// length. Labels use a 17-unit text height.
        /// </summary>
        public static void

       DrawDimBeamAlong
       (double x1, double y1,
       ColumnToColumn.SCConIBolted SCCIBolted,
       int LayerIndex, AutoCAD.AcadDocument AcadDoc)

        {
            double b = SCCIBolted.b_two;
            double t = SCCIBolted.t_two;
            double h = SCCIBolted.h_two;
            double s = SCCIBolted.s_two;

            double b_one = SCCIBolted.b_one;
            double t_one = SCCIBolted.t_one;
            double h_one = SCCIBolted.h_one;
            double s_one = SCCIBolted.s_one;

            double b1 = SCCIBolted.b1;
            double t1 = SCCIBolted.t1;
            double s1 = SCCIBolted.s1;
            double h1 = SCCIBolted.h1;
            double t2 = SCCIBolted.t2;
            double b2 = SCCIBolted.b2;
            double Fe1 = SCCIBolted.Fe1;
            double Fe2 = SCCIBolted.Fe2;
            double Fa1 = SCCIBolted.Fa1;
            double Fa2 = SCCIBolted.Fa2;
            double We1 = SCCIBolted.We1;
            double We2 = SCCIBolted.We2;
            double Wa1 = SCCIBolted.Wa1;
            double Wa2 = SCCIBolted.Wa2;


            double FlangeDia = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[0];
            double FlangeHeadTk = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[1];
            double FlangeWd = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[2];
            double FlangeNutTk = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[3];
            double FlangeHeadWd = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[4];
            double FlangeLength = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[5];

            float F_n_AlongOneHalf = (float)SCCIBolted.FBoltN_Along;
            float W_n_AlongOneHalf = (float)SCCIBolted.WBoltN_Along;
            float W_n_AcrossOneHalf = (float)SCCIBolted.WBoltN_Accross;

            double dif_tw = t_one - t;

            AutoCAD.AcadPolyline plineOne;
            AutoCAD.AcadText text;
            AutoCAD.AcadLayers layers = AcadDoc.Layers;
            AcadDoc.ActiveLayer = layers.Item(LayerIndex); ;

            double y1orign = y1;

            x1 = x1 + b_one + 150 + 50 + Fe2 + (F_n_AlongOneHalf - 1) * Fa2 + Fe2;
            double x1orign = x1;

            // Base of the upper chain: 17 above the flange bolt cap drawn by
            // DrawBoltOnFlangeBeamAlong.
            y1 = y1 + t1 + FlangeNutTk + FlangeLength + 3 + 17;

            // Ticks at the joint x1 and at the plate end x1 - L, joined by a line. Each is
            // mirrored about x1 + 5 so the right half is dimensioned too.
            double[] pt4 = { x1, y1 + 2, 0,
                             x1, y1 - 2, 0 };
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt4);

            plineOne
                .Mirror(
                    new double[] { x1 + 5, y1, 0 },
                    new double[] { x1 + 5, y1 + 10, 0 }
                           );

            double[] pt5 = { x1-Fe2-(F_n_AlongOneHalf-1)*Fa2-Fe2, y1+2, 0,
                             x1-Fe2-(F_n_AlongOneHalf-1)*Fa2-Fe2, y1-2, 0 };
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt5);

            plineOne
                .Mirror(
                    new double[] { x1 + 5, y1, 0 },
                    new double[] { x1 + 5, y1 + 10, 0 }
                           );

            double[] pt6 = { x1, y1, 0,
                             x1-Fe2-(F_n_AlongOneHalf-1)*Fa2-Fe2, y1, 0 };
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt6);

            plineOne
                .Mirror(
                    new double[] { x1 + 5, y1, 0 },
                    new double[] { x1 + 5, y1 + 10, 0 }
                           );

            // One tick at each bolt column, x1 - Fe2 - (i - 1)·Fa2, mirrored to the right.
            for (int i = 1; i <= F_n_AlongOneHalf; i++)
            {
                double[] pt7 = { x1-Fe2-(i-1)*Fa2,y1+2,0,
                             x1-Fe2-(i-1)*Fa2,y1-2,0 };
                plineOne = AcadDoc.ModelSpace
                    .AddPolyline(pt7);

               
                plineOne
                    .Mirror(
                        new double[] { x1 + 5, y1, 0 },
                        new double[] { x1 + 5, y1 + 10, 0 }
                               );
                    
            }

            // Left-half labels, walking from the joint outward. For n = 3: Fe2 between the joint
            // and the first bolt, Fa2 between bolts 1–2 and 2–3, and Fe2 between the last bolt and
            // the plate end. With n = 1 both Fe2 branches fire on i = 1.
            for (int i = 1; i <= F_n_AlongOneHalf; i++)
            {
                if(i==1)
                text=AcadDoc.ModelSpace
                      .AddText(
                      Fe2.ToString(),
                      new double[] {x1 - Fe2 / 2, y1 + 10, 0},
                      17);

                if (i == F_n_AlongOneHalf)
                    text = AcadDoc.ModelSpace
                          .AddText(
                          Fe2.ToString(),
                          new double[] { x1 -Fe2- (i - 1) * Fa2- Fe2 / 2, y1 + 10, 0 },
                          17);

                if (i != 1)
                    text = AcadDoc.ModelSpace
                          .AddText(
                          Fa2.ToString(),
                          new double[] { x1 - Fe2 - (i - 1) * Fa2 + Fa2 / 2, y1 + 10, 0 },
                          17);

            }

            // Right-half labels are placed directly, measured from x1 + 10 (the start of the right
            // half), instead of mirroring the left labels.
            for (int i = 1; i <= F_n_AlongOneHalf; i++)
            {
                if (i == 1)
                    text = AcadDoc.ModelSpace
                          .AddText(
                          Fe2.ToString(),
                          new double[] { x1+10+Fe2 / 2, y1 + 10, 0 },
                          17);

                if (i == F_n_AlongOneHalf)
                    text = AcadDoc.ModelSpace
                          .AddText(
                          Fe2.ToString(),
                          new double[] { x1 + 10+ Fe2 + (i - 1) * Fa2 + Fe2 / 2, y1 + 10, 0 },
                          17);

                if (i != 1)
                    text = AcadDoc.ModelSpace
                          .AddText(
                          Fa2.ToString(),
                          new double[] { x1 + 10 + Fe2 + (i - 1) * Fa2 - Fa2 / 2, y1 + 10, 0 },
                          17);

            }

            // The overall chain sits 40 above the bolt chain.
            y1 = y1 + 40;

            double[] pt8 = {x1 - Fe2 - (F_n_AlongOneHalf - 1) * Fa2 - Fe2,y1 + 2,0,
                            x1 - Fe2 - (F_n_AlongOneHalf - 1) * Fa2 - Fe2,y1 - 2,0
            };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt8);


            // Right end at x1 + 10 + L. The distance from the left end at x1 - L is 2L + 10, which
            // is the value labelled below.
            double[] pt9 = { x1+10+Fe2+ (F_n_AlongOneHalf - 1) * Fa2 + Fe2,y1 + 2,0,
                            x1+10+Fe2+ (F_n_AlongOneHalf - 1) * Fa2 + Fe2,y1 - 2,0
            };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt9);

            double[] pt10 = {x1 - Fe2 - (F_n_AlongOneHalf - 1) * Fa2 - Fe2,y1,0,
                            x1 +10 +Fe2+ (F_n_AlongOneHalf - 1) * Fa2 + Fe2, y1,0
            };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt10);

            // Example: L = 220 gives 450, the same length as the P1 rectangle in DrawP1.
            double TotalLength = 2 * (Fe2 + (F_n_AlongOneHalf - 1) * Fa2 + Fe2) + 10;

            text = AcadDoc.ModelSpace
                  .AddText(
                  TotalLength.ToString(),
                  new double[] { x1 + 5, y1 + 10, 0 },
                  17);


            // Base of the lower chain: 17 below the bottom bolt caps, that is the top chain's base
            // mirrored through the section depth 2·t_one + h_one.
            y1 = y1orign - t_one - h_one - t_one - t1 - FlangeLength - FlangeNutTk - 3 - 17;
            // x1 becomes the left end of the web plate, the joint minus Lw. From here the ticks
            // are at x1, x1 + We2, x1 + We2 + (m - 1)·Wa2 and x1 + Lw (the joint), each mirrored
            // about x1orign + 5.
            x1 = x1 - We2 - (W_n_AlongOneHalf - 1) * Wa2 - We2 ;

            double[] pt11 = { x1,y1+2,0,
                            x1,y1-2,0
            };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt11);

            plineOne.Mirror(
                         new double[] { x1orign + 5, y1, 0 },
                         new double[] { x1orign + 5, y1 + 10, 0 });


            double[] pt12 = { x1+We2, y1 + 2, 0,
                            x1+We2,y1 - 2,0
            };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt12);

            plineOne.Mirror(
                         new double[] { x1orign + 5, y1, 0 },
                         new double[] { x1orign + 5, y1 + 10, 0 });

            double[] pt13 = { x1 +We2+ (W_n_AlongOneHalf - 1)*Wa2, y1 + 2, 0,
                            x1+ We2 + (W_n_AlongOneHalf - 1) * Wa2,y1 - 2,0
            };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt13);

            plineOne.Mirror(
                         new double[] { x1orign + 5, y1, 0 },
                         new double[] { x1orign + 5, y1 + 10, 0 });


            double[] pt14 = { x1+We2+(W_n_AlongOneHalf-1)*Wa2+We2, y1 + 2, 0,
                            x1 + We2 + (W_n_AlongOneHalf - 1) * Wa2 + We2, y1 - 2,0
            };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt14);

            plineOne.Mirror(
                         new double[] { x1orign + 5, y1, 0 },
                         new double[] { x1orign + 5, y1 + 10, 0 });

            double[] pt15 = { x1,y1,0,
                            x1+We2+(W_n_AlongOneHalf-1)*Wa2+We2, y1,0
            };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt15);

            plineOne.Mirror(
                         new double[] { x1orign + 5, y1, 0 },
                         new double[] { x1orign + 5, y1 + 10, 0 });

            // The We2 labels are nudged 8 left of the gap midpoint and 17 below the line, then
            // mirrored to the right half.
            text = AcadDoc.ModelSpace
                .AddText(
                We2.ToString(),
                new double[] { x1+We2/2-8, y1-17, 0},
                17);

            text.Mirror(
                         new double[] { x1orign + 5, y1, 0 },
                         new double[] { x1orign + 5, y1 + 10, 0 });

            text = AcadDoc.ModelSpace
               .AddText(
               We2.ToString(),
               new double[] { x1 + We2+(W_n_AlongOneHalf - 1)*Wa2+We2 / 2 - 8, y1 - 17, 0 },
               17);

            text.Mirror(
                         new double[] { x1orign + 5, y1, 0 },
                         new double[] { x1orign + 5, y1 + 10, 0 });

            //web bolt

            for (int j = 1; j <= W_n_AlongOneHalf-1; j++)
            {
                // Tick at bolt column j + 1 and a Wa2 label between columns j and j + 1, nudged 3
                // left.
                double[] pt16 = { x1 + We2+j*Wa2, y1 + 2, 0,
                            x1 + We2 + j * Wa2, y1 - 2,0
                };

                plineOne = AcadDoc.ModelSpace
                    .AddPolyline(pt16);

                plineOne.Mirror(
                             new double[] { x1orign + 5, y1, 0 },
                             new double[] { x1orign + 5, y1 + 10, 0 });

                text = AcadDoc.ModelSpace
               .AddText(
               Wa2.ToString(),
               new double[] { x1 + We2 + (j-1) * Wa2 + Wa2 / 2 - 3, y1 - 17, 0 },
               17);

                text.Mirror(
                             new double[] { x1orign + 5, y1, 0 },
                             new double[] { x1orign + 5, y1 + 10, 0 });

            }

            //last part

            y1 = y1 - 40;

            // Left end tick of the overall web-plate chain. Mirroring about x1orign + 5 lands it
            // at x1 + 2·Lw + 10, the end of pt19.
            double[] pt18 = { x1,y1 + 2,0,
                            x1, y1 - 2,0
            };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt18);

            plineOne.Mirror(
                         new double[] { x1orign + 5, y1, 0 },
                         new double[] { x1orign + 5, y1 + 10, 0 });

            double[] pt19 = {x1, y1,0,
                            x1+2*(We2+(W_n_AlongOneHalf-1)*Wa2+We2)+10, y1,0
            };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt19);

            // Example: Lw = 150 gives 310, matching the web plate length in DrawPlateOnBeamAlong
            // and the P3 rectangle.
            double TotalLength1 = 2*(We2 + (W_n_AlongOneHalf - 1) * Wa2 + We2) + 10;

            text = AcadDoc.ModelSpace
                  .AddText(
                  TotalLength1.ToString(),
                  new double[] { x1orign+5-8 , y1 - 17, 0},
                  17);

        }



        /// <summary>
        /// Draws the outer flange plate P1 flat, with its holes. All plate views share one base
        /// height: the original y1 minus the section depth, the outer plate and bolt stack heights
        /// and a further 3 + 17 + 40 + 300. They step rightward in x.
        /// </summary>
        public static void
   DrawP1
   (double x1, double y1,
   ColumnToColumn.SCConIBolted SCCIBolted,
   int LayerIndex, AutoCAD.AcadDocument AcadDoc)

        {
            double b = SCCIBolted.b_two;
            double t = SCCIBolted.t_two;
            double h = SCCIBolted.h_two;
            double s = SCCIBolted.s_two;

            double b_one = SCCIBolted.b_one;
            double t_one = SCCIBolted.t_one;
            double h_one = SCCIBolted.h_one;
            double s_one = SCCIBolted.s_one;

            double b1 = SCCIBolted.b1;
            double t1 = SCCIBolted.t1;
            double s1 = SCCIBolted.s1;
            double h1 = SCCIBolted.h1;
            double t2 = SCCIBolted.t2;
            double b2 = SCCIBolted.b2;
            double Fe1 = SCCIBolted.Fe1;
            double Fe2 = SCCIBolted.Fe2;
            double Fa1 = SCCIBolted.Fa1;
            double Fa2 = SCCIBolted.Fa2;
            double We1 = SCCIBolted.We1;
            double We2 = SCCIBolted.We2;
            double Wa1 = SCCIBolted.Wa1;
            double Wa2 = SCCIBolted.Wa2;


            double FlangeDia = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[0];
            double FlangeHeadTk = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[1];
            double FlangeWd = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[2];
            double FlangeNutTk = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[3];
            double FlangeHeadWd = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[4];
            double FlangeLength = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[5];

            float F_n_AcrossOneHalf = (float)SCCIBolted.FBoltN_Accross;
            float F_n_AlongOneHalf = (float)SCCIBolted.FBoltN_Along;
            float W_n_AlongOneHalf = (float)SCCIBolted.WBoltN_Along;
            float W_n_AcrossOneHalf = (float)SCCIBolted.WBoltN_Accross;

            double dif_tw = t_one - t;

            double FlangeHoleDia = 0;
            // TryParse uses the current culture. If GetHoleDia's text does not parse,
            // FlangeHoleDia becomes 0 and the holes are drawn with zero radius.
            double.TryParse(Bolt.GetHoleDia(SCCIBolted.FlangeBoltDia), out FlangeHoleDia);

            AutoCAD.AcadPolyline plineOne;
            AutoCAD.AcadCircle circleTwo, circleThree;
            AutoCAD.AcadLayers layers = AcadDoc.Layers;
            AcadDoc.ActiveLayer = layers.Item(LayerIndex); ;

            y1 = y1 - t_one - h_one - t_one - t1 - FlangeNutTk - FlangeLength - 3-17-40-300;


            // Rectangle 2L + 10 long (the outer plate length in the elevation) and b1 wide, closed
            // by repeating the first point.
            double[] pt20 = { x1,y1,0,
                             x1+2*(Fe2+(F_n_AlongOneHalf-1)*Fa2+Fe2)+ 10,y1,0,
                             x1+2*(Fe2+(F_n_AlongOneHalf-1)*Fa2+Fe2)+ 10,y1-b1,0,
                             x1,y1-b1,0,
                             x1,y1,0
            };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt20);


            // Rows down the plate width (half the across count) and columns along it (the along
            // count) fill one quarter of the plate. The mirrors fill the rest.
            for (int i = 1; i <= F_n_AcrossOneHalf/2f; i++)
            {
                for (int j = 1; j <= F_n_AlongOneHalf; j++)
                {
                    // Hole centre: Fe2 + (j - 1)·Fa2 from the left end and Fe1 + (i - 1)·Fa1 from
                    // the top edge. Example: Fe2 = 40, Fa2 = 70 puts columns at 40, 110 and 180.
                    double[] pt7 = {
                        x1+Fe2+(j-1)*Fa2,y1-Fe1-(i-1)*Fa1,0
                    };
                    circleTwo = AcadDoc.ModelSpace
                        .AddCircle(pt7, FlangeHoleDia / 2.0);

                    // circleThree copies the hole across the plate's width centre y1 - b1/2 to the
                    // lower half.
                    circleThree = circleTwo
                        .Mirror(
                        new double[] { x1, y1-b1/2, 0 },
                        new double[] { x1 + 10, y1-b1/2, 0 }
                               );

                    // Mirrors about x1 + L + 5, the centre of the 2L + 10 plate. With L = 220,
                    // columns 40, 110 and 180 map to 410, 340 and 270.
                    circleThree
                       .Mirror(
                       new double[] { x1+Fe2 + (F_n_AlongOneHalf - 1) * Fa2 + Fe2 + 5, y1, 0 },
                       new double[] { x1+Fe2 + (F_n_AlongOneHalf - 1) * Fa2 + Fe2 + 5, y1+10, 0 }
                              );

                    circleTwo
                       .Mirror(
                       new double[] { x1+Fe2 + (F_n_AlongOneHalf - 1) * Fa2 + Fe2 + 5, y1, 0 },
                       new double[] { x1+Fe2 + (F_n_AlongOneHalf - 1) * Fa2 + Fe2 + 5, y1+10, 0 }
                              );

                }
            }


        }


        /// <summary>
        /// Dimensions P1: a horizontal chain 17 above it with the hole columns and edge distances,
        /// and a vertical chain 17 to its left with Fe1 and Fa1 and the "P1" caption.
        /// </summary>
        public static void
  DrawP1Dim
  (double x1, double y1,
  ColumnToColumn.SCConIBolted SCCIBolted,
  int LayerIndex, AutoCAD.AcadDocument AcadDoc)

        {
            double b = SCCIBolted.b_two;
            double t = SCCIBolted.t_two;
            double h = SCCIBolted.h_two;
            double s = SCCIBolted.s_two;

            double b_one = SCCIBolted.b_one;
            double t_one = SCCIBolted.t_one;
            double h_one = SCCIBolted.h_one;
            double s_one = SCCIBolted.s_one;

            double b1 = SCCIBolted.b1;
            double t1 = SCCIBolted.t1;
            double s1 = SCCIBolted.s1;
            double h1 = SCCIBolted.h1;
            double t2 = SCCIBolted.t2;
            double b2 = SCCIBolted.b2;
            double Fe1 = SCCIBolted.Fe1;
            double Fe2 = SCCIBolted.Fe2;
            double Fa1 = SCCIBolted.Fa1;
            double Fa2 = SCCIBolted.Fa2;
            double We1 = SCCIBolted.We1;
            double We2 = SCCIBolted.We2;
            double Wa1 = SCCIBolted.Wa1;
            double Wa2 = SCCIBolted.Wa2;


            double FlangeDia = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[0];
            double FlangeHeadTk = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[1];
            double FlangeWd = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[2];
            double FlangeNutTk = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[3];
            double FlangeHeadWd = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[4];
            double FlangeLength = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[5];

            float F_n_AcrossOneHalf = (float)SCCIBolted.FBoltN_Accross;
            float F_n_AlongOneHalf = (float)SCCIBolted.FBoltN_Along;
            float W_n_AlongOneHalf = (float)SCCIBolted.WBoltN_Along;
            float W_n_AcrossOneHalf = (float)SCCIBolted.WBoltN_Accross;

            double FlangeHoleDia = 0;
            double.TryParse(Bolt.GetHoleDia(SCCIBolted.FlangeBoltDia), out FlangeHoleDia);

            AutoCAD.AcadPolyline plineOne;
            AutoCAD.AcadText text;
            AutoCAD.AcadLayers layers = AcadDoc.Layers;
            AcadDoc.ActiveLayer = layers.Item(LayerIndex); ;

            double y1orign = y1;
            double x1orign = x1;

            // Same base as DrawP1 plus 17, so y1 is 17 above the plate's top edge.
            y1 = y1 - t_one - h_one - t_one - t1 - FlangeNutTk - FlangeLength - 3 - 17 - 40 - 300+17;


            double[] pt20 = { x1,y1-2,0,
                             x1,y1+2,0 };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt20);

            // Tick at x1 + L mirrored about x1 + L + 5 to x1 + L + 10: the two ends of the centre
            // gap.
            double[] pt21 = {x1 +(Fe2+(F_n_AlongOneHalf-1)*Fa2+Fe2),y1-2,0,
                                x1 + (Fe2+(F_n_AlongOneHalf-1)*Fa2+Fe2),y1+2,0};

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt21);

            plineOne.Mirror(
                        new double[] { x1orign+Fe2+(F_n_AlongOneHalf-1)*Fa2+Fe2+5, y1, 0 },
                        new double[] { x1orign + Fe2 + (F_n_AlongOneHalf - 1) * Fa2 + Fe2 + 5, y1+10, 0 });

            double[] pt22 = {x1+2*(Fe2+(F_n_AlongOneHalf-1)*Fa2+Fe2)+10,y1-2,0,
                              x1+2*(Fe2+(F_n_AlongOneHalf-1)*Fa2+Fe2)+10,y1+2,0 };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt22);

            double[] pt23 = {x1,y1,0,
                             x1+2*(Fe2+(F_n_AlongOneHalf-1)*Fa2+Fe2)+10,y1,0};

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt23);
            // Fe2 labels for the left end gap and for the gap before the centre. The mirror gives
            // the two on the right half.
            text = AcadDoc.ModelSpace
                .AddText(
                Fe2.ToString(),
                new double[] {x1+Fe2/2-8,y1+17,0},
                17);

            text.Mirror(
                        new double[] { x1orign + Fe2 + (F_n_AlongOneHalf - 1) * Fa2 + Fe2 + 5, y1, 0 },
                        new double[] { x1orign + Fe2 + (F_n_AlongOneHalf - 1) * Fa2 + Fe2 + 5, y1 + 10, 0 });

          text= AcadDoc.ModelSpace
                .AddText(
                Fe2.ToString(),
                new double[] { x1 +Fe2+(F_n_AlongOneHalf-1)*Fa2+Fe2/2-8, y1 + 17, 0 },
                17);

            text.Mirror(
                        new double[] { x1orign + Fe2 + (F_n_AlongOneHalf - 1) * Fa2 + Fe2 + 5, y1, 0 },
                        new double[] { x1orign + Fe2 + (F_n_AlongOneHalf - 1) * Fa2 + Fe2 + 5, y1 + 10, 0 });

            // Ticks at each hole column from x1 + Fe2, mirrored; the Fa2 label is drawn for every
            // column except the last.
            x1 = x1 + Fe2;
            for (int j = 1; j <= F_n_AlongOneHalf; j++)
            {
                double[] pt24 = {
                        x1+(j-1)*Fa2,y1-2,0,
                        x1+(j-1)*Fa2,y1+2,0
                    };
                plineOne = AcadDoc.ModelSpace
                    .AddPolyline(pt24);

                plineOne.Mirror(
                            new double[] { x1orign + Fe2 + (F_n_AlongOneHalf - 1) * Fa2 + Fe2 + 5, y1, 0 },
                            new double[] { x1orign + Fe2 + (F_n_AlongOneHalf - 1) * Fa2 + Fe2 + 5, y1 + 10, 0 });


                if (j <= F_n_AlongOneHalf-1)
                {
                    text = AcadDoc.ModelSpace
                     .AddText(
                     Fa2.ToString(),
                     new double[] { x1 + (j - 1) * Fa2 + Fa2 / 2-8, y1 + 17, 0 },
                     17);

                    text.Mirror(
                                new double[] { x1orign + Fe2 + (F_n_AlongOneHalf - 1) * Fa2 + Fe2 + 5, y1, 0 },
                                new double[] { x1orign + Fe2 + (F_n_AlongOneHalf - 1) * Fa2 + Fe2 + 5, y1 + 10, 0 });
                }

            }

            // Vertical chain 17 left of the plate, starting back at the plate's top edge.
            x1 = x1orign-17;
            y1 = y1 - 17;

            double[] pt25 = {x1-2,y1,0,
                               x1+2,y1,0  };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt25);

            // Mirroring about the width centre y1 - b1/2 puts the same tick at the bottom edge.
            plineOne.Mirror(new double[] { x1, y1 - b1 / 2, 0 },
                new double[] { x1 + 10, y1 - b1 / 2, 0 });

            double[] pt26 = {x1-2,y1-Fe1,0,
                            x1+2,y1-Fe1,0 };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt26);

            plineOne.Mirror(new double[] { x1, y1 - b1 / 2, 0 },
                new double[] { x1 + 10, y1 - b1 / 2, 0 });


            double[] pt27 = {x1,y1,0,
                             x1,y1-b1,0 };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt27);

            text = AcadDoc.ModelSpace
                .AddText(
                Fe1.ToString(),
                new double[] { x1 - 17 - 17, y1 - Fe1 / 2, 0 },
                17);

            text.Mirror(new double[] { x1, y1 - b1 / 2, 0 },
                new double[] { x1 + 10, y1 - b1 / 2, 0 });

            // Ticks and Fa1 labels between rows of the top half, mirrored to the bottom half. A
            // total across count of 4 gives one pass (bound 1) and 6 gives two.
            for (int i = 1; i <= F_n_AcrossOneHalf/2f-1; i++)
            {
                double[] pt28 = {x1-2,y1-Fe1-i*Fa1,0,
                            x1+2,y1-Fe1-i*Fa1,0 };

                plineOne = AcadDoc.ModelSpace
                    .AddPolyline(pt28);
                plineOne.Mirror(new double[] { x1, y1 - b1 / 2, 0 },
                new double[] { x1 + 10, y1 - b1 / 2, 0 });

                text = AcadDoc.ModelSpace
                    .AddText(
                    Math.Round(Fa1).ToString(),
                    new double[] { x1 - 17 -17, y1 - Fe1 - (i-1) * Fa1-Fa1/2, 0 },
                17);

                text.Mirror(new double[] { x1, y1 - b1 / 2, 0 },
                new double[] { x1 + 10, y1 - b1 / 2, 0 });

            }

            y1 = y1 - b1;

            // Caption below the vertical chain, 34 under the plate's bottom edge.
            text = AcadDoc.ModelSpace
                .AddText(
                 "P1",
                new double[] { x1- 17 - 17, y1 - 34, 0 },
                17);
        }




         /// <summary>
         /// Draws the inner flange plate P2 flat, 150 right of P1: a rectangle 2L + 10 long and b2
         /// wide with its holes.
         /// </summary>
         public static void
  DrawP2
  (double x1, double y1,
  ColumnToColumn.SCConIBolted SCCIBolted,
  int LayerIndex, AutoCAD.AcadDocument AcadDoc)

        {
            double b = SCCIBolted.b_two;
            double t = SCCIBolted.t_two;
            double h = SCCIBolted.h_two;
            double s = SCCIBolted.s_two;

            double b_one = SCCIBolted.b_one;
            double t_one = SCCIBolted.t_one;
            double h_one = SCCIBolted.h_one;
            double s_one = SCCIBolted.s_one;

            double b1 = SCCIBolted.b1;
            double t1 = SCCIBolted.t1;
            double s1 = SCCIBolted.s1;
            double h1 = SCCIBolted.h1;
            double t2 = SCCIBolted.t2;
            double b2 = SCCIBolted.b2;
            double Fe1 = SCCIBolted.Fe1;
            double Fe2 = SCCIBolted.Fe2;
            double Fa1 = SCCIBolted.Fa1;
            double Fa2 = SCCIBolted.Fa2;
            double We1 = SCCIBolted.We1;
            double We2 = SCCIBolted.We2;
            double Wa1 = SCCIBolted.Wa1;
            double Wa2 = SCCIBolted.Wa2;


            double FlangeDia = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[0];
            double FlangeHeadTk = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[1];
            double FlangeWd = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[2];
            double FlangeNutTk = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[3];
            double FlangeHeadWd = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[4];
            double FlangeLength = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[5];

            float F_n_AcrossOneHalf = (float)SCCIBolted.FBoltN_Accross;
            float F_n_AlongOneHalf = (float)SCCIBolted.FBoltN_Along;
            float W_n_AlongOneHalf = (float)SCCIBolted.WBoltN_Along;
            float W_n_AcrossOneHalf = (float)SCCIBolted.WBoltN_Accross;

            double FlangeHoleDia = 0;
            double.TryParse(Bolt.GetHoleDia(SCCIBolted.FlangeBoltDia), out FlangeHoleDia);

            AutoCAD.AcadPolyline plineOne;
            AutoCAD.AcadCircle circleOne;
            AutoCAD.AcadLayers layers = AcadDoc.Layers;
            AcadDoc.ActiveLayer = layers.Item(LayerIndex); ;

            y1 = y1 - t_one - h_one - t_one - t1 - FlangeNutTk - FlangeLength - 3 - 17 - 40 - 300;
            // The offset is P1's length 2L + 10 plus a 150 gap. DrawP2Dim uses the same offset.
            x1 = x1 + (Fe2 + (F_n_AlongOneHalf - 1) * Fa2 + Fe2) * 2 + 10 + 150;

            double[] pt29 = {x1,y1,0,
                             x1+(Fe2+(F_n_AlongOneHalf-1)*Fa2+Fe2)*2+10,y1,0,
                             x1+(Fe2+(F_n_AlongOneHalf-1)*Fa2+Fe2)*2+10,y1-b2,0,
                             x1,y1-b2,0,
                             x1,y1,0
            };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt29);

            // The edge distance Fe1 is measured from the outer plate's edge, but this plate starts
            // at the flange tip. Subtracting the overhang (b1 - b_one)/2 gives the distance from
            // this plate's edge. Example: Fe1 = 40, b1 = 240, b_one = 200 gives 20.
            Fe1 = Fe1 - (b1 - b_one) / 2f;
            // Holes are mirrored only about the length centre x1 + L + 5, so only the rows from
            // the loop (half the across count) appear across the width.
            for (int i = 1; i <= F_n_AcrossOneHalf/2f; i++)
            {
                for (int j = 1; j <= F_n_AlongOneHalf; j++)
                {
                    double[] pt30 = {
                        x1+Fe2+(j-1)*Fa2,y1-Fe1-(i-1)*Fa1,0};
                    circleOne = AcadDoc.ModelSpace
                        .AddCircle(pt30, FlangeHoleDia / 2f);

                    circleOne.Mirror(new double[] 
                    {x1+Fe2+(F_n_AlongOneHalf-1)*Fa2+Fe2+5,y1 ,0 },
                    new double[] 
                    { x1+Fe2+(F_n_AlongOneHalf-1)*Fa2+Fe2+5, y1 + 10, 0 });
                }

            }
        }




        /// <summary>
        /// Dimensions P2, laid out like DrawP1Dim but placed at P2's offset and measured over the
        /// width b2.
        /// </summary>
        public static void
  DrawP2Dim
  (double x1, double y1,
  ColumnToColumn.SCConIBolted SCCIBolted,
  int LayerIndex, AutoCAD.AcadDocument AcadDoc)

        {
            double b = SCCIBolted.b_two;
            double t = SCCIBolted.t_two;
            double h = SCCIBolted.h_two;
            double s = SCCIBolted.s_two;

            double b_one = SCCIBolted.b_one;
            double t_one = SCCIBolted.t_one;
            double h_one = SCCIBolted.h_one;
            double s_one = SCCIBolted.s_one;

            double b1 = SCCIBolted.b1;
            double t1 = SCCIBolted.t1;
            double s1 = SCCIBolted.s1;
            double h1 = SCCIBolted.h1;
            double t2 = SCCIBolted.t2;
            double b2 = SCCIBolted.b2;
            double Fe1 = SCCIBolted.Fe1;
            double Fe2 = SCCIBolted.Fe2;
            double Fa1 = SCCIBolted.Fa1;
            double Fa2 = SCCIBolted.Fa2;
            double We1 = SCCIBolted.We1;
            double We2 = SCCIBolted.We2;
            double Wa1 = SCCIBolted.Wa1;
            double Wa2 = SCCIBolted.Wa2;


            double FlangeDia = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[0];
            double FlangeHeadTk = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[1];
            double FlangeWd = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[2];
            double FlangeNutTk = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[3];
            double FlangeHeadWd = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[4];
            double FlangeLength = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[5];

            float F_n_AcrossOneHalf = (float)SCCIBolted.FBoltN_Accross;
            float F_n_AlongOneHalf = (float)SCCIBolted.FBoltN_Along;
            float W_n_AlongOneHalf = (float)SCCIBolted.WBoltN_Along;
            float W_n_AcrossOneHalf = (float)SCCIBolted.WBoltN_Accross;

            double FlangeHoleDia = 0;
            double.TryParse(Bolt.GetHoleDia(SCCIBolted.FlangeBoltDia), out FlangeHoleDia);

            AutoCAD.AcadPolyline plineOne;
            AutoCAD.AcadText text;
            AutoCAD.AcadLayers layers = AcadDoc.Layers;
            AcadDoc.ActiveLayer = layers.Item(LayerIndex); ;

            y1 = y1 - t_one - h_one - t_one - t1 - FlangeNutTk - FlangeLength - 3 - 17 - 40 - 300 + 17;
            x1 = x1 + (Fe2 + (F_n_AlongOneHalf - 1) * Fa2 + Fe2) * 2 + 10 + 150;
            double y1orign = y1;
            double x1orign = x1;

            double[] pt29 = { x1, y1-2, 0,
                             x1, y1+2, 0 };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt29);

            double[] pt30 = {x1+(Fe2+(F_n_AlongOneHalf-1)*Fa2+Fe2),y1-2,0,
                                x1+(Fe2+(F_n_AlongOneHalf-1)*Fa2+Fe2),y1+2,0};

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt30);

            plineOne.Mirror(
                        new double[] { x1orign + Fe2 + (F_n_AlongOneHalf - 1) * Fa2 + Fe2 + 5, y1, 0 },
                        new double[] { x1orign + Fe2 + (F_n_AlongOneHalf - 1) * Fa2 + Fe2 + 5, y1 + 10, 0 });

            double[] pt31 = {x1+2*(Fe2+(F_n_AlongOneHalf-1)*Fa2+Fe2)+10,y1-2,0,
                              x1+2*(Fe2+(F_n_AlongOneHalf-1)*Fa2+Fe2)+10,y1+2,0 };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt31);

            double[] pt32 = {x1,y1,0,
                             x1+2*(Fe2+(F_n_AlongOneHalf-1)*Fa2+Fe2)+10,y1,0};

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt32);

            text = AcadDoc.ModelSpace
                .AddText(
                Fe2.ToString(),
                new double[] { x1 + Fe2 / 2 - 8, y1 + 17, 0 },
                17);

            text.Mirror(
                        new double[] { x1orign + Fe2 + (F_n_AlongOneHalf - 1) * Fa2 + Fe2 + 5, y1, 0 },
                        new double[] { x1orign + Fe2 + (F_n_AlongOneHalf - 1) * Fa2 + Fe2 + 5, y1 + 10, 0 });

            text = AcadDoc.ModelSpace
                .AddText(
                Fe2.ToString(),
                new double[] { x1 + Fe2 + (F_n_AlongOneHalf - 1) * Fa2 + Fe2 / 2 - 8, y1 + 17, 0 },
                17);

            text.Mirror(
                        new double[] { x1orign + Fe2 + (F_n_AlongOneHalf - 1) * Fa2 + Fe2 + 5, y1, 0 },
                        new double[] { x1orign + Fe2 + (F_n_AlongOneHalf - 1) * Fa2 + Fe2 + 5, y1 + 10, 0 });

            x1 = x1 + Fe2;
            for (int j = 1; j <= F_n_AlongOneHalf; j++)
            {
                double[] pt33 = {
                        x1+(j-1)*Fa2,y1-2,0,
                        x1+(j-1)*Fa2,y1+2,0
                    };
                plineOne = AcadDoc.ModelSpace
                    .AddPolyline(pt33);

                plineOne.Mirror(
                            new double[] { x1orign + Fe2 + (F_n_AlongOneHalf - 1) * Fa2 + Fe2 + 5, y1, 0 },
                            new double[] { x1orign + Fe2 + (F_n_AlongOneHalf - 1) * Fa2 + Fe2 + 5, y1 + 10, 0 });


                if (j <= F_n_AlongOneHalf - 1)
                {
                    text = AcadDoc.ModelSpace
                     .AddText(
                     Fa2.ToString(),
                     new double[] { x1 + (j - 1) * Fa2 + Fa2 / 2 - 8, y1 + 17, 0 },
                     17);

                    text.Mirror(
                                new double[] { x1orign + Fe2 + (F_n_AlongOneHalf - 1) * Fa2 + Fe2 + 5, y1, 0 },
                                new double[] { x1orign + Fe2 + (F_n_AlongOneHalf - 1) * Fa2 + Fe2 + 5, y1 + 10, 0 });
                }

            }







            x1 = x1orign - 17;
            y1 = y1 - 17;

            // Same edge-distance shift as in DrawP2, so the labelled Fe1 matches the drawn first
            // row.
            Fe1 = Fe1 - (b1 - b_one) / 2f;

            double[] pt34 = {x1-2,y1,0,
                               x1+2,y1,0  };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt34);

            // Only the two end ticks and the Fe1 label are mirrored about y1 - b2/2; the row ticks
            // and Fa1 labels in the loop below are not mirrored.
            plineOne.Mirror(new double[] { x1, y1 - b2 / 2, 0 },
                new double[] { x1 + 10, y1 - b2 / 2, 0 });

            double[] pt35 = {x1-2,y1-Fe1,0,
                            x1+2,y1-Fe1,0 };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt35);

            plineOne.Mirror(new double[] { x1, y1 - b2 / 2, 0 },
                new double[] { x1 + 10, y1 - b2 / 2, 0 });


            double[] pt36 = {x1,y1,0,
                             x1,y1-b2,0 };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt36);

            text = AcadDoc.ModelSpace
                .AddText(
                Fe1.ToString(),
                new double[] { x1 - 17 - 17, y1 - Fe1 / 2, 0 },
                17);

            text.Mirror(new double[] { x1, y1 - b2 / 2, 0 },
                new double[] { x1 + 10, y1 - b2 / 2, 0 });

            for (int i = 1; i <= F_n_AcrossOneHalf / 2f - 1; i++)
            {
                double[] pt37 = {x1-2,y1-Fe1-i*Fa1,0,
                            x1+2,y1-Fe1-i*Fa1,0 };

                plineOne = AcadDoc.ModelSpace
                    .AddPolyline(pt37);
            

                text = AcadDoc.ModelSpace
                    .AddText(
                    Math.Round(Fa1).ToString(),
                    new double[] { x1 - 17 - 17, y1 - Fe1 - (i - 1) * Fa1 - Fa1 / 2, 0 },
                17);

            
            }

            // The caption goes below the plate: 17 back down to its top edge, then b2 and 34 more.
            y1 = y1 - 17 - b2;

            text = AcadDoc.ModelSpace
                .AddText(
                 "P2",
                new double[] { x1 - 17 - 17, y1 - 34, 0 },
                17);

        }




        /// <summary>
        /// Draws the web plate P3 flat, two plate slots right of P1: a rectangle 2·Lw + 10 long and
        /// as tall as the hole pattern, with every web hole.
        /// </summary>
        public static void
  DrawP3
  (double x1, double y1,
  ColumnToColumn.SCConIBolted SCCIBolted,
  int LayerIndex, AutoCAD.AcadDocument AcadDoc)

        {
            double b = SCCIBolted.b_two;
            double t = SCCIBolted.t_two;
            double h = SCCIBolted.h_two;
            double s = SCCIBolted.s_two;

            double b_one = SCCIBolted.b_one;
            double t_one = SCCIBolted.t_one;
            double h_one = SCCIBolted.h_one;
            double s_one = SCCIBolted.s_one;

            double b1 = SCCIBolted.b1;
            double t1 = SCCIBolted.t1;
            double s1 = SCCIBolted.s1;
            double h1 = SCCIBolted.h1;
            double t2 = SCCIBolted.t2;
            double b2 = SCCIBolted.b2;
            double Fe1 = SCCIBolted.Fe1;
            double Fe2 = SCCIBolted.Fe2;
            double Fa1 = SCCIBolted.Fa1;
            double Fa2 = SCCIBolted.Fa2;
            double We1 = SCCIBolted.We1;
            double We2 = SCCIBolted.We2;
            double Wa1 = SCCIBolted.Wa1;
            double Wa2 = SCCIBolted.Wa2;


            double FlangeDia = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[0];
            double FlangeHeadTk = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[1];
            double FlangeWd = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[2];
            double FlangeNutTk = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[3];
            double FlangeHeadWd = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[4];
            double FlangeLength = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[5];

            float F_n_AcrossOneHalf = (float)SCCIBolted.FBoltN_Accross;
            float F_n_AlongOneHalf = (float)SCCIBolted.FBoltN_Along;
            float W_n_AlongOneHalf = (float)SCCIBolted.WBoltN_Along;
            float W_n_AcrossOneHalf = (float)SCCIBolted.WBoltN_Accross;

            double WebHoleDia = 0;
            double.TryParse(Bolt.GetHoleDia(SCCIBolted.WebBoltDia), out WebHoleDia);

            AutoCAD.AcadPolyline plineOne;
            AutoCAD.AcadCircle circleOne;
            AutoCAD.AcadLayers layers = AcadDoc.Layers;
            AcadDoc.ActiveLayer = layers.Item(LayerIndex); ;

            y1 = y1 - t_one - h_one - t_one - t1 - FlangeNutTk
               - FlangeLength - 3 - 17 - 40 - 300;

            // Two slots of P1's length plus gap: 2·(2L + 10 + 150). With L = 220 that is 1200.
            x1 = x1 + ((Fe2+(F_n_AlongOneHalf-1)*Fa2+Fe2)*2+10+150)*2;
            double y1orign = y1; 
            double x1orign= x1;


            // Height is 2·We1 + (rows - 1)·Wa1. Example: We1 = 40, Wa1 = 60, 3 rows gives 200.
            double[] pt29 = { x1,y1,0,
                             x1+(We2+(W_n_AlongOneHalf-1)*Wa2+We2)*2+10,y1,0,
                             x1+(We2+(W_n_AlongOneHalf-1)*Wa2+We2)*2+10,y1-We1-(W_n_AcrossOneHalf-1)*Wa1-We1,0,
                             x1,y1-We1-(W_n_AcrossOneHalf-1)*Wa1-We1,0,
                             x1,y1,0
            };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt29);


            // All rows and the left-half columns; each hole is mirrored about x1 + Lw + 5 to the
            // other half of the plate.
            for (int i = 1; i <= W_n_AcrossOneHalf;  i++)
            {
                for (int j = 1; j <=W_n_AlongOneHalf; j++)
                {
                    double[] pt30 = {
                        x1+We2+(j-1)*Wa2,y1-We1-(i-1)*Wa1 ,0
                    };
                    circleOne = AcadDoc.ModelSpace
                        .AddCircle(pt30, WebHoleDia / 2f);

                    circleOne.Mirror(new double[] { 
                        x1 + We2 + (W_n_AlongOneHalf - 1) * Wa2 + We2 + 5,
                        y1, 0 },
                    new double[] {
                        x1 + We2 + (W_n_AlongOneHalf - 1) * Wa2 + We2 + 5,
                        y1 + 10, 0 });

                }

            }


        }




        /// <summary>
        /// Dimensions P3: horizontal hole and edge chain, an overall length chain 40 above it, a
        /// vertical row chain 17 to the left and an h1 chain 40 further left.
        /// </summary>
        public static void
  DrawP3Dim
  (double x1, double y1,
  ColumnToColumn.SCConIBolted SCCIBolted,
  int LayerIndex, AutoCAD.AcadDocument AcadDoc)

        {
            double b = SCCIBolted.b_two;
            double t = SCCIBolted.t_two;
            double h = SCCIBolted.h_two;
            double s = SCCIBolted.s_two;

            double b_one = SCCIBolted.b_one;
            double t_one = SCCIBolted.t_one;
            double h_one = SCCIBolted.h_one;
            double s_one = SCCIBolted.s_one;

            double b1 = SCCIBolted.b1;
            double t1 = SCCIBolted.t1;
            double s1 = SCCIBolted.s1;
            double h1 = SCCIBolted.h1;
            double t2 = SCCIBolted.t2;
            double b2 = SCCIBolted.b2;
            double Fe1 = SCCIBolted.Fe1;
            double Fe2 = SCCIBolted.Fe2;
            double Fa1 = SCCIBolted.Fa1;
            double Fa2 = SCCIBolted.Fa2;
            double We1 = SCCIBolted.We1;
            double We2 = SCCIBolted.We2;
            double Wa1 = SCCIBolted.Wa1;
            double Wa2 = SCCIBolted.Wa2;


            double FlangeDia = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[0];
            double FlangeHeadTk = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[1];
            double FlangeWd = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[2];
            double FlangeNutTk = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[3];
            double FlangeHeadWd = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[4];
            double FlangeLength = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[5];

            float F_n_AcrossOneHalf = (float)SCCIBolted.FBoltN_Accross;
            float F_n_AlongOneHalf = (float)SCCIBolted.FBoltN_Along;
            float W_n_AlongOneHalf = (float)SCCIBolted.WBoltN_Along;
            float W_n_AcrossOneHalf = (float)SCCIBolted.WBoltN_Accross;

            double WebHoleDia = 0;
            double.TryParse(Bolt.GetHoleDia(SCCIBolted.WebBoltDia), out WebHoleDia);

            AutoCAD.AcadPolyline plineOne;
            AutoCAD.AcadText text;
            AutoCAD.AcadLayers layers = AcadDoc.Layers;
            AcadDoc.ActiveLayer = layers.Item(LayerIndex); 

            y1 = y1 - t_one - h_one - t_one - t1 - FlangeNutTk
               - FlangeLength - 3 - 17 - 40 - 300+17;

            x1 = x1 + ((Fe2 + (F_n_AlongOneHalf - 1) * Fa2 + Fe2) * 2 + 10 + 150) * 2;
            double y1orign = y1;
            double x1orign = x1;

            double[] pt29 = { x1,y1+2,0,
                             x1,y1-2,0 };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt29);

            // Tick at the plate's left end mirrored about x1 + Lw + 5 to the right end.
            plineOne.Mirror(new double[] { x1+We2+(W_n_AlongOneHalf-1)*Wa2+We2+5, y1, 0 },
                    new double[] { x1+We2+(W_n_AlongOneHalf-1)*Wa2+We2+5, y1 + 10, 0 });

            double[] pt30 = { x1+We2+(W_n_AlongOneHalf-1)*Wa2+We2,y1+2,0,
                            x1+We2+(W_n_AlongOneHalf-1)*Wa2+We2,y1-2,0 };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt30);

            plineOne.Mirror(new double[] { x1 + We2 + (W_n_AlongOneHalf - 1) * Wa2 + We2 + 5, y1, 0 },
                    new double[] { x1 + We2 + (W_n_AlongOneHalf - 1) * Wa2 + We2 + 5, y1 + 10, 0 });

            // This line spans the full 2(Lw + 5), so its mirror about its own centre coincides
            // with it.
            double[] pt31 = {x1,y1,0,
                             x1+2*(We2+(W_n_AlongOneHalf-1)*Wa2+We2+5), y1,0 };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt31);

            plineOne.Mirror(new double[] { x1 + We2 + (W_n_AlongOneHalf - 1) * Wa2 + We2 + 5, y1, 0 },
                    new double[] { x1 + We2 + (W_n_AlongOneHalf - 1) * Wa2 + We2 + 5, y1 + 10, 0 });

            for (int i = 1; i <= W_n_AlongOneHalf; i++)
            {
                double[] pt312 = { x1+We2+(i-1)*Wa2,y1-2,0,
                                   x1+We2+(i-1)*Wa2,y1+2,0 };

                plineOne = AcadDoc.ModelSpace
                    .AddPolyline(pt312);

                plineOne.Mirror(new double[] { x1 + We2 + (W_n_AlongOneHalf - 1) * Wa2 + We2 + 5, y1, 0 },
                        new double[] { x1 + We2 + (W_n_AlongOneHalf - 1) * Wa2 + We2 + 5, y1 + 10, 0 });
            }

            text = AcadDoc.ModelSpace
                .AddText(
                We2.ToString(),
                new double[] { x1 + We2 / 2, y1 + 10, 0 },
                17);

            text.Mirror(new double[] { x1 + We2 + (W_n_AlongOneHalf - 1) * Wa2 + We2 + 5, y1, 0 },
                    new double[] { x1 + We2 + (W_n_AlongOneHalf - 1) * Wa2 + We2 + 5, y1 + 10, 0 });

            text = AcadDoc.ModelSpace
                .AddText(
                We2.ToString(),
                new double[] { x1 + We2 + (W_n_AlongOneHalf - 1) * Wa2 + We2 / 2, y1 + 10, 0 },
                17);

            text.Mirror(new double[] { x1 + We2 + (W_n_AlongOneHalf - 1) * Wa2 + We2 + 5, y1, 0 },
                    new double[] { x1 + We2 + (W_n_AlongOneHalf - 1) * Wa2 + We2 + 5, y1 + 10, 0 });

          

            for (int i = 1; i <= W_n_AlongOneHalf - 1; i++)
            {
                text = AcadDoc.ModelSpace
                    .AddText(
                    Wa2.ToString(),
                    new double[] { x1 +We2+(i-1)*Wa2 + Wa2 / 2, y1 + 10, 0 },
                    17);

                text.Mirror(new double[] { x1 + We2 + (W_n_AlongOneHalf - 1) * Wa2 + We2 + 5, y1, 0 },
                        new double[] { x1 + We2 + (W_n_AlongOneHalf - 1) * Wa2 + We2 + 5, y1 + 10, 0 });
                
            }


            // End ticks of the overall chain, 40 above the hole chain; the mirror carries the tick
            // to the right end x1 + 2·Lw + 10.
            double[] pt32 = { x1,y1+40-2,0,
                            x1, y1+40+2,0 };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt32);

            plineOne.Mirror(new double[] { x1 + We2 + (W_n_AlongOneHalf - 1) * Wa2 + We2 + 5, y1, 0 },
                    new double[] { x1 + We2 + (W_n_AlongOneHalf - 1) * Wa2 + We2 + 5, y1 + 10, 0 });

            double[] pt33 = { x1,y1+40-2,0,
                                x1,y1+40+2,0};

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt33);

            plineOne.Mirror(new double[] { x1 + We2 + (W_n_AlongOneHalf - 1) * Wa2 + We2 + 5, y1, 0 },
                    new double[] { x1 + We2 + (W_n_AlongOneHalf - 1) * Wa2 + We2 + 5, y1 + 10, 0 });
     


            // Example: Lw = 150 gives 310, equal to the rectangle length in DrawP3. The label is
            // placed at the centre x1 + Lw + 5.
            double TotalLength1 = 2 * (We2 + (W_n_AlongOneHalf - 1) * Wa2 + We2 + 5);

            text = AcadDoc.ModelSpace
                .AddText(
                TotalLength1.ToString(),
                new double[] { x1 + We2 + (W_n_AlongOneHalf - 1) * Wa2 + We2 + 5,y1+40+10, 0},
                17);

            double[] pt34 = { x1,y1+40,0,
                            x1+2*(We2+(W_n_AlongOneHalf-1)*Wa2+We2+5),y1+40,0
                        };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt34);


            // Vertical chain origin: 17 left of and 17 below the chain base, which puts it level
            // with the plate's top edge.
            x1 = x1 - 17;
            y1 = y1 - 17;

            double[] pt35 = {x1-2,y1,0,
                               x1+2,y1,0  };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt35);

          

            double[] pt36 = {x1-2,y1-We1-(W_n_AcrossOneHalf-1)*Wa1-We1,0,
                            x1+2,y1-We1-(W_n_AcrossOneHalf-1)*Wa1-We1,0 };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt36);


            double[] pt37 = {x1,y1,0,
                             x1,y1-We1-(W_n_AcrossOneHalf-1)*Wa1-We1,0 };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt37);

            for (int i = 1; i <= W_n_AcrossOneHalf; i++)
            {
                double[] pt38 = {x1-2,y1-We1-(i-1)*Wa1,0,
                            x1+2,y1-We1-(i-1)*Wa1,0  };

                plineOne = AcadDoc.ModelSpace
                    .AddPolyline(pt38);


            }

             text = AcadDoc.ModelSpace
                .AddText(
                 We1.ToString(),
                 new double[] { x1 - 10, y1  -We1/2, 0},
                17);

            text.Rotate(
                new double[] { x1 - 10, y1 -We1/2, 0 },
                Math.PI / 2);

            text = AcadDoc.ModelSpace
               .AddText(
                We1.ToString(),
                new double[] { x1 - 10, y1-We1/2-(W_n_AcrossOneHalf-1)*Wa1-We1/2-17, 0 },
               17);

            text.Rotate(
               new double[] { x1 - 10, y1 - We1 / 2 - (W_n_AcrossOneHalf-1)*Wa1-We1 / 2-17, 0},
               Math.PI / 2);

            // Rounded Wa1 labels between rows, each shifted down by We1/2 + 17 from its row tick.
            for (int i = 1; i <= W_n_AcrossOneHalf-1; i++)
            {
                text = AcadDoc.ModelSpace
                   .AddText(
                    Math.Round(Wa1).ToString(),
                    new double[] { x1 - 10, y1 - We1 - (i-1) * Wa1-We1/2-17, 0},
                   17);

                text.Rotate(
                   new double[] { x1 - 10,
                       y1 - We1 - (i-1) * Wa1-We1/2-17, 0},
                   Math.PI / 2);

            }


            // Outer vertical chain 40 further left spans the same hole pattern height; its label
            // shows h1.
            x1 = x1 - 40; 
            double[] pt39 = { x1 - 2,y1, 0,
                              x1 + 2, y1, 0 };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt39);

            double[] pt40 = {x1-2,y1-We1-(W_n_AcrossOneHalf-1)*Wa1-We1,0,
                            x1+2,y1-We1-(W_n_AcrossOneHalf-1)*Wa1-We1,0 };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt40);


            double[] pt41 = {x1,y1,0,
                             x1,y1-We1-(W_n_AcrossOneHalf-1)*Wa1-We1,0 };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt41);

            text = AcadDoc.ModelSpace
               .AddText(
                h1.ToString(),
                new double[] { x1 - 10, y1 - h1 / 2, 0 },
               17);

            text.Rotate(
              new double[] { x1 - 10,
                       y1 - h1 / 2, 0},
              Math.PI / 2);


            // Caption uses height 25, unlike the 17 used for the other plate captions.
            text = AcadDoc.ModelSpace
                .AddText(
                 "P3",
                new double[] { x1 + 40+17,
                y1 -h1 - 34, 0 },
                25);
        }





        /// <summary>
        /// Draws the flange filler plate flat: a rectangle L + 10 long and b1 wide with one side's
        /// flange holes mirrored across the width.
        /// </summary>
        public static void
   DrawFlangeFiller
   (double x1, double y1,
   ColumnToColumn.SCConIBolted SCCIBolted,
   int LayerIndex, AutoCAD.AcadDocument AcadDoc)

        {
            double b = SCCIBolted.b_two;
            double t = SCCIBolted.t_two;
            double h = SCCIBolted.h_two;
            double s = SCCIBolted.s_two;

            double b_one = SCCIBolted.b_one;
            double t_one = SCCIBolted.t_one;
            double h_one = SCCIBolted.h_one;
            double s_one = SCCIBolted.s_one;

            double b1 = SCCIBolted.b1;
            double t1 = SCCIBolted.t1;
            double s1 = SCCIBolted.s1;
            double h1 = SCCIBolted.h1;
            double t2 = SCCIBolted.t2;
            double b2 = SCCIBolted.b2;
            double Fe1 = SCCIBolted.Fe1;
            double Fe2 = SCCIBolted.Fe2;
            double Fa1 = SCCIBolted.Fa1;
            double Fa2 = SCCIBolted.Fa2;
            double We1 = SCCIBolted.We1;
            double We2 = SCCIBolted.We2;
            double Wa1 = SCCIBolted.Wa1;
            double Wa2 = SCCIBolted.Wa2;


            double FlangeDia = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[0];
            double FlangeHeadTk = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[1];
            double FlangeWd = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[2];
            double FlangeNutTk = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[3];
            double FlangeHeadWd = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[4];
            double FlangeLength = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[5];

            float F_n_AcrossOneHalf = (float)SCCIBolted.FBoltN_Accross;
            float F_n_AlongOneHalf = (float)SCCIBolted.FBoltN_Along;
            float W_n_AlongOneHalf = (float)SCCIBolted.WBoltN_Along;
            float W_n_AcrossOneHalf = (float)SCCIBolted.WBoltN_Accross;

            double dif_tw = t_one - t;

            double FlangeHoleDia = 0;
            double.TryParse(Bolt.GetHoleDia(SCCIBolted.FlangeBoltDia), out FlangeHoleDia);

            AutoCAD.AcadPolyline plineOne;
            AutoCAD.AcadCircle circleTwo;
            AutoCAD.AcadLayers layers = AcadDoc.Layers;
            AcadDoc.ActiveLayer = layers.Item(LayerIndex); ;

            y1 = y1 - t_one - h_one - t_one - t1 - FlangeNutTk 
                - FlangeLength - 3 - 17 - 40 - 300;
            // Offset past P1, P2 (2·(2L + 160)) and two web-plate slots (2·(Lw + 160)). Example: L
            // = 220, Lw = 150 gives 1200 + 620 = 1820.
            x1 = x1 + ((Fe2 + (F_n_AlongOneHalf - 1) * Fa2 + Fe2) * 2+10+150)*2 
                + (We2 + (W_n_AlongOneHalf - 1) * Wa2 + We2+10+150)*2;


            double x1orign = x1;
            double y1orign = y1;

            double[] pt20 = { x1,y1,0,
                             x1+Fe2+(F_n_AlongOneHalf-1)*Fa2+Fe2+10,y1,0,
                             x1+Fe2+(F_n_AlongOneHalf-1)*Fa2+Fe2+10,y1-b1,0,
                             x1,y1-b1,0,
                             x1,y1,0
            };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt20);


            // Rows and columns as in DrawP1, but the only mirror is across the width centre y1 -
            // b1/2, so just one end's holes appear.
            for (int i = 1; i <= F_n_AcrossOneHalf / 2f; i++)
            {
                for (int j = 1; j <= F_n_AlongOneHalf; j++)
                {
                    double[] pt7 = {
                        x1+Fe2+(j-1)*Fa2,y1-Fe1-(i-1)*Fa1,0
                    };
                    circleTwo = AcadDoc.ModelSpace
                        .AddCircle(pt7, FlangeHoleDia / 2.0);

                    circleTwo
                        .Mirror(
                        new double[] { x1, y1 - b1 / 2, 0 },
                        new double[] { x1 + 10, y1 - b1 / 2, 0 }
                               );
                }
            }
        }



        /// <summary>
        /// Dimensions the flange filler plate with a horizontal hole chain and a vertical Fe1/Fa1
        /// chain. The caption gives the filler thickness.
        /// </summary>
        public static void
   DrawFlangeFillerDim
   (double x1, double y1,
   ColumnToColumn.SCConIBolted SCCIBolted,
   int LayerIndex, AutoCAD.AcadDocument AcadDoc)

        {
            double b = SCCIBolted.b_two;
            double t = SCCIBolted.t_two;
            double h = SCCIBolted.h_two;
            double s = SCCIBolted.s_two;

            double b_one = SCCIBolted.b_one;
            double t_one = SCCIBolted.t_one;
            double h_one = SCCIBolted.h_one;
            double s_one = SCCIBolted.s_one;

            double b1 = SCCIBolted.b1;
            double t1 = SCCIBolted.t1;
            double s1 = SCCIBolted.s1;
            double h1 = SCCIBolted.h1;
            double t2 = SCCIBolted.t2;
            double b2 = SCCIBolted.b2;
            double Fe1 = SCCIBolted.Fe1;
            double Fe2 = SCCIBolted.Fe2;
            double Fa1 = SCCIBolted.Fa1;
            double Fa2 = SCCIBolted.Fa2;
            double We1 = SCCIBolted.We1;
            double We2 = SCCIBolted.We2;
            double Wa1 = SCCIBolted.Wa1;
            double Wa2 = SCCIBolted.Wa2;


            double FlangeDia = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[0];
            double FlangeHeadTk = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[1];
            double FlangeWd = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[2];
            double FlangeNutTk = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[3];
            double FlangeHeadWd = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[4];
            double FlangeLength = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[5];

            float F_n_AcrossOneHalf = (float)SCCIBolted.FBoltN_Accross;
            float F_n_AlongOneHalf = (float)SCCIBolted.FBoltN_Along;
            float W_n_AlongOneHalf = (float)SCCIBolted.WBoltN_Along;
            float W_n_AcrossOneHalf = (float)SCCIBolted.WBoltN_Accross;

            double FlangeHoleDia = 0;
            double.TryParse(Bolt.GetHoleDia(SCCIBolted.FlangeBoltDia), out FlangeHoleDia);

            AutoCAD.AcadPolyline plineOne;
            AutoCAD.AcadText text;
            AutoCAD.AcadLayers layers = AcadDoc.Layers;
            AcadDoc.ActiveLayer = layers.Item(LayerIndex); ;

            y1 = y1 - t_one - h_one - t_one - t1 - FlangeNutTk - FlangeLength - 3 - 17 - 40 - 300+17;
            x1 = x1 + ((Fe2 + (F_n_AlongOneHalf - 1) * Fa2 + Fe2) * 2 + 10 + 150) * 2 
                + (We2 + (W_n_AlongOneHalf - 1) * Wa2 + We2 + 10 + 150) * 2;
            double x1orign = x1;
            double y1orign = y1;

            double[] pt29 = { x1, y1-2, 0,
                             x1, y1+2, 0 };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt29);

            double[] pt30 = {x1+(Fe2+(F_n_AlongOneHalf-1)*Fa2+Fe2),y1-2,0,
                                x1+(Fe2+(F_n_AlongOneHalf-1)*Fa2+Fe2),y1+2,0};

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt30);

            double[] pt31 = {x1+2*(Fe2+(F_n_AlongOneHalf-1)*Fa2+Fe2)+10,y1-2,0,
                              x1+2*(Fe2+(F_n_AlongOneHalf-1)*Fa2+Fe2)+10,y1+2,0 };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt31);

            double[] pt32 = {x1,y1,0,
                             x1+(Fe2+(F_n_AlongOneHalf-1)*Fa2+Fe2)+10,y1,0};

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt32);

            text = AcadDoc.ModelSpace
                .AddText(
                Fe2.ToString(),
                new double[] { x1 + Fe2 / 2 - 8, y1 + 17, 0 },
                17);

            text = AcadDoc.ModelSpace
                .AddText(
                Fe2.ToString(),
                new double[] { x1 + Fe2 + (F_n_AlongOneHalf - 1) * Fa2 + Fe2 / 2 - 8, y1 + 17, 0 },
                17);

            x1 = x1 + Fe2;
            for (int j = 1; j <= F_n_AlongOneHalf; j++)
            {
                double[] pt33 = {
                        x1+(j-1)*Fa2,y1-2,0,
                        x1+(j-1)*Fa2,y1+2,0
                    };
                plineOne = AcadDoc.ModelSpace
                    .AddPolyline(pt33);

             
                if (j <= F_n_AlongOneHalf - 1)
                {
                    text = AcadDoc.ModelSpace
                     .AddText(
                     Fa2.ToString(),
                     new double[] { x1 + (j - 1) * Fa2 + Fa2 / 2 - 8, y1 + 17, 0 },
                     17);

                  
                }

            }







            x1 = x1orign - 17;
            y1 = y1 - 17;

            double[] pt34 = {x1-2,y1,0,
                               x1+2,y1,0  };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt34);

            plineOne.Mirror(new double[] { x1, y1 - b1 / 2, 0 },
                new double[] { x1 + 10, y1 - b1 / 2, 0 });

            double[] pt35 = {x1-2,y1-Fe1,0,
                            x1+2,y1-Fe1,0 };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt35);

            plineOne.Mirror(new double[] { x1, y1 - b1 / 2, 0 },
                new double[] { x1 + 10, y1 - b1 / 2, 0 });


            double[] pt36 = {x1,y1,0,
                             x1,y1-b1,0 };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt36);

            text = AcadDoc.ModelSpace
                .AddText(
                Fe1.ToString(),
                new double[] { x1 - 17 - 17, y1 - Fe1 / 2, 0 },
                17);

            text.Mirror(new double[] { x1, y1 - b1 / 2, 0 },
                new double[] { x1 + 10, y1 - b1 / 2, 0 });

            for (int i = 1; i <= F_n_AcrossOneHalf / 2f - 1; i++)
            {
                double[] pt37 = {x1-2,y1-Fe1-i*Fa1,0,
                            x1+2,y1-Fe1-i*Fa1,0 };

                plineOne = AcadDoc.ModelSpace
                    .AddPolyline(pt37);
                plineOne.Mirror(new double[] { x1, y1 - b1 / 2, 0 },
                new double[] { x1 + 10, y1 - b1 / 2, 0 });

                text = AcadDoc.ModelSpace
                    .AddText(
                    Math.Round(Fa1).ToString(),
                    new double[] { x1 - 17 - 17, y1 - Fe1 - (i - 1) * Fa1 - Fa1 / 2, 0 },
                17);

                text.Mirror(new double[] { x1, y1 - b1 / 2, 0 },
                new double[] { x1 + 10, y1 - b1 / 2, 0 });

            }

            y1 = y1 - b1;
           

            // The thickness is t_one - t, the same difference DrawPlateOnBeamCadTwo and
            // DrawBoltOnFlangeBeamCadTwo use. It is concatenated with default double formatting in
            // the current culture.
            text = AcadDoc.ModelSpace
                .AddText(
                 "Flange Filler Plate "+" ,Thickness="+(t_one-t),
                new double[] { x1 - 17 - 17, y1 - 34, 0 },
                17);
        }



        /// <summary>
        /// Draws the web filler plate flat, one slot further right: a rectangle Lw + 10 long with
        /// every row and the left-side columns of web holes, none mirrored.
        /// </summary>
        public static void
  DrawWebFiller
  (double x1, double y1,
  ColumnToColumn.SCConIBolted SCCIBolted,
  int LayerIndex, AutoCAD.AcadDocument AcadDoc)

        {
            double b = SCCIBolted.b_two;
            double t = SCCIBolted.t_two;
            double h = SCCIBolted.h_two;
            double s = SCCIBolted.s_two;

            double b_one = SCCIBolted.b_one;
            double t_one = SCCIBolted.t_one;
            double h_one = SCCIBolted.h_one;
            double s_one = SCCIBolted.s_one;

            double b1 = SCCIBolted.b1;
            double t1 = SCCIBolted.t1;
            double s1 = SCCIBolted.s1;
            double h1 = SCCIBolted.h1;
            double t2 = SCCIBolted.t2;
            double b2 = SCCIBolted.b2;
            double Fe1 = SCCIBolted.Fe1;
            double Fe2 = SCCIBolted.Fe2;
            double Fa1 = SCCIBolted.Fa1;
            double Fa2 = SCCIBolted.Fa2;
            double We1 = SCCIBolted.We1;
            double We2 = SCCIBolted.We2;
            double Wa1 = SCCIBolted.Wa1;
            double Wa2 = SCCIBolted.Wa2;


            double FlangeDia = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[0];
            double FlangeHeadTk = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[1];
            double FlangeWd = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[2];
            double FlangeNutTk = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[3];
            double FlangeHeadWd = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[4];
            double FlangeLength = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[5];

            float F_n_AcrossOneHalf = (float)SCCIBolted.FBoltN_Accross;
            float F_n_AlongOneHalf = (float)SCCIBolted.FBoltN_Along;
            float W_n_AlongOneHalf = (float)SCCIBolted.WBoltN_Along;
            float W_n_AcrossOneHalf = (float)SCCIBolted.WBoltN_Accross;

            double WebHoleDia = 0;
            double.TryParse(Bolt.GetHoleDia(SCCIBolted.WebBoltDia), out WebHoleDia);

            AutoCAD.AcadPolyline plineOne;
            AutoCAD.AcadCircle circleOne;
            AutoCAD.AcadLayers layers = AcadDoc.Layers;
            AcadDoc.ActiveLayer = layers.Item(LayerIndex); ;

            y1 = y1 - t_one - h_one - t_one - t1 - FlangeNutTk
               - FlangeLength - 3 - 17 - 40 - 300;

            // Adds the flange filler's slot, L + 10 + 150, to the offset used by DrawFlangeFiller.
            x1 = x1 + ((Fe2 + (F_n_AlongOneHalf - 1) * Fa2 + Fe2) * 2 + 10 + 150) * 2+
                (We2+(W_n_AlongOneHalf-1)*Wa2+We2+10+150)*2
                +(Fe2+(F_n_AlongOneHalf-1)*Fa2+Fe2+10+150);

            double x1orign = x1;
            double y1orign = y1;

            double[] pt29 = { x1,y1,0,
                             x1+(We2+(W_n_AlongOneHalf-1)*Wa2+We2)+10,y1,0,
                             x1+(We2+(W_n_AlongOneHalf-1)*Wa2+We2)+10,y1-We1-(W_n_AcrossOneHalf-1)*Wa1-We1,0,
                             x1,y1-We1-(W_n_AcrossOneHalf-1)*Wa1-We1,0,
                             x1,y1,0
            };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt29);


            for (int i = 1; i <= W_n_AcrossOneHalf; i++)
            {
                for (int j = 1; j <= W_n_AlongOneHalf; j++)
                {
                    double[] pt30 = {
                        x1+We2+(j-1)*Wa2,y1-We1-(i-1)*Wa1 ,0
                    };
                    circleOne = AcadDoc.ModelSpace
                        .AddCircle(pt30, WebHoleDia / 2f);

                }

            }
        }





        /// <summary>
        /// Dimensions the web filler plate in the same way as DrawP3Dim, without mirroring, over
        /// length Lw + 10. The caption gives its thickness.
        /// </summary>
        public static void
  DrawWebFillerDim
  (double x1, double y1,
  ColumnToColumn.SCConIBolted SCCIBolted,
  int LayerIndex, AutoCAD.AcadDocument AcadDoc)

        {
            double b = SCCIBolted.b_two;
            double t = SCCIBolted.t_two;
            double h = SCCIBolted.h_two;
            double s = SCCIBolted.s_two;

            double b_one = SCCIBolted.b_one;
            double t_one = SCCIBolted.t_one;
            double h_one = SCCIBolted.h_one;
            double s_one = SCCIBolted.s_one;

            double b1 = SCCIBolted.b1;
            double t1 = SCCIBolted.t1;
            double s1 = SCCIBolted.s1;
            double h1 = SCCIBolted.h1;
            double t2 = SCCIBolted.t2;
            double b2 = SCCIBolted.b2;
            double Fe1 = SCCIBolted.Fe1;
            double Fe2 = SCCIBolted.Fe2;
            double Fa1 = SCCIBolted.Fa1;
            double Fa2 = SCCIBolted.Fa2;
            double We1 = SCCIBolted.We1;
            double We2 = SCCIBolted.We2;
            double Wa1 = SCCIBolted.Wa1;
            double Wa2 = SCCIBolted.Wa2;


            double FlangeDia = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[0];
            double FlangeHeadTk = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[1];
            double FlangeWd = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[2];
            double FlangeNutTk = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[3];
            double FlangeHeadWd = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[4];
            double FlangeLength = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[5];

            float F_n_AcrossOneHalf = (float)SCCIBolted.FBoltN_Accross;
            float F_n_AlongOneHalf = (float)SCCIBolted.FBoltN_Along;
            float W_n_AlongOneHalf = (float)SCCIBolted.WBoltN_Along;
            float W_n_AcrossOneHalf = (float)SCCIBolted.WBoltN_Accross;

            double WebHoleDia = 0;
            double.TryParse(Bolt.GetHoleDia(SCCIBolted.WebBoltDia), out WebHoleDia);

            AutoCAD.AcadPolyline plineOne;
            AutoCAD.AcadText text;
            AutoCAD.AcadLayers layers = AcadDoc.Layers;
            AcadDoc.ActiveLayer = layers.Item(LayerIndex); 

            y1 = y1 - t_one - h_one - t_one - t1 - FlangeNutTk
               - FlangeLength - 3 - 17 - 40 - 300 + 17;

            x1 = x1 + ((Fe2 + (F_n_AlongOneHalf - 1) * Fa2 + Fe2) * 2 + 10 + 150) * 2 +
                 (We2 + (W_n_AlongOneHalf - 1) * Wa2 + We2 + 10 + 150)*2
               + (Fe2+(F_n_AlongOneHalf-1)*Fa2+Fe2+10+150);

            double x1orign = x1;
            double y1orign = y1;

            double[] pt29 = { x1,y1+2,0,
                             x1,y1-2,0 };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt29);

            double[] pt30 = {x1+We2+(W_n_AlongOneHalf-1)*Wa2+We2,y1+2,0,
                            x1+We2+(W_n_AlongOneHalf-1)*Wa2+We2,y1-2,0 };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt30);

            double[] pt31 = {x1,y1,0,
                             x1+We2+(W_n_AlongOneHalf-1)*Wa2+We2+10,y1,0 };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt31);

            double[] pt32 = {x1+We2+(W_n_AlongOneHalf-1)*Wa2+We2+10,y1+2,0,
                            x1+We2+(W_n_AlongOneHalf-1)*Wa2+We2+10,y1-2,0 };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt32);

            for (int i = 1; i <= W_n_AlongOneHalf; i++)
            {
                double[] pt312 = { x1+We2+(i-1)*Wa2,y1-2,0,
                                   x1+We2+(i-1)*Wa2,y1+2,0 };

                plineOne = AcadDoc.ModelSpace
                    .AddPolyline(pt312);
            }

            text = AcadDoc.ModelSpace
                .AddText(
                We2.ToString(),
                new double[] { x1 + We2 / 2, y1 + 10, 0 },
                17);

            text = AcadDoc.ModelSpace
                .AddText(
                We2.ToString(),
                new double[] { x1 + We2 + (W_n_AlongOneHalf - 1) * Wa2 + We2 / 2, y1 + 10, 0 },
                17);



            for (int i = 1; i <= W_n_AlongOneHalf - 1; i++)
            {
                text = AcadDoc.ModelSpace
                    .AddText(
                    Wa2.ToString(),
                    new double[] { x1 + We2 + (i - 1) * Wa2 + Wa2 / 2, y1 + 10, 0 },
                    17);


            }


            double[] pt33 = {x1,y1+40-2,0,
                            x1, y1+40+2,0 };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt33);

            double[] pt34 = {x1+We2+(W_n_AlongOneHalf-1)*Wa2+We2+10,y1+40-2,0,
                                x1+We2+(W_n_AlongOneHalf-1)*Wa2+We2+10,y1+40+2,0};

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt34);



            // Example: Lw = 150 gives 160, the web filler rectangle's length.
            double TotalLength1 = We2 + (W_n_AlongOneHalf - 1) * Wa2 + We2 + 10;

            text = AcadDoc.ModelSpace
                .AddText(
                TotalLength1.ToString(),
                new double[] { x1 + (We2 + (W_n_AlongOneHalf - 1) * Wa2 + We2 + 10) / 2, y1 + 40 + 10, 0 },
                17);

            double[] pt35 = { x1,y1+40,0,
                            x1+We2+(W_n_AlongOneHalf-1)*Wa2+We2+10,y1+40,0
                        };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt35);


            x1 = x1 - 17;
            y1 = y1 - 17;

            double[] pt36 = {x1-2,y1,0,
                               x1+2,y1,0  };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt36);



            double[] pt37 = {x1-2,y1-We1-(W_n_AcrossOneHalf-1)*Wa1-We1,0,
                            x1+2,y1-We1-(W_n_AcrossOneHalf-1)*Wa1-We1,0 };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt37);


            double[] pt38 = {x1,y1,0,
                             x1,y1-We1-(W_n_AcrossOneHalf-1)*Wa1-We1,0 };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt38);

            for (int i = 1; i <= W_n_AcrossOneHalf; i++)
            {
                double[] pt39 = {x1-2,y1-We1-(i-1)*Wa1,0,
                            x1+2,y1-We1-(i-1)*Wa1,0  };

                plineOne = AcadDoc.ModelSpace
                    .AddPolyline(pt39);


            }

            text = AcadDoc.ModelSpace
               .AddText(
                We1.ToString(),
                new double[] { x1 - 10, y1 - We1 / 2, 0 },
               17);

            text.Rotate(
                new double[] { x1 - 10, y1 - We1 / 2, 0 },
                Math.PI / 2);

            text = AcadDoc.ModelSpace
               .AddText(
                We1.ToString(),
                new double[] { x1 - 10, y1 - We1 / 2 - (W_n_AcrossOneHalf - 1) * Wa1 - We1 / 2 - 17, 0 },
               17);

            text.Rotate(
               new double[] { x1 - 10, y1 - We1 / 2 - (W_n_AcrossOneHalf - 1) * Wa1 - We1 / 2 - 17, 0 },
               Math.PI / 2);

            for (int i = 1; i <= W_n_AcrossOneHalf - 1; i++)
            {
                text = AcadDoc.ModelSpace
                   .AddText(
                    Math.Round(Wa1).ToString(),
                    new double[] { x1 - 10, y1 - We1 - (i - 1) * Wa1 - We1 / 2 - 17, 0 },
                   17);

                text.Rotate(
                   new double[] { x1 - 10,
                       y1 - We1 - (i - 1) * Wa1 - We1 / 2 - 17, 0},
                   Math.PI / 2);

            }


            x1 = x1 - 40;
            double[] pt40 = { x1 - 2,y1, 0,
                              x1 + 2, y1, 0 };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt40);

            double[] pt41 = {x1-2,y1-We1-(W_n_AcrossOneHalf-1)*Wa1-We1,0,
                            x1+2,y1-We1-(W_n_AcrossOneHalf-1)*Wa1-We1,0 };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt41);


            double[] pt42 = {x1,y1,0,
                             x1,y1-We1-(W_n_AcrossOneHalf-1)*Wa1-We1,0 };

            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt42);

            text = AcadDoc.ModelSpace
               .AddText(
                h1.ToString(),
                new double[] { x1 - 10, y1 - h1 / 2, 0 },
               17);

            text.Rotate(
              new double[] { x1 - 10,
                       y1 - h1 / 2, 0},
              Math.PI / 2);


            // Thickness (s_one - s)/2 is the per-side web difference, the same value as
            // dif_s_by_two in DrawPlateOnBeamCadTwo.
            text = AcadDoc.ModelSpace
                .AddText(
                 "Web Filler Plate "+" ,Thickness="
                 +(s_one-s)/2,
                new double[] { x1 + 40 + 17,
                y1 -h1 - 34, 0 },
                17);
        }



        /// <summary>
        /// Adds leader lines and labels to cross section one: P1 and P2 at the flange plates, P3 at
        /// the web plate, the flange bolt count and size above, and the web bolt count and size to
        /// the right.
        /// </summary>
        public static void
  DrawLabelCad(double x1, double y1,
  ColumnToColumn.SCConIBolted SCCIBolted,
  int LayerIndex, AutoCAD.AcadDocument AcadDoc)
        {
            double b = SCCIBolted.b_two;
            double t = SCCIBolted.t_two;
            double h = SCCIBolted.h_two;
            double s = SCCIBolted.s_two;

            double b_one = SCCIBolted.b_one;
            double t_one = SCCIBolted.t_one;
            double h_one = SCCIBolted.h_one;
            double s_one = SCCIBolted.s_one;

            double b1 = SCCIBolted.b1;
            double t1 = SCCIBolted.t1;
            double s1 = SCCIBolted.s1;
            double h1 = SCCIBolted.h1;
            double t2 = SCCIBolted.t2;
            double b2 = SCCIBolted.b2;
            double Fe1 = SCCIBolted.Fe1;
            double Fe2 = SCCIBolted.Fe2;
            double Fa1 = SCCIBolted.Fa1;
            double Fa2 = SCCIBolted.Fa2;
            double We1 = SCCIBolted.We1;
            double We2 = SCCIBolted.We2;
            double Wa1 = SCCIBolted.Wa1;
            double Wa2 = SCCIBolted.Wa2;


            double FlangeDia = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[0];
            double FlangeHeadTk = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[1];
            double FlangeWd = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[2];
            double FlangeNutTk = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[3];
            double FlangeHeadWd = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[4];
            double FlangeLength = Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[5];

            float F_n_AcrossOneHalf = (float)SCCIBolted.FBoltN_Accross;
            float F_n_AlongOneHalf = (float)SCCIBolted.FBoltN_Along;
            float W_n_AlongOneHalf = (float)SCCIBolted.WBoltN_Along;
            float W_n_AcrossOneHalf = (float)SCCIBolted.WBoltN_Accross;

            double dif_tw = t_one - t;

            AutoCAD.AcadPolyline plineOne;
            AutoCAD.AcadLayers layers = AcadDoc.Layers;
            AcadDoc.ActiveLayer = layers.Item(LayerIndex); ;
            AutoCAD.AcadText text;
            
            double y1orign = y1;
            double x1orign = x1;
            y1 = y1 + t1 / 2;
            // Start of the P1 leader: the outer plate's right edge, b_one + (b1 - b_one)/2 from
            // x1orign, at mid-thickness. Example: b_one = 200, b1 = 240 gives x1orign + 220.
            x1 = x1 + b_one + (b1 - b_one) / 2;
            // The leader rises 50 diagonally, then runs 50 flat; the label sits above its flat
            // part.
            double[] pt40 = {
             x1,y1,0,
             x1 + 50,    y1 + 50,    0,
             x1 + 50 + 50, y1 + 50,    0
                            };
            plineOne = AcadDoc.ModelSpace.AddPolyline(pt40);
            // Mirrored, together with its label, about the section's mid-depth to point at the
            // bottom outer plate.
            plineOne.Mirror(new double[] { x1 ,y1orign - t_one - h_one / 2, 0 },
                new double[] { x1 + 10, y1orign - t_one - h_one / 2, 0 });

            text = AcadDoc.ModelSpace
                .AddText(
                "P1",
                new double[] { x1+50+25,y1+50+10,0 },
                17);

            text.Mirror(new double[] { x1, y1orign - t_one - h_one / 2, 0 },
                new double[] { x1 + 10, y1orign - t_one - h_one / 2, 0 });


            // P2 leader starts at the flange tip, at the inner plate's mid-thickness, and goes
            // down-right.
            x1 = x1orign + b_one;
            y1 = y1orign - t_one- t2/2;

            double[] pt41 = {
                    x1,
                y1,
                0,
                x1+50,
                y1-50,
                0,
                x1+50+50,
                y1-50,
                0
            };
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt41);

            plineOne.Mirror(new double[] { x1 ,y1orign - t_one - h_one / 2, 0 },
                new double[] { x1 + 10, y1orign - t_one - h_one / 2, 0 });

            text = AcadDoc.ModelSpace
                .AddText(
                "P2",
                new double[] { x1 + 50 + 25, y1 -  50 + 10, 0 },
                17);

            text.Mirror(new double[] { x1, y1orign - t_one - h_one / 2, 0 },
                new double[] { x1 + 10, y1orign - t_one - h_one / 2, 0 });

            // P3 leader starts at the middle of the left web plate at mid-depth and runs s1 + 75
            // to the left.
            x1 = x1orign + b_one / 2 - s_one / 2 - s1 / 2;
            y1 = y1orign - t_one - h_one / 2;
            double[] pt42 = { x1,y1,0,
            x1-s1-75,y1,0 };
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt42);



            text = AcadDoc.ModelSpace
                .AddText(
                 "P3",
                new double[] { x1 - (35 + s1 / 2) - 17,
                y1 + 10, 0 },
                17);



            // Start of the flange bolt leader: the first bolt column as placed by
            // DrawBoltOnFlangeBeamCadOne, at the top of its cap.
            x1 = x1orign + (Fe1 - (b1 - b_one) / 2f);

            y1 = y1orign + t1 + FlangeNutTk + FlangeLength + 3;
            // Diagonal from the bolt to the centreline 40 higher; the mirror about the centreline
            // adds one from the matching right-hand bolt.
            double[] pt43 = {
                                x1,y1,0,
                           x1orign + b_one / 2,    y1 + 40, 0
            };
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt43);

            plineOne.Mirror(new double[] { x1orign + b_one / 2,
                y1, 0 },
                new double[] { x1orign + b_one / 2, y1 + 10, 0 });

            double[] pt44 = {
                x1orign + b_one / 2,y1 + 40,0,
                           x1orign + b_one / 2 + 50, y1 + 40, 0
            };
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt44);

            // The count is F_n_AcrossOneHalf × F_n_AlongOneHalf, formatted from a float (4 × 3
            // gives "12"), with FlangeBoltDia appended by string concatenation.
            text = AcadDoc.ModelSpace
                .AddText(
                (F_n_AcrossOneHalf*F_n_AlongOneHalf).ToString()+SCCIBolted.FlangeBoltDia,
                new double[] { x1orign + b_one / 2,y1 + 40+10,0 },
                17);


            // Start of the web bolt leaders, to the right of the web bolt stack. The offset adds
            // FlangeNutTk and FlangeLength, the flange bolt values.
            x1 = x1orign + b_one / 2 + s_one / 2 + s1 + FlangeNutTk + FlangeLength + 3;
            y1 = y1orign - t_one - (h_one - h1) / 2;
         

            // One leader per row from the row centre to the shared point (x1 + 40, y1 - h1/2),
            // where the horizontal tail begins.
            for (int i = 1; i <=W_n_AcrossOneHalf; i++)
            {
                double[] pt45 = {
                x1,
                y1-We1-(i-1)*Wa1,
                0,
                x1+40,
                y1-h1/2,
                0
            };
                plineOne = AcadDoc.ModelSpace
                    .AddPolyline(pt45);

            }

            double[] pt46 = {
                x1+40,
                y1-h1/2,
                0,
                x1+40+50,
                y1-h1/2,
                0
            };
            plineOne = AcadDoc.ModelSpace
                .AddPolyline(pt46);

            // The label doubles W_n_AlongOneHalf × W_n_AcrossOneHalf, then appends WebBoltDia.
            text = AcadDoc.ModelSpace
                .AddText(
                (W_n_AlongOneHalf*W_n_AcrossOneHalf*2).ToString()+SCCIBolted.WebBoltDia,
                new double[] { x1 + 40,y1 - h1 / 2 +10,0 },
                17);
        }
    }
}
