/*
 * Draws, through the AutoCAD COM interface, the bolts, dimension lines and plate of a bolted beam
 * connection from the sizes held in SBCIBolted and the bolt table returned by GetBoltProp. Each
 * method first makes the layer picked by LayerIndex the document's active layer, then adds
 * polylines, circles and text to model space. The flange, web and dimension methods move x1 by the
 * same amount and reflect their shapes about the vertical line x = x1 + 5, so, given the same
 * origin, they build a left half and its mirror image with a 10-unit gap between the halves.
 * DrawP1 works in its own frame below that and draws a plate outline with two rows of holes,
 * mirrored about the plate's centre line.
 */
using System.Windows.Forms;

namespace ConnectionDesign
{
    public partial class Form1
    {
        /// <summary>
        /// Draws FBoltN bolts along one row: a shank outline, two inner lines, two stacked blocks
        /// and a 3-unit cap. Mirror leaves the original entity in place and returns the reflected
        /// copy, so each shape ends up four times: left and right of x = x1 + 5, and above and
        /// below the horizontal line y = y2 - t - h/2.
        /// </summary>
        private void DrawBoltOnFlangeBeamCad2(double x1, double y1 , int LayerIndex) 
        {
            //根据连接设计呈现绘图数据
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
            //螺栓直径、孔径、垫圈直径、垫圈厚度、螺母外接圆直径、螺母高度
            double FlangeBoltDia = ConnectionDesign.BoltedConnection.Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[0];
            // Each value comes from its own GetBoltProp call with the same key. Index 1 sets the
            // height of the shank outline below, and indices 2 to 5 set the widths and heights of
            // the two stacked blocks.
            double FlangeBoltHoleDia = ConnectionDesign.BoltedConnection.Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[1];
            double FNhordia = ConnectionDesign.BoltedConnection.Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[2];
            double FNhorN = ConnectionDesign.BoltedConnection.Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[3];
            double FNverdia = ConnectionDesign.BoltedConnection.Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[4];
            double FNverN = ConnectionDesign.BoltedConnection.Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[5];

            // A count of zero or less makes the loop below draw nothing.
            int FBoltN = SBCIBolted.FBoltN;
            int WBoltNx = SBCIBolted.WBoltNx;
            int WBoltNy = SBCIBolted.WBoltNy;



            //假设模型左上角(x=0, y=0)，每条线的对齐方式都是相对中心对齐，每条线的起点和终点都必须是上-》下 , 左-》右

            AutoCAD.AcadPolyline line;
            AutoCAD.AcadPolyline line_cp;
            AutoCAD.AcadLayers Layers = this.AcadDoc.Layers;       // 根据图纸的图层分配，保存图层到当前使用的图层
            // Setting the active layer puts every entity added below on that layer, and the
            // document keeps it as the active layer after the method returns.
            this.AcadDoc.ActiveLayer = Layers.Item(LayerIndex);

            //上翼缘布置
            x1 = x1 + b + 150.0 + 50.0 + Fe2 + (FBoltN - 1) * Fa2 + Fe2;
            // x1 now marks the right end of the left bolt row, and y2 keeps the caller's y for the
            // horizontal mirror line.
            double y2 = y1;
            // The shank outline hangs down from this y, which is t + t2 below the caller's y.
            y1 = y1 - t - t2;
            // Bolt k is centred at x1 - Fe2 - (k - 1) * Fa2. With Fe2 = 50, Fa2 = 80 and FBoltN =
            // 3 the centres are x1 - 50, x1 - 130 and x1 - 210, and the row ends at x1 - 260.
            for (int k = 1; k <= FBoltN; k++)
            {
                //立板螺栓
                var array1 = new double[12] { x1 - Fe2 - (k - 1) * Fa2 + FlangeBoltDia / 2, y1, 0.0,
                                              x1 - Fe2 - (k - 1) * Fa2 + FlangeBoltDia / 2, y1 - FlangeBoltHoleDia, 0.0,
                                              x1 - Fe2 - (k - 1) * Fa2 - FlangeBoltDia / 2, y1 - FlangeBoltHoleDia, 0.0,
                                              x1 - Fe2 - (k - 1) * Fa2 - FlangeBoltDia / 2, y1, 0.0};

                // The four vertices trace the right side, bottom and left side. The polyline is
                // not closed, so the top edge at y1 is not drawn.
                line = this.AcadDoc.ModelSpace.AddPolyline(array1);
                // The reflected copy is not kept. A point at x maps to 2 * (x1 + 5) - x, so the
                // centre x1 - 50 lands at x1 + 60.
                line.Mirror(new double[3] { x1 + 5.0, y1, 0.0 }, new double[3] { x1 + 5.0, y1 + 10.0, 0.0 });

                //上螺栓镜像至下翼缘
                line = (AutoCAD.AcadPolyline)line.Mirror(new double[3] { x1, y2 - t - h / 2, 0.0 }, new double[3] { x1 + 5.0, y2 - t - h / 2, 0.0 });
                // line now holds the copy reflected below the horizontal axis, where a point at y
                // maps to 2 * (y2 - t - h/2) - y. Reflecting that copy about x1 + 5 adds the
                // fourth, lower-right copy.
                line.Mirror(new double[3] { x1 + 5.0, y1, 0.0 }, new double[3] { x1 + 5.0, y1 + 10.0, 0.0 });

                // Two vertical lines at a quarter of the bolt diameter on each side of the centre,
                // as tall as the shank outline. Each gets the same four-way copying.
                var array_cp1 = new double[6] { x1 - Fe2 - (k - 1) * Fa2 + FlangeBoltDia / 4, y1, 0.0, 
                                                 x1 - Fe2 - (k - 1) * Fa2 + FlangeBoltDia / 4, y1 - FlangeBoltHoleDia, 0.0 };
                line_cp = this.AcadDoc.ModelSpace.AddPolyline(array_cp1);
                line_cp.Mirror(new double[3] { x1 + 5.0, y1, 0.0 }, new double[3] { x1 + 5.0, y1 + 10.0, 0.0 });

                // The result of Mirror is cast back to a polyline, so the lower copy can be
                // reflected again.
                line = (AutoCAD.AcadPolyline)line_cp.Mirror(new double[3] { x1, y2 - t - h / 2, 0.0 }, new double[3] { x1 + 5.0, y2 - t - h / 2, 0.0 });
                line.Mirror(new double[3] { x1 + 5.0, y1, 0.0 }, new double[3] { x1 + 5.0, y1 + 10.0, 0.0 });

                var array_cp2 = new double[6] { x1 - Fe2 - (k - 1) * Fa2 - FlangeBoltDia / 4, y1, 0.0,
                                                x1 - Fe2 - (k - 1) * Fa2 - FlangeBoltDia / 4, y1 - FlangeBoltHoleDia, 0.0 };
                line_cp = this.AcadDoc.ModelSpace.AddPolyline(array_cp2);
                line_cp.Mirror(new double[3] { x1 + 5.0, y1, 0.0 }, new double[3] { x1 + 5.0, y1 + 10.0, 0.0 });

                line = (AutoCAD.AcadPolyline)line_cp.Mirror(new double[3] { x1, y2 - t - h / 2, 0.0 }, new double[3] { x1 + 5.0, y2 - t - h / 2, 0.0 });
                line.Mirror(new double[3] { x1 + 5.0, y1, 0.0 }, new double[3] { x1 + 5.0, y1 + 10.0, 0.0 });

                //右螺栓

                var array_h1 = new double[12] {x1 - Fe2 - (k - 1) * Fa2 + FNhordia / 2, y1 + t2 + t + t1, 0.0,
                                                x1 - Fe2 - (k - 1) * Fa2 + FNhordia / 2, y1 + t2 + t + t1 + FNhorN, 0.0,
                                                x1 - Fe2 - (k - 1) * Fa2 - FNhordia / 2, y1 + t2 + t + t1 + FNhorN, 0.0,
                                                x1 - Fe2 - (k - 1) * Fa2 - FNhordia / 2, y1 + t2 + t + t1, 0.0};

                // The block's base is y1 + t2 + t + t1, which equals the caller's y + t1 because
                // y1 was lowered by t + t2. It is FNhordia wide and FNhorN tall, and its bottom
                // edge is left open.
                line = this.AcadDoc.ModelSpace.AddPolyline(array_h1);
                line.Mirror(new double[3] { x1 + 5.0, y1, 0.0 }, new double[3] { x1 + 5.0, y1 + 10.0, 0.0 });

                //上螺栓镜像至下翼缘
                line = (AutoCAD.AcadPolyline)line.Mirror(new double[3] { x1, y2 - t - h / 2, 0.0 }, new double[3] { x1 + 5.0, y2 - t - h / 2, 0.0 });
                line.Mirror(new double[3] { x1 + 5.0, y1, 0.0 }, new double[3] { x1 + 5.0, y1 + 10.0, 0.0 });

                //左螺栓

                var array_v1 = new double[12] {x1 - Fe2 - (k - 1) * Fa2 + FNverdia / 2, y1 + t2 + t + t1 + FNhorN,0.0 ,
                                                x1 - Fe2 - (k - 1) * Fa2 + FNverdia / 2, y1 + t2 + t + t1 + FNhorN + FNverN ,0.0 ,
                                                x1 - Fe2 - (k - 1) * Fa2 - FNverdia / 2, y1 + t2 + t + t1 + FNhorN + FNverN ,0.0 ,
                                                x1 - Fe2 - (k - 1) * Fa2 - FNverdia / 2, y1 + t2 + t + t1 + FNhorN ,0.0 };

                // Second block, stacked right on top of the first: FNverdia wide and FNverN tall,
                // with its bottom edge open.
                line = this.AcadDoc.ModelSpace.AddPolyline(array_v1);
                line.Mirror(new double[3] { x1 + 5.0, y1, 0.0 }, new double[3] { x1 + 5.0, y1 + 10.0, 0.0 });

                //上螺栓镜像至下翼缘
                line = (AutoCAD.AcadPolyline)line.Mirror(new double[3] { x1, y2 - t - h / 2, 0.0 }, new double[3] { x1 + 5.0, y2 - t - h / 2, 0.0 });
                line.Mirror(new double[3] { x1 + 5.0, y1, 0.0 }, new double[3] { x1 + 5.0, y1 + 10.0, 0.0 });

                // Inner lines at a quarter of FNverdia on each side of the centre, spanning only
                // the second block.
                var array_cp5 = new double[6] {x1 - Fe2 - (k - 1) * Fa2 - FNverdia / 4, y1 + t2 + t + t1 + FNhorN,0.0 ,
                                                x1 - Fe2 - (k - 1) * Fa2 - FNverdia / 4, y1 + t2 + t + t1 + FNhorN + FNverN ,0.0 };
                line_cp = this.AcadDoc.ModelSpace.AddPolyline(array_cp5);
                line_cp.Mirror(new double[3] { x1 + 5.0, y1, 0.0 }, new double[3] { x1 + 5.0, y1 + 10.0, 0.0 });

                line = (AutoCAD.AcadPolyline)line_cp.Mirror(new double[3] { x1, y2 - t - h / 2, 0.0 }, new double[3] { x1 + 5.0, y2 - t - h / 2, 0.0 });
                line.Mirror(new double[3] { x1 + 5.0, y1, 0.0 }, new double[3] { x1 + 5.0, y1 + 10.0, 0.0 });

                // Right-hand partner of the previous inner line. Both are reflected the same four
                // ways.
                var array_cp6 = new double[6] {x1 - Fe2 - (k - 1) * Fa2 + FNverdia / 4, y1 + t2 + t + t1 + FNhorN,0.0 ,
                                                x1 - Fe2 - (k - 1) * Fa2 + FNverdia / 4, y1 + t2 + t + t1 + FNhorN + FNverN ,0.0 ,};
                line_cp = this.AcadDoc.ModelSpace.AddPolyline(array_cp6);
                line_cp.Mirror(new double[3] { x1 + 5.0, y1, 0.0 }, new double[3] { x1 + 5.0, y1 + 10.0, 0.0 });

                line = (AutoCAD.AcadPolyline)line_cp.Mirror(new double[3] { x1, y2 - t - h / 2, 0.0 }, new double[3] { x1 + 5.0, y2 - t - h / 2, 0.0 });
                line.Mirror(new double[3] { x1 + 5.0, y1, 0.0 }, new double[3] { x1 + 5.0, y1 + 10.0, 0.0 });

                //顶部屏幕螺栓
                var array_tp1 = new double[12] {x1 - Fe2 - (k - 1) * Fa2 + FNverdia / 4, y1 + t2 + t + t1 + FNhorN + FNverN, 0.0,
                                                x1 - Fe2 - (k - 1) * Fa2 + FNverdia / 4, y1 + t2 + t + t1 + FNhorN + FNverN + 3.0, 0.0,
                                                x1 - Fe2 - (k - 1) * Fa2 - FNverdia / 4, y1 + t2 + t + t1 + FNhorN + FNverN + 3.0, 0.0,
                                                x1 - Fe2 - (k - 1) * Fa2 - FNverdia / 4, y1 + t2 + t + t1 + FNhorN + FNverN, 0.0};

                // A cap half as wide as the second block and 3 units tall. The whole stack
                // therefore rises FNhorN + FNverN + 3 above the caller's y + t1.
                line = this.AcadDoc.ModelSpace.AddPolyline(array_tp1);
                line.Mirror(new double[3] { x1 + 5.0, y1, 0.0 }, new double[3] { x1 + 5.0, y1 + 10.0, 0.0 });

                //上螺栓镜像至下翼缘
                line = (AutoCAD.AcadPolyline)line.Mirror(new double[3] { x1, y2 - t - h / 2, 0.0 }, new double[3] { x1 + 5.0, y2 - t - h / 2, 0.0 });
                line.Mirror(new double[3] { x1 + 5.0, y1, 0.0 }, new double[3] { x1 + 5.0, y1 + 10.0, 0.0 });

            }

        }

