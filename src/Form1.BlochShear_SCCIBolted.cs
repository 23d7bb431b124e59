/*
 * Draws two block-shear diagrams for a bolted splice, one for the flange and one for the web
 * plate, and saves each as a PNG; a third method saves a panel's rendered image. Each drawing
 * method reads dimensions from SCCIBolted and a hole diameter from Bolt.GetBoltProp, multiplies
 * every length by Sc, and sizes a bitmap from those scaled lengths. It then centres the part
 * horizontally, outlines it, and draws each bolt hole as a circle. Next it traces the shear path
 * and labels it "Ant" and "Anv" before saving to ImagePath. Both drawing methods store their
 * Graphics in the field g1, so after a call g1 refers to that call's bitmap.
 */
using System;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;
using ConnectionDesign.BoltedConnection;
using ConnectionDesign.BoltedConnection.ColumnToColumn;

namespace ConnectionDesign
{
    public partial class Form1 : Form
    {


        /// <summary>
        /// Draws the flange as a rectangle of width b with mirrored upper and lower bolt groups;
        /// the incoming x1 is replaced by a value that centres the flange, and y1 is the top offset
        /// of the outline.
        /// </summary>
        private void DrawBlochShearFlange_SCCIBolted(float Sc, float x1, float y1, string ImagePath)
        {
            //*********************************************
            // OFFSET DIMENSIONS IN STEPS OF 50mm
            //YOU CAN INCREASE THESE VALUES TO ENLARGE DRAWINGS AREA
            //*********************************************
            float b, t, h, s, b1, t1, s1, h1, t2, b2, Fe1, Fe2, Fa1, Fa2, We1, We2, Wa1, Wa2, d, T, Rt, Rs, D, H, W, Bf;
            // Every model dimension is multiplied by Sc so that all later coordinates and the
            // bitmap size are in drawing pixels.
            b = (float)SCCIBolted.b_one * Sc;            //Flange Width of Primary Beam
            t = (float)SCCIBolted.t_one * Sc;            //Flange Thickness of Primary Beam
            h = (float)SCCIBolted.h_one * Sc;            //Flange Height of Primary Beam 
            s = (float)SCCIBolted.s_one * Sc;           //Gap Between Two Primary Beam

            b1 = (float)SCCIBolted.b1 * Sc;
            t1 = (float)SCCIBolted.t1 * Sc;
            s1 = (float)SCCIBolted.s1 * Sc;
            h1 = (float)SCCIBolted.h1 * Sc;
            t2 = (float)SCCIBolted.t2 * Sc;
            b2 = (float)SCCIBolted.b2 * Sc;
            Fe1 = (float)SCCIBolted.Fe1 * Sc;
            Fe2 = (float)SCCIBolted.Fe2 * Sc;
            Fa1 = (float)SCCIBolted.Fa1 * Sc;
            Fa2 = (float)SCCIBolted.Fa2 * Sc;
            We1 = (float)SCCIBolted.We1 * Sc;
            We2 = (float)SCCIBolted.We2 * Sc;
            Wa1 = (float)SCCIBolted.Wa1 * Sc;
            Wa2 = (float)SCCIBolted.Wa2 * Sc;
            // Element 0 of the bolt property array is the diameter used for every hole circle
            // drawn below.
            d = (float)Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[0] * Sc;
            T = (float)Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[1] * Sc;
            Rt = (float)Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[2] * Sc;
            Rs = (float)Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[3] * Sc;
            D = (float)Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[4] * Sc;
            H = (float)Bolt.GetBoltProp(SCCIBolted.FlangeBoltDia)[5] * Sc;
            int N, M;
            // N sets the number of hole columns along the flange and M the total rows across both
            // halves; the casts drop any fraction.
            N = (int)SCCIBolted.FBoltN_Along;
            M = (int)SCCIBolted.FBoltN_Accross;
            //Calculates the Image Width
            int W1 = 2 * Convert.ToInt32((50f * Sc) + Fe2 + ((N - 1) * Fa2) + Fe2 + (50f * Sc));
            // Height stacks three 50*Sc margins with b1 and b2; Convert.ToInt32 rounds to the
            // nearest integer rather than truncating.
            int H1 = Convert.ToInt32((50f * Sc) + b1 + (50f * Sc) + b2 + (50f * Sc));
            //Set Image Width and Height as per the required size
            Bitmap bitmapOne = new Bitmap(W1, H1);
            g1 = Graphics.FromImage(bitmapOne);
            g1.Clear(Color.White); // Background
            g1.SmoothingMode = SmoothingMode.AntiAlias;
            g1.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
            //*******************************************
            //DEFINING BRUSH, FONTS AND PEN THICKNESS
            //*******************************************
            Pen pen3 = new Pen(Color.FromArgb(42, 85, 255), 1);
            Font font = new Font("Arial", 15f * Sc);
            Brush customColour = new SolidBrush(Color.FromArgb(180, 180, 180));
            Pen pen4 = new Pen(Color.YellowGreen, 1f);
            pen4.DashStyle = DashStyle.Dash; ;
            //*******************************************
            //DRAWING START
            //*******************************************
            //Setting The Origin Point
            x1 = (0.5f) * W1 - ((Fe2 + ((N - 1) * Fa2) + Fe2) * 0.5f);
            PointF point1, point2, point3, point4;
            float yOrigin = y1;

            //To Draw Beam
            point1 = new PointF(x1, y1);
            point2 = new PointF(x1 + Fe2 + ((N - 1) * Fa2) + Fe2, y1);
            point3 = new PointF(x1 + Fe2 + ((N - 1) * Fa2) + Fe2, y1 + b);
            point4 = new PointF(x1, y1 + b);

            g1.DrawLines(pen3, new PointF[] { point1, point2, point3, point4, point1 });
            //To Draw Web Line
            point1 = new PointF(x1, y1 + (0.5f * b) - (0.5f * s));
            point2 = new PointF(x1 + Fe2 + ((N - 1) * Fa2) + Fe2, y1 + (0.5f * b) - (0.5f * s));
            g1.DrawLines(pen4, new PointF[] { point1, point2 });
            point1 = new PointF(x1, y1 + (0.5f * b) + (0.5f * s));
            point2 = new PointF(x1 + Fe2 + ((N - 1) * Fa2) + Fe2, y1 + (0.5f * b) + (0.5f * s));
            g1.DrawLines(pen4, new PointF[] { point1, point2 });

            

            //*******************************************
            //DRAWING CIRCLES FOR Upper HALF
            //*******************************************
            float p3;
            // Moves the edge distance Fe1, which is measured across the b1 width, into the b-wide
            // outline; e.g. Fe1=50, b1=300, b=250 gives p3=25.
            p3 = Fe1 - ((b1 - b) * 0.5f);
            // M/2 is integer division, so an odd M draws one row fewer than M in total; e.g. M=5
            // gives two rows per half.
            for (int j = 1; j <= (M / 2); j++)
            {
                for (int i = 0; i <= (N - 1); i++)
                {
                    // DrawEllipse takes the bounding box's top-left corner, so d/2 is subtracted
                    // to centre each circle on its bolt position.
                    g1.DrawEllipse(pen3, x1 + Fe2 + (i * Fa2) - (0.5f * d), y1 + p3 + ((j - 1) * Fa1) - (0.5f * d), d, d);
                }
            }
            // Shifting y1 to the bottom edge lets the lower group mirror the upper one by
            // subtracting the same offsets.
            y1 = y1 + b;
            //DRAWING CIRCLES FOR LOWER HALF
            for (int j = 1; j <= (M / 2); j++)
            {
                for (int i = 0; i <= (N - 1); i++)
                {
                    g1.DrawEllipse(pen3, x1 + Fe2 + (i * Fa2) - (0.5f * d), y1 - p3 - ((j - 1) * Fa1) - (0.5f * d), d, d);
                }
            }
            //*******************************************
            //Drawing Zone For Shear CritialPath
            //*******************************************
            y1 = yOrigin;

            //DIMENSION LINES  
            //Position Offsets
            Pen pen5 = new Pen(Color.Yellow, 1f);

            //Yellow Line                                  
            point1 = new PointF(x1, y1 + p3 + ((M * 0.5f - 1) * Fa1));
            // The path runs along the innermost upper row and then up to the top edge at the last
            // column; with M=4, p3=25 and Fa1=60 its level is y1+85, matching row 2.
            point2 = new PointF(x1 + Fe2 + ((N - 1) * Fa2), y1 + p3 + ((M * 0.5f - 1) * Fa1));
            point3 = new PointF(x1 + Fe2 + ((N - 1) * Fa2), y1);
            g1.DrawLines(pen5, new PointF[] { point1, point2, point3 });
            point1 = new PointF(x1 + Fe2 + ((N - 1) * Fa2), y1 - (20f * Sc));
            // "Ant" sits 20*Sc above where the path meets the top edge.
            g1.DrawString("Ant", font, customColour, point1);
            // "Anv" is placed 20*Sc left of the horizontal leg's start.
            point1 = new PointF(x1 - (20f * Sc), y1 + p3 + ((M * 0.5f - 1) * Fa1));
            g1.DrawString("Anv", font, customColour, point1);


            //*******************************************
            //Image Export & Save
            //*******************************************
            bitmapOne.Save(ImagePath, System.Drawing.Imaging.ImageFormat.Png);
        }