        /// <summary>
        /// Draws a grid of WBoltNy rows by WBoltNx columns of web bolts. Each bolt is an octagon
        /// outline with a concentric circle, and both are reflected about x = x1 + 5 only, with no
        /// copy below a horizontal axis.
        /// </summary>
        private void DrawBoltOnWebBeamCad2(double x1, double y1, int LayerIndex)
        {
            //根据连接设计呈现绘图数据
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
            //螺栓直径、孔径、垫圈直径、垫圈厚度、螺母外接圆直径、螺母高度
            double WebBoltDia = ConnectionDesign.BoltedConnection.Bolt.GetBoltProp(SBCIBolted.WebBoltDia)[0];
            double FlangeBoltHoleDia = ConnectionDesign.BoltedConnection.Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[1];
            double WashDia = ConnectionDesign.BoltedConnection.Bolt.GetBoltProp(SBCIBolted.WebBoltDia)[2];
            double WashThi = ConnectionDesign.BoltedConnection.Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[3];
            double NutDia = ConnectionDesign.BoltedConnection.Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[4];
            double NutHei = ConnectionDesign.BoltedConnection.Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[5];

            // FBoltN, Fe2 and Fa2 are needed here only for the x1 shift, which keeps the web bolts
            // aligned with the flange bolts drawn from the same origin.
            int FBoltN = SBCIBolted.FBoltN;
            int WBoltNx = SBCIBolted.WBoltNx;
            int WBoltNy = SBCIBolted.WBoltNy;

            //假设模型左上角(x=0, y=0)，每条线的对齐方式都是相对中心对齐，每条线的起点和终点都必须是上-》下 , 左-》右
            
            AutoCAD.AcadPolyline line;
            AutoCAD.AcadCircle circle;
            AutoCAD.AcadLayers Layers = this.AcadDoc.Layers;       // 根据图纸的图层分配，保存图层到当前使用的图层
            // New entities go on this layer, which stays active after the method returns.
            this.AcadDoc.ActiveLayer = Layers.Item(LayerIndex);

            double y2 = y1;
            // Same horizontal shift as in the flange method, so x1 is the right end of the left
            // half.
            x1 = x1 + b + 150.0 + 50.0 + Fe2 + (FBoltN - 1) * Fa2 + Fe2;
            // y1 moves down by t plus half of h - h1. With h = 400, h1 = 300 and t = 12 it moves
            // 62 units down.
            y1 = y1 - t - (h - h1) / 2;
            // Rows step down by Wa1, starting We1 below the shifted y1. A count of zero or less
            // draws no bolts.
            for (int i = 1; i <= WBoltNy; i++)
            {
                // Columns step left by Wa2, starting 5 + We2 left of x1.
                for (int j = 1; j <= WBoltNx; j++)
                {
                    // Nine vertices give a closed octagon, since the ninth repeats the first. Its
                    // sides lie at ±0.5 d and its corners turn at ±0.16 d from the centre. With d
                    // = 20 the flats are 10 from the centre and the corners sit 3.2 off each axis.
                    var array3 = new double[27] {
                        x1 - 5 - We2 - (j - 1) * Wa2 + 0.5 * WebBoltDia, y1 - 0.16 * WebBoltDia - We1 - (i - 1) * Wa1, 0,
                        x1 - 5 - We2 - (j - 1) * Wa2 + 0.5 * WebBoltDia, y1 + 0.16 * WebBoltDia - We1 - (i - 1) * Wa1, 0,
                        x1 - 5 - We2 - (j - 1) * Wa2 + 0.16 * WebBoltDia, y1 + 0.5 * WebBoltDia - We1 - (i - 1) * Wa1, 0,
                        x1 - 5 - We2 - (j - 1) * Wa2 - 0.16 * WebBoltDia, y1 + 0.5 * WebBoltDia - We1 - (i - 1) * Wa1, 0,
                        x1 - 5 - We2 - (j - 1) * Wa2 - 0.5 * WebBoltDia, y1 + 0.16 * WebBoltDia - We1 - (i - 1) * Wa1, 0,
                        x1 - 5 - We2 - (j - 1) * Wa2 - 0.5 * WebBoltDia, y1 - 0.16 * WebBoltDia - We1 - (i - 1) * Wa1, 0,
                        x1 - 5 - We2 - (j - 1) * Wa2 - 0.16 * WebBoltDia, y1 - 0.5 * WebBoltDia - We1 - (i - 1) * Wa1, 0,
                        x1 - 5 - We2 - (j - 1) * Wa2 + 0.16 * WebBoltDia, y1 - 0.5 * WebBoltDia - We1 - (i - 1) * Wa1, 0,
                        x1 - 5 - We2 - (j - 1) * Wa2 + 0.5 * WebBoltDia, y1 - 0.16 * WebBoltDia - We1 - (i - 1) * Wa1, 0
                        };

                    line = this.AcadDoc.ModelSpace.AddPolyline(array3);
                    // The copy's centre is 2 * (x1 + 5) - (x1 - 5 - We2) = x1 + 15 + We2. With We2
                    // = 40, x1 - 45 becomes x1 + 55.
                    line.Mirror(new double[3]
                    {
                        x1 + 5.0,
                        y1,
                        0.0
                    }, new double[3]
                    {
                        x1 + 5.0,
                        y1 + 10.0,
                        0.0
                    });

                    // The same centre as the octagon, without the ± offsets.
                    var point1 = new double[3]
                    {
                        x1 - 5 - We2 - (j - 1) * Wa2,
                        y1 - We1 - (i - 1) * Wa1,
                        0.0
                    };
                    // The circle's radius is half of GetBoltProp index 2 for the web bolt key.
                    circle = this.AcadDoc.ModelSpace.AddCircle(point1, WashDia / 2);       // 添加圆 
                    // The circle gets the same single reflection about x1 + 5.
                    circle.Mirror(
                    new double[3] { x1 + 5.0, y1, 0.0 },
                    new double[3] { x1 + 5.0, y1 + 10.0, 0.0 }
                    );

                }
            }
        }


        private void DrawDimCad2(double x1, double y1, int LayerIndex)
        {
            //根据连接设计呈现绘图数据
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
            //螺栓直径、孔径、垫圈直径、垫圈厚度、螺母外接圆直径、螺母高度
            double FlangeBoltDia = ConnectionDesign.BoltedConnection.Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[0];
            double FlangeBoltHoleDia = ConnectionDesign.BoltedConnection.Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[1];
            double WashDia = ConnectionDesign.BoltedConnection.Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[2];
            double WashThi = ConnectionDesign.BoltedConnection.Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[3];
            double NutDia = ConnectionDesign.BoltedConnection.Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[4];
            double NutHei = ConnectionDesign.BoltedConnection.Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[5];

            int FBoltN = SBCIBolted.FBoltN;
            int WBoltNx = SBCIBolted.WBoltNx;
            int WBoltNy = SBCIBolted.WBoltNy;

            AutoCAD.AcadPolyline line;
            AutoCAD.AcadText text;
            AutoCAD.AcadLayers Layers = this.AcadDoc.Layers;       // 根据图纸的图层分配，保存图层到当前使用的图层
            this.AcadDoc.ActiveLayer = Layers.Item(LayerIndex);

            double y2 = y1;
            // Same horizontal shift as the bolt methods, so the ticks fall on the bolt centres.
            x1 = x1 + b + 150.0 + 50.0 + Fe2 + (FBoltN - 1) * Fa2 + Fe2;
            // The line sits t1 + WashThi + NutHei + 3 + 17 * Sc above the caller's y.
            y1 = y1 + t1 + WashThi + NutHei + 3.0 +17 * Sc ;
            //标注数值0标记
            var array4 = new double[6] { x1 , y1 + 2.0, 0.0,
                                         x1 , y1 - 2, 0.0};
            // Each tick is 4 units tall, centred on the line. This one marks the inner end at x1,
            // and its mirror copy lands at x1 + 10.
            line = this.AcadDoc.ModelSpace.AddPolyline(array4);
            line.Mirror(new double[3] { x1 + 5.0, y1, 0.0 }, new double[3] { x1 + 5.0, y1 + 10.0, 0.0 });
            //标注数值4标记
            var array5 = new double[6] { x1 - Fe2 - (FBoltN - 1) * Fa2 - Fe2, y1 + 2.0, 0.0,
                                         x1 - Fe2 - (FBoltN - 1) * Fa2 - Fe2, y1 - 2, 0.0};
            // Tick at the outer end of the left row, x1 - 2 * Fe2 - (FBoltN - 1) * Fa2.
            line = this.AcadDoc.ModelSpace.AddPolyline(array5);
            line.Mirror(new double[3] { x1 + 5.0, y1, 0.0 }, new double[3] { x1 + 5.0, y1 + 10.0, 0.0 });
            //标注标尺
            var array2 = new double[6] { x1, y1, 0.0,
                                         x1 - Fe2 - (FBoltN - 1) * Fa2 - Fe2,y1 , 0.0};
            // Baseline between the two end ticks. Its reflection covers the right half.
            line = this.AcadDoc.ModelSpace.AddPolyline(array2);
            line.Mirror(new double[3] { x1 + 5.0, y1, 0.0 }, new double[3] { x1 + 5.0, y1 + 10.0, 0.0 });

            //标注其余竖标记
            for (int k = 1; k <= FBoltN; k++)
            {
                // A tick at each bolt centre, at the same x the flange method uses, each reflected
                // to the right half.
                var array1 = new double[6] { x1 - Fe2 - (k - 1) * Fa2 , y1 + 2.0, 0.0,
                                              x1 - Fe2 - (k - 1) * Fa2, y1 - 2, 0.0};
                line = this.AcadDoc.ModelSpace.AddPolyline(array1);
                line.Mirror(new double[3] { x1 + 5.0, y1, 0.0 }, new double[3] { x1 + 5.0, y1 + 10.0, 0.0 });
            }

            //尺寸标记
            for (int k = 1; k <= FBoltN; k++)
            {
                //标注立板螺距                
                if (k == 1) { text = this.AcadDoc.ModelSpace.AddText(Fe2.ToString(), new double[3] { x1 - Fe2 / 2, y1 + 10, 0.0 }, 17.0); }
                // Together with the k == 1 line, this puts each gap value near its midpoint. With
                // Fe2 = 50, Fa2 = 80 and FBoltN = 3, 50 goes at x1 - 25, 80 at x1 - 90 and x1 -
                // 170, and 50 at x1 - 235. With FBoltN = 1, both Fe2 labels are written and no Fa2
                // label.
                if (k == FBoltN) { text = this.AcadDoc.ModelSpace.AddText(Fe2.ToString(), new double[3] { x1 - Fe2 - (k - 1) * Fa2 - Fe2 / 2, y1 + 10, 0.0 }, 17.0); }
                // The Fa2 label for bolt k sits halfway between bolt k - 1 and bolt k. Text height
                // is 17.
                if (k != 1) { text = this.AcadDoc.ModelSpace.AddText(Fa2.ToString(), new double[3] { x1 - Fe2 - (k - 1) * Fa2 + Fa2 / 2, y1 + 10, 0.0 }, 17.0); }
            }

            //布置上横板螺距
            for (int k = 1; k <= FBoltN; k++)
            {

                // The right-half labels are placed at the reflected positions directly rather than
                // mirrored. With the same numbers they land at x1 + 35, x1 + 100, x1 + 180 and x1
                // + 245, which are 2 * (x1 + 5) minus the left positions.
                if (k == 1) { text = this.AcadDoc.ModelSpace.AddText(Fe2.ToString(), new double[3] { x1 + 10 + Fe2 / 2, y1 + 10, 0.0 }, 17.0); }
                if (k == FBoltN) { text = this.AcadDoc.ModelSpace.AddText(Fe2.ToString(), new double[3] { x1 + 10 + Fe2 + (k - 1) * Fa2 + Fe2 / 2, y1 + 10, 0.0 }, 17.0); }
                if (k != 1) { text = this.AcadDoc.ModelSpace.AddText(Fa2.ToString(), new double[3] { x1 + 10 + Fe2 + (k - 1) * Fa2 - Fa2 / 2, y1 + 10, 0.0 }, 17.0); }


            }

            //布置下横板螺距
            y1 = y1 + 40;

            // End tick of the upper overall line at the far left. This line and its ticks span
            // both halves, so they are not reflected.
            var array3 = new double[6] { x1 - Fe2 - (FBoltN - 1) * Fa2 - Fe2, y1 + 2.0, 0.0,
                                       x1 - Fe2 - (FBoltN - 1) * Fa2 - Fe2,y1 - 2, 0.0};
            line = this.AcadDoc.ModelSpace.AddPolyline(array3);

            var array4_x = new double[6] { x1 + 10 + Fe2 + (FBoltN - 1) * Fa2 + Fe2, y1 + 2.0, 0.0,
                                       x1 + 10 + Fe2 + (FBoltN - 1) * Fa2 + Fe2,y1 - 2, 0.0};
            // End tick at the far right, x1 + 10 + 2 * Fe2 + (FBoltN - 1) * Fa2.
            line = this.AcadDoc.ModelSpace.AddPolyline(array4_x);

            var array4_y = new double[6] { x1 - Fe2 - (FBoltN - 1) * Fa2 - Fe2, y1, 0.0,
                                       x1 + 10 + Fe2 + (FBoltN - 1) * Fa2 + Fe2,y1, 0.0};
            // The overall line joins the two outer ticks.
            line = this.AcadDoc.ModelSpace.AddPolyline(array4_y);

            // Overall length is both rows plus the gap. For example, Fe2 = 50, Fa2 = 80 and FBoltN
            // = 3 give 2 * (50 + 160 + 50) + 10 = 530.
            double extr = 2 * (Fe2 + (FBoltN - 1) * Fa2 + Fe2) + 10;
            // The insertion point x1 + 5 lies on the mirror axis, which is the midpoint between
            // the two outer ticks.
            text = this.AcadDoc.ModelSpace.AddText(extr.ToString(), new double[3] { x1 + 5, y1 + 10, 0.0 }, 17.0);
        }