        /// <summary>
        /// Draws the web plate as an h1-tall rectangle holding a full M-by-N1 grid of holes, using
        /// the web bolt diameter and the We/Wa spacings.
        /// </summary>
        private void DrawBlochWebP_SCCIBolted(float Sc, float x1, float y1, string ImagePath)
        {
            //*********************************************
            // OFFSET DIMENSIONS IN STEPS OF 50mm
            //YOU CAN INCREASE THESE VALUES TO ENLARGE DRAWINGS AREA
            //*********************************************
            float b, t, h, s, b1, t1, s1, h1, t2, b2, Fe1, Fe2, Fa1, Fa2, We1, We2, Wa1, Wa2, d, T, Rt, Rs, D, H, W, Bf;
            b = (float)SCCIBolted.b_one * Sc;            //Flange Width of Primary Beam
            t = (float)SCCIBolted.t_one * Sc;            //Flange Thickness of Primary Beam
            h = (float)SCCIBolted.h_one * Sc;            //Flange Height of Primary Beam 
            s = (float)SCCIBolted.s_one * Sc;           //Gap Between Two Primary Beam

            b1 = (float)SCCIBolted.b1 * Sc;
            t1 = (float)SCCIBolted.t1 * Sc;
            s1 = (float)SCCIBolted.s1 * Sc;
            h1 = (float)SCCIBolted.h1 * Sc;
            t2 = (float)SCCIBolted.t2 * Sc;
            b2 = (float)SCCIBolted.b2 * Sc;
            Fe1 = (float)SCCIBolted.Fe1 * Sc;
            Fe2 = (float)SCCIBolted.Fe2 * Sc;
            Fa1 = (float)SCCIBolted.Fa1 * Sc;
            Fa2 = (float)SCCIBolted.Fa2 * Sc;
            We1 = (float)SCCIBolted.We1 * Sc;
            We2 = (float)SCCIBolted.We2 * Sc;
            Wa1 = (float)SCCIBolted.Wa1 * Sc;
            Wa2 = (float)SCCIBolted.Wa2 * Sc;
            d = (float)Bolt.GetBoltProp(SCCIBolted.WebBoltDia)[0] * Sc;
            T = (float)Bolt.GetBoltProp(SCCIBolted.WebBoltDia)[1] * Sc;
            Rt = (float)Bolt.GetBoltProp(SCCIBolted.WebBoltDia)[2] * Sc;
            Rs = (float)Bolt.GetBoltProp(SCCIBolted.WebBoltDia)[3] * Sc;
            D = (float)Bolt.GetBoltProp(SCCIBolted.WebBoltDia)[4] * Sc;
            H = (float)Bolt.GetBoltProp(SCCIBolted.WebBoltDia)[5] * Sc;

            int N, N1, M;
            N = (int)SCCIBolted.FBoltN_Along;
            N1 = (int)SCCIBolted.WBoltN_Along;
            M = (int)SCCIBolted.WBoltN_Accross;
            //Calculates the Image Width
            int W1 = 2 * Convert.ToInt32((50f * Sc) + We2 + ((N1 - 1) * Wa2) + We2 + (50f * Sc));
            // y1 serves as both the top and the bottom margin around the h1-tall plate.
            int H1 = Convert.ToInt32(y1 + h1 + y1);
            //Set Image Width and Height as per the required size
            Bitmap bitmapOne = new Bitmap(W1, H1);
            g1 = Graphics.FromImage(bitmapOne);
            g1.Clear(Color.White); // Background
            g1.SmoothingMode = SmoothingMode.AntiAlias;
            g1.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias;
            //*******************************************
            //DEFINING BRUSH, FONTS AND PEN THICKNESS
            //*******************************************
            Pen pen3 = new Pen(Color.FromArgb(255, 170, 42), 1);
            Font font = new Font("Arial", 15f * Sc);
            Brush customColour = new SolidBrush(Color.FromArgb(180, 180, 180));
            Pen pen4 = new Pen(Color.YellowGreen, 1f);
            pen4.DashStyle = DashStyle.Dash;
            //*******************************************
            //DRAWING START
            //*******************************************
            //Setting The Origin Point
            x1 = (0.5f) * W1 - ((We2 + ((N1 - 1) * Wa2) + We2) * 0.5f);
            PointF point1, point2, point3, point4;

            //To Draw Web Plate
            point1 = new PointF(x1, y1);
            // The outline's width is We2 + (N1-1)*Wa2 + We2, and its height is h1.
            point2 = new PointF(x1 + We2 + ((N1 - 1) * Wa2) + We2, y1);
            point3 = new PointF(x1 + We2 + ((N1 - 1) * Wa2) + We2, y1 + h1);
            point4 = new PointF(x1, y1 + h1);
            g1.DrawLines(pen3, new PointF[] { point1, point2, point3, point4, point1 });

            //******************************************
            //DRAWING CIRCLES 
            //******************************************
            for (int j = 1; j <= M; j++)
            {
                // Unlike the flange, every row of holes is drawn rather than two mirrored halves.
                for (int i = 1; i <= N1; i++)
                {
                    // The first hole centre is We2 from the left edge and We1 from the top,
                    // stepping by Wa2 along and Wa1 down.
                    g1.DrawEllipse(pen3, x1 + We2 + ((i - 1) * Wa2) - 0.5f * d, y1 + We1 + ((j - 1) * Wa1) - 0.5f * d, d, d);
                }
            }
            //*******************************************
            //DIMENSION LINES  
            //*******************************************
            //Position Offsets
            //Yellow Line                            
            point1 = new PointF(x1 + We2, y1);
            // The dashed path drops from the top edge at the first column to the first row, then
            // runs right to the plate's far edge.
            point2 = new PointF(x1 + We2, y1 + We1);
            point3 = new PointF(x1 + We2 + ((N1 - 1) * Wa2) + We2, y1 + We1);
            g1.DrawLines(pen4, new PointF[] { point1, point2, point3 });
            // Places "Anv" midway between the last two columns, 7*Sc below the path; e.g. N1=3,
            // Wa2=70 puts it at We2+105 from the plate's left edge.
            point1 = new PointF(x1 + We2 + ((N1 - 2) * Wa2) + 0.5f * Wa2, y1 + We1 + (7f * Sc));
            g1.DrawString("Anv", font, customColour, point1);
            // "Ant" sits 20*Sc above the vertical leg's top.
            point1 = new PointF(x1 + We2, y1 - (20f * Sc));
            g1.DrawString("Ant", font, customColour, point1);

            //*******************************************
            //Image Export & Save
            //*******************************************
            bitmapOne.Save(ImagePath, System.Drawing.Imaging.ImageFormat.Png);
        }

        /// <summary>
        /// Captures a panel's current on-screen appearance and writes it to filePath as a PNG.
        /// </summary>
        private void SavePanelAsPng_SCCIBolted(Panel panel, string filePath)
        {
            // The using block disposes the bitmap once it has been saved.
            using (Bitmap bitmap = new Bitmap(panel.Width, panel.Height))
            {
                // DrawToBitmap renders the panel and its child controls into the whole bitmap,
                // which has the panel's size.
                panel.DrawToBitmap(bitmap, new Rectangle(0, 0, bitmap.Width, bitmap.Height));
                bitmap.Save(filePath, System.Drawing.Imaging.ImageFormat.Png);
            }
        }
    }
}