        /// <summary>
        /// Draws a plate outline b1 tall and as wide as both bolt halves plus the 10-unit gap, with
        /// two rows of FBoltN holes on the left half, each mirrored to the right half.
        /// </summary>
        private void DrawP1(double x1, double y1, int LayerIndex) 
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
            //螺栓直径、孔径、垫圈直径、垫圈厚度、螺母外接圆直径、螺母高度
            double FlangeBoltDia = ConnectionDesign.BoltedConnection.Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[0];
            double FlangeBoltHoleDia = ConnectionDesign.BoltedConnection.Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[1];
            double WashDia = ConnectionDesign.BoltedConnection.Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[2];
            double WashThi = ConnectionDesign.BoltedConnection.Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[3];
            double NutDia = ConnectionDesign.BoltedConnection.Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[4];
            double NutHei = ConnectionDesign.BoltedConnection.Bolt.GetBoltProp(SBCIBolted.FlangeBoltDia)[5];

            int FBoltN = SBCIBolted.FBoltN;
            int WBoltNx = SBCIBolted.WBoltNx;
            int WBoltNy = SBCIBolted.WBoltNy;

            double Fd = 0;
            // If the returned string does not parse, TryParse leaves Fd at 0, and the holes are
            // then drawn with radius 0.
            double.TryParse(ConnectionDesign.BoltedConnection.Bolt.GetHoleDia(SBCIBolted.FlangeBoltDia), out Fd);

            AutoCAD.AcadPolyline line;
            AutoCAD.AcadCircle circle;
            AutoCAD.AcadText text;
            AutoCAD.AcadLayers Layers = this.AcadDoc.Layers;       // 根据图纸的图层分配，保存图层到当前使用的图层
            this.AcadDoc.ActiveLayer = Layers.Item(LayerIndex);

            // The plate's top edge is placed below the caller's y by the section depths t + h + t
            // + t1, the nut and washer sizes, and fixed offsets of 3, 17, 40 and 150.
            y1 = y1 - t - h - t - t1 - WashThi - NutHei - 3.0 - 17 - 40 - 150;
            // Five vertices, the last repeating the first, close the rectangle. Its width matches
            // the overall dimension: with Fe2 = 50, Fa2 = 80 and FBoltN = 3 the plate is 530 wide.
            var array1 = new double[15] { x1, y1,0.0, 
                                          x1+2*(Fe2+(FBoltN-1)*Fa2+Fe2)+10, y1,0.0,
                                          x1+2*(Fe2+(FBoltN-1)*Fa2+Fe2)+10, y1-b1,0.0,
                                          x1, y1-b1,0.0,
                                          x1, y1,0.0,
            };
            line = this.AcadDoc.ModelSpace.AddPolyline(array1);


            // Two hole rows: the first lies Fe1 below the top edge and the second Fa1 further
            // down.
            for (int j = 1; j <= 2; j++)
            {
                // Holes step right by Fa2, starting Fe2 in from the left edge.
                for (int k = 1; k <= FBoltN; k++)
                {
                    double[] point = new double[3] { x1 + Fe2 + (k - 1) * Fa2, y1 - Fe1 - (j - 1) * Fa1,0.0 };//螺栓中点坐标（Fd,Fe1+(j-1)*Fa1）
                    // The circle radius is half the parsed hole diameter.
                    circle = this.AcadDoc.ModelSpace.AddCircle(point, Fd/2);       // 添加圆 
                    // The axis is x1 + 2 * Fe2 + (FBoltN - 1) * Fa2 + 5, which is half the plate
                    // width. With the numbers above it is x1 + 265, so the hole at x1 + 50 is
                    // copied to x1 + 480, Fe2 in from the right edge.
                    circle.Mirror(
                    new double[3] { x1 + Fe2 + (FBoltN - 1) * Fa2 + Fe2 + 5, y1, 0.0 },
                    new double[3] { x1 + Fe2 + (FBoltN - 1) * Fa2 + Fe2 + 5, y1 + 10.0, 0.0 }
                    );
                }

            }

        }


       }

       

       
}
