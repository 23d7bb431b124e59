/*
 * Builds a Word design report for a bolted beam splice that uses flange and web cover plates, and
 * checks each plate and bolt group as it goes. Geometry comes from SBCIBolted and material from
 * Mat, and both are converted to tonne and metre units. The code then derives the design moment
 * and shear, splits them into flange and web shares, and runs a fixed sequence of spacing, slip,
 * bearing, tearout, block shear, tension, compression, compactness and interaction checks. Each
 * check writes an App or N.A line and, on failure, appends a note to the Report field. Forces such
 * as Vu, T, T1, T2, Mw and Pw are computed in earlier sections and reused later, so the sections
 * must keep their order.
 */
using ETABSv1;
using System;
using System.Linq;
using System.Windows.Forms;
using System.Drawing;
using Microsoft.Office.Interop.Word;
using Shapes = Microsoft.Office.Interop.Word.Shapes;
using ConnectionDesign.BoltedConnection;

namespace ConnectionDesign
{
    public partial class Form1 : Form
    {
        #region Word
        /// <summary>
        /// Runs top to bottom with no early return, so a failed check never stops the report.
        /// Within this method, Report is only ever appended in failure branches. After it finishes,
        /// Report lists every failed check, with one line per failing comparison. Several failures
        /// of the same kind therefore give repeated lines.
        /// </summary>
        private void createReportForSBCIBolted()
        {
            // Report is cleared first so that failure notes from an earlier run are not mixed with
            // this one.
            Report = "";
            // The waiting text stays on the label until it is cleared just before Word is shown at
            // the end.
            label72.Text = "Wait ....";


            // A new Word instance and blank document are created on every call. The Create*
            // helpers below receive no document argument. WordApp and WordDoc are released and set
            // to null at the end.
            WordApp = new Microsoft.Office.Interop.Word.Application();
            WordDoc = WordApp.Documents.Add();

            string AppMemoRes;
            string x, x2, h;
            // After the conversions below, forces are in tonnes, lengths in metres and stresses in
            // t/m², so products such as Z*Fy come out directly in t·m.
            double Fy, L, La, Fu, W, Pu, Z, Mr, Vr, Vu, Mu, Mw, Pf, Pw, T, T1, T2;
            // Plate strengths are printed as kg/cm², and one kg/cm² equals 10 t/m². For example,
            // PlateFy = 2400 gives Fy = 24000 t/m².
            Fy = Mat.PlateFy * 10;
            // The millimetre input is converted to metres. W (kg/m) and Pu (kg) below are divided
            // by 1000 in the same way, giving t/m and t.
            L = SBCIBolted.L * 0.001;
            La = SBCIBolted.La * 0.001;
            Fu = Mat.PlateFu * 10;
            W = SBCIBolted.W * 0.001;
            Pu = SBCIBolted.Pu * 0.001;
            // cm³ times 1e-6 gives m³, so that Mr = Z*Fy is in t·m.
            Z = SBCIBolted.GetZ() * 1e-06;
            PageSetup pageSetup = WordDoc.PageSetup;
            pageSetup.PaperSize = Microsoft.Office.Interop.Word.WdPaperSize.wdPaperA4;


            CreateHeader(1, "طراحی وصله پیچی");
            CreateFooter(1);
            //insert the image 
            string tempImagePath = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "panelDrawing.png");
            // The temp file name is fixed, so each run overwrites the previous image before it is
            // embedded.
            SavePanelAsPng(DrawPanel, tempImagePath);
            // The picture is not linked and is saved inside the document. Range(0,0) puts it at
            // the very start of the body, ahead of the headings added after it.
            Microsoft.Office.Interop.Word.InlineShape newInLineShape = WordDoc.InlineShapes.AddPicture(tempImagePath, false, true, WordDoc.Range(0, 0));
            CreateEmptyParagraph(1);
            CreateHeading(Color.Black, Microsoft.Office.Interop.Word.WdBuiltinStyle.wdStyleHeading1,
                 "B Titr", 14, "طراحی وصله پیچی تیر - ورق روسری و زیرسری");
            CreateHeading(Color.Blue, Microsoft.Office.Interop.Word.WdBuiltinStyle.wdStyleHeading2,
               "B Zar", 12, " مشخصات هندسی تیر و ورقهای وصله");
            Paragraph ps = WordDoc.Paragraphs.Add();
            CreateParagraph("B Nazanin", 11, ps, "مشخصات تیر ");
            // The raw input values are printed here without the unit conversions applied above.
            x = "b=" + SBCIBolted.b + " ,t_f=" + SBCIBolted.t + " ,h=" + SBCIBolted.h + " ,s=" + SBCIBolted.s + " ,L=" + SBCIBolted.L + " ,l_a=" + SBCIBolted.La + " ,d=" + SBCIBolted.GetHeight();
            CreateMath( x);
            Paragraph ps1 = WordDoc.Paragraphs.Add();
            CreateParagraph("B Nazanin", 11, ps1, "مشخصات ورق وصله بال و جان ");
            // The printed A_1 product is the same b1*t1 that later sets the flange force split
            // between plate 1 and plate 2.
            x = "b_f1=" + SBCIBolted.b1 + " ,t_f1=" + SBCIBolted.t1+" ,A_1=b_f1 t_f1=" + SBCIBolted.b1 * SBCIBolted.t1;
            CreateMath( x);
            // There are two web plates, so the printed web plate area is doubled.
            x = "h_w =" + SBCIBolted.h1 + " ,t_w =" + SBCIBolted.s1 + " ,b_w =" + SBCIBolted.Getbw()+" ,A_w1 = 2h_w t_w =" + 2*SBCIBolted.h1*SBCIBolted.s1;
            CreateMath( x);
            x = "b_f2=" + SBCIBolted.b2 + " ,t_f2=" + SBCIBolted.t2+" ,A_2=2*b_f2 t_f2=" + 2*SBCIBolted.b2*SBCIBolted.t2;
            CreateMath( x);
            Paragraph ps2 = WordDoc.Paragraphs.Add();
            CreateParagraph("B Nazanin", 11, ps2, "مشخصات بولتها ");
            // The value printed as d_b is the hole diameter from GetHoleDia, not the bolt diameter
            // used in the spacing checks.
            x = "Bolt " + SBCIBolted.Tb + " " + SBCIBolted.FlangeBoltDia + " For Flange => d_b=" + Bolt.GetHoleDia(SBCIBolted.FlangeBoltDia)
                + "  ,Bolt " + SBCIBolted.Tb + " " + SBCIBolted.WebBoltDia + " For Web=>d_b=" + Bolt.GetHoleDia(SBCIBolted.WebBoltDia);
            CreateMath( x);

            #region Form Calculation (I,...

            x= "I=(bt_f^3)/6+(bt_f)/2 〖(h+t_f)〗^2+(h^3 s)/12=" + SBCIBolted.GetI() + " cm^4 ";
            x2= "  ,I_f=(bt_f^3)/6+(bt_f)/2 〖(h+t_f)〗^2=" + SBCIBolted.GetIf() + " cm^4 ";
            CreateMath( x+x2);
            h= "I_w=(h^3 s)/12=" + SBCIBolted.GetIw() + " cm^4";

            CreateMath( h);

            x = "Z=bt_f (h+t_f)+h^2/4 s=" + SBCIBolted.GetZ() + " cm^3";
            CreateMath( x);
            // This gross area expression is the same one used as the denominator of the flange
            // share of axial force further down.
            x = "A_f=2*(bt_f )=" + 2 * SBCIBolted.b * SBCIBolted.t + " ,A_w=hs=" + SBCIBolted.h * SBCIBolted.s + " ,A=2A_f+A_w=" + (2 * SBCIBolted.b * SBCIBolted.t + SBCIBolted.h * SBCIBolted.s);
            CreateMath( x);

            CreateHeading(Color.Blue, Microsoft.Office.Interop.Word.WdBuiltinStyle.wdStyleHeading2,
               "B Zar", 12, "مصالح");
            AppMemoRes ="F_y=" + Mat.PlateFy + " kg/cm^2   ,Fu=" + Mat.PlateFu + " kg/cm^2    ,(plate and profile)";
            CreateMath( AppMemoRes);

            CreateHeading(Color.Blue, Microsoft.Office.Interop.Word.WdBuiltinStyle.wdStyleHeading2,
                 "B Zar", 12, "نیروهای طراحی");

            Paragraph ps4 = WordDoc.Paragraphs.Add();
            CreateParagraph("B Nazanin", 11, ps4, "لنگر خمشی، نیروی محوری( ترکیب بار متعارف ) ، نیروی برشی و بار ثقلی ضریب دار ");
            // Worked example: Ry = 1.15, Z = 1000 cm³ (0.001 m³) and Fy = 24000 give
            // 1.1*1.15*0.001*24000 = 30.36, which rounds to Mr = 30.4 t·m.
            Mr = Math.Round(1.1 * Mat.Ry * Z * Fy, 1);
            // The shear is taken from the probable moments at both ends plus half the span load.
            // With Mr = 30 t·m, L = 6 m and W = 2 t/m this gives 2*30/6 + 2*6/2 = 16 t.
            Vr = Math.Round(2 * Mr / L + W * L / 2, 1);
            AppMemoRes ="M_r=1.1R_y Zf_y="+Mr+" T.m  ,R_y="+Mat.Ry+"  ,V_r=(2M_p)/L+wL/2="+ Vr+" T";
            CreateMath(AppMemoRes);
            AppMemoRes = "W="+SBCIBolted.W+" kg/m  ,P_u="+SBCIBolted.Pu+" kg";
            CreateMath( AppMemoRes);

            // Both values are reduced to the splice location at distance La. With La = 0.4 m and
            // the numbers above, Mu = 30 - 2*0.16/2 = 29.84, which rounds to 29.8, and Vu = 16 -
            // 0.8 = 15.2.
            Mu = Math.Round(Mr - W * Math.Pow(La, 2) / 2, 1);
            Vu = Math.Round(Vr - W * La, 1);
            x = "M_u=M_r-(w〖l_a〗^2)/2=" + Mu + " T.m";
            x2= "  ,V_u=V_r-wl_a=" + Vu + " T";
            CreateMath(x+x2);

            x = "check if V_u≥(0.3f_y A_w=" + (0.3 * Fy * SBCIBolted.h * SBCIBolted.s * 0.001 * 0.001) + " T)";
            // The shear is floored at 0.3*Fy*h*s, with mm² taken to m². For h = 300, s = 8 and Fy
            // = 24000 this is 0.3*24000*0.0024 = 17.28 t. A Vu of 15.2 would therefore be raised
            // to 17.28.
            if (Vu >= 0.3 * Fy * SBCIBolted.h * SBCIBolted.s * 0.001 * 0.001)
                x2="  ⟹ V_u=" + Vu + " T";
            else
            {
                // Vu is overwritten, not just printed, so every later shear check uses the floored
                // value.
                Vu = 0.3 * Fy * SBCIBolted.h * SBCIBolted.s * 0.001 * 0.001;
                x2= "  ⟹ V_u=" + (0.3 * Fy * SBCIBolted.h * SBCIBolted.s * 0.001 * 0.001) + " T";

            }
            CreateMath(x + x2);
            #endregion

            #region Insert P1 Image

            // The second drawing goes to its own fixed temp file. It is inserted into a new
            // paragraph at the end of the content, not at the start like the first image.
            string tempImagePath2 = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "panel1Drawing.png");
            SavePanel1AsPng(DrawPanel1, tempImagePath2);
            Paragraph ps5 = WordDoc.Content.Paragraphs.Add();

            InlineShape newInLineShape2 = WordDoc.InlineShapes.AddPicture(tempImagePath2, false, true, ps5.Range);

            CreateEmptyParagraph(1);
            CreateHeading(Color.Blue, Microsoft.Office.Interop.Word.WdBuiltinStyle.wdStyleHeading3,
               "B Zar", 12, "نیروهای طراحی ورق بال");

            Paragraph ps11 = WordDoc.Paragraphs.Add();
            CreateParagraph("B Nazanin", 11, ps11, "سهم بال و جان از لنگر خمشی.");
            // Mw feeds the web torsion Tw and the web interaction check later. The M_w printed
            // below is computed separately with Math.Round.
            Mw = R(SBCIBolted.GetIw() / SBCIBolted.GetI() * Mu);
            x = "M_f=I_f/I M_u=" + Math.Round(SBCIBolted.GetIf() / SBCIBolted.GetI() * Mu, 1) + " T.m";
            x2 = "  ,M_w=I_w/I M_u=" + Math.Round(SBCIBolted.GetIw() / SBCIBolted.GetI() * Mu, 1) + " T.m";
            CreateMath(x + x2);
            Paragraph ps12 = WordDoc.Paragraphs.Add();
            CreateParagraph("B Nazanin", 11, ps12, "سهم بال از نیروی محوری.");
            // This is the share of Pu carried by both flanges, by area ratio. For example, with b
            // = 200, t = 10, h = 300 and s = 8 the ratio is 4000/6400 = 0.625.
            Pf = 2 * SBCIBolted.b * SBCIBolted.t / (SBCIBolted.b * SBCIBolted.t * 2 + SBCIBolted.h * SBCIBolted.s) * Pu;
            x = "P_f=A_f/A P_u=" + Pf + " T";
            CreateMath( x);

            Paragraph ps13 = WordDoc.Paragraphs.Add();
            CreateParagraph("B Nazanin", 11, ps13, "نیروی فشاری و کششی طراحی ورق های بال تیر.");
            // The lever arm is h + 2t converted to metres, and half of Pf is added to each flange.
            // With Mu = 29.8, h = 300 and t = 10, Mu/d = 29.8/0.32 = 93.1 t before Pf/2 is added.
            T = Math.Round(Mu / ((SBCIBolted.h + 2 * SBCIBolted.t) * 0.001) + Pf / 2, 1);
            // T is split by plate area, comparing A1 with both plate 2 pieces. With b1*t1 = 2400
            // and 2*b2*t2 = 1920, plate 1 takes 2400/4320 = 0.556 of T.
            T1 = Math.Round((SBCIBolted.b1 * SBCIBolted.t1) / (SBCIBolted.b1 * SBCIBolted.t1 + 2 * SBCIBolted.b2 * SBCIBolted.t2) * T, 1);
            // Taking T2 as the remainder keeps T1 + T2 exactly equal to T, even after T1 has been
            // rounded.
            T2 = T - T1;
            x = "T=M_u/d+P_f/2=" + T + " T  ,T_1=A_1/(A_1+A_2 ) T=" + T1 + " T  ,T_2=A_2/(A_1+A_2 ) T=" + T2 + " T";
            CreateMath( x);
            CreateHeading(Color.Blue, Microsoft.Office.Interop.Word.WdBuiltinStyle.wdStyleHeading3,
               "B Zar", 12, "نیروهای طراحی ورق جان");
            Paragraph ps14 = WordDoc.Paragraphs.Add();
            CreateParagraph("B Nazanin", 11, ps14, "تمامی نیروی برشی به ورق اتصال جان اختصاص داده می شود .");
            x = "V_w=V_u=" + Vu + " T";
            CreateMath( x);
            Paragraph ps15 = WordDoc.Paragraphs.Add();
            CreateParagraph("B Nazanin", 11, ps15, "سهم جان از نیروی محوری .");
            // The web share is the remainder, so Pf + Pw = Pu. Pf is not rounded, so Pw is not
            // rounded either.
            Pw = Pu - Pf;
            x = "P_w=A_w/A P_u=" + Pw + " T";
            CreateMath(x);
            #endregion

            #region Control Flange Plate (Spacing, Bolt Shear, Plate Bearing, Plate Tearout, Block Shear, and Plate Tension and Compression )
            CreateHeading(Color.Blue, Microsoft.Office.Interop.Word.WdBuiltinStyle.wdStyleHeading3,
               "B Zar", 12, "کنترل ورق های بال");
            Paragraph ps6 = WordDoc.Paragraphs.Add();
            ps6 = CreateParagraph("B Nazanin", 12, ps6, "کنترل چیدمان سوراخ های ورق بال  ( حداقل و حداکثر فواصل مجاز ) .");
            Paragraph ps7 = WordDoc.Paragraphs.Add();
            ps7 = CreateParagraph("B Nazanin", 11, ps7, "ورق 1");
            double Db = 0;
            // If parsing fails, Db stays 0. Every 1.5*Db and 2*Db limit below then becomes 0, and
            // those checks pass.
            double.TryParse(Bolt.GetBoltDia(SBCIBolted.FlangeBoltDia), out Db);//d_b
            x = "f_e1=" + SBCIBolted.Fe1 + "  ,check if f_e1>1.5*" + Bolt.GetBoltDia(SBCIBolted.FlangeBoltDia);
            // Edge distances need at least 1.5 bolt diameters. A 20 mm bolt needs 30 mm. The
            // printed label uses >, but the comparison accepts equality.
            if (SBCIBolted.Fe1 >= 1.5 * Db)
                AppMemoRes = "  APP";
            else
            {
                AppMemoRes = "  N/A";
                Report += " کنترل چیدمان سوراخ های ورق بال فیل شد\n";
            }
            CreateMath( x + AppMemoRes);

            x = "f_e2=" + SBCIBolted.Fe2 + "  ,check if f_e2>1.5*" + Bolt.GetBoltDia(SBCIBolted.FlangeBoltDia);
            if (SBCIBolted.Fe2 >= 1.5 * Db)
                AppMemoRes = "  APP";
            else
            {
                AppMemoRes = "  N/A";
                Report += " کنترل چیدمان سوراخ های ورق بال فیل شد\n";
            }
            CreateMath( x + AppMemoRes);

            x = "f_a1=" + SBCIBolted.Fa1 + "  ,check if f_a1>2*" + Bolt.GetBoltDia(SBCIBolted.FlangeBoltDia);
            // Bolt pitch needs at least two bolt diameters, which is 40 mm for a 20 mm bolt.
            if (SBCIBolted.Fa1 >= 2 * Db)
                AppMemoRes = "  APP";
            else
            {
                AppMemoRes = "  N/A";
                Report += " کنترل چیدمان سوراخ های ورق بال فیل شد\n";
            }
            CreateMath( x + AppMemoRes);

            x = "f_a2=" + SBCIBolted.Fa2 + "  ,check if f_a2>2*" + Bolt.GetBoltDia(SBCIBolted.FlangeBoltDia);
            if (SBCIBolted.Fa2 >= 2 * Db)
                AppMemoRes = "  APP";
            else
            {
                AppMemoRes = "  N/A";
                Report += " کنترل چیدمان سوراخ های ورق بال فیل شد\n";
            }
            CreateMath( x + AppMemoRes);

            Paragraph ps8 = WordDoc.Paragraphs.Add();
            ps8 = CreateParagraph("B Nazanin", 11, ps8, "ورق 2");
            // The plate 2 edge checks run only when plate 1 is at least as wide as the beam
            // flange. Otherwise a red N/A line is written, but nothing is added to Report.
            if (SBCIBolted.b1 >= SBCIBolted.b)
            {
                // The plate 1 edge distance is reduced by its overhang on each side. Fe1 = 50, b1
                // = 220 and b = 200 give 50 - 10 = 40.
                double value = SBCIBolted.Fe1 - (SBCIBolted.b1 - SBCIBolted.b) / 2;
                x2 = "f_e1- (b_1-b)/2=" + value + "  ,check if Value>1.5*" + Bolt.GetBoltDia(SBCIBolted.FlangeBoltDia);
                if (value >= 1.5 * Db)
                    AppMemoRes = "  APP";
                else
                {
                    AppMemoRes = "  N/A";
                    Report += " کنترل چیدمان سوراخ های ورق بال فیل شد\n";
                }
                CreateMath(x2 + AppMemoRes);

                // This is the distance left across plate 2 after the shifted edge distance. With
                // b2 = 80 and the 40 above it is 40.
                value = SBCIBolted.b2 - (SBCIBolted.Fe1 - (SBCIBolted.b1 - SBCIBolted.b) / 2);
                x2 = "b_2- (b_1-b)/2=" + value + "  ,check if Value>1.5*" + Bolt.GetBoltDia(SBCIBolted.FlangeBoltDia);
                if (value >= 1.5 * Db)
                    AppMemoRes = "  APP";
                else
                {
                    AppMemoRes = "  N/A";
                    Report += " کنترل چیدمان سوراخ های ورق بال فیل شد\n";
                }
                CreateMath(x2 + AppMemoRes);
            }
            else
            {
                Color color = new Color();
                color = Color.Red;
                // Word colours pack RGB as R + 256*G + 65536*B, so pure red becomes 255.
                WdColor color2 = (WdColor)(color.R + 0x100 * color.G + 0x10000 * color.B);
                Paragraph appMemoRes = WordDoc.Paragraphs.Add();
                appMemoRes.Range.Font.Size = 12;
                appMemoRes.Range.Font.Color = color2;
                appMemoRes.Range.Text = "N / A";
                appMemoRes.ReadingOrder = Microsoft.Office.Interop.Word.WdReadingOrder.wdReadingOrderLtr;
                appMemoRes.Range.ParagraphFormat.Alignment = Microsoft.Office.Interop.Word.WdParagraphAlignment.wdAlignParagraphLeft;
            }

            Paragraph ps9 = WordDoc.Paragraphs.Add();
            ps9 = CreateParagraph("B Nazanin", 12, ps9, "کنترل کفایت ضخامت پیچ ( لغزش بحرانی )");
            // The slip capacity has n_s = 2 slip planes, and h_f = 1 drops out of the product. A
            // bolt tension of 10 t gives 0.3*1.13*10*2 = 6.78 t per bolt.
            double Rslip = R(0.3 * 1.13 * Bolt.GetBoltTb(SBCIBolted.FlangeBoltDia, SBCIBolted.Tb) * 2);
            x="R_n=μD_u h_f T_b n_s="+Rslip+" T  ,μ=0.3 ,D_u=1.13 ,h_f=1 ,T_b="+Bolt.GetBoltTb(SBCIBolted.FlangeBoltDia,SBCIBolted.Tb)+" T  ,n_s=2";
            CreateMath(x);
            Paragraph ps10 = WordDoc.Paragraphs.Add();
            ps10 = CreateParagraph("B Nazanin", 11, ps10, "بدلیل وجود دو ورق برای انتقال نیرواز دو سطح پیچ تحت برش است .");
            // The flange bolt count used for the per-bolt force is twice FBoltN. The same doubled
            // count is used in the bearing and tearout checks below.
            double Nbf = SBCIBolted.FBoltN * 2;
            // The per-bolt flange force is compared with the slip capacity using φ = 1. The full T
            // is used here, not the per-plate shares.
            if ((T / Nbf) <= Rslip)
                x = "Check T/N_bf≤φR_n  " + R(T / Nbf) + "≤" + Rslip + "   App   ,φ=1       ,استاندارد سوراخ ،    N_bf=" + SBCIBolted.FBoltN*2;
            else
            {
                x = "Check T/N_bf≤φR_n  " + R(T / Nbf) + "≥" + Rslip + "   N.A   ,φ=1       ,استاندارد سوراخ ،    N_bf=" + SBCIBolted.FBoltN*2;
                Report += " کنترل کفایت ضخامت پیچ در وصله بال فیل شد\n";
            }
            CreateMath(x);


            Paragraph ps16 = WordDoc.Paragraphs.Add();
            ps16 = CreateParagraph("B Nazanin", 12, ps16, "کنترل مقاومت لهیدگی  در ورق 1");
            // Db is re-parsed from the same flange bolt size, so it ends up with the same value as
            // before.
            Db = 0;
            double.TryParse(Bolt.GetBoltDia(SBCIBolted.FlangeBoltDia), out Db);//d_b
            // Bearing converts bolt diameter and plate thickness from mm to m and multiplies by Fu
            // in t/m². With Db = 20, t1 = 12 and Fu = 37000 this gives 2.4*0.02*0.012*37000 = 21.3
            // t.
            double Rb1 = R(2.4 * Db * 0.001 * SBCIBolted.t1 * 0.001 * Fu);
            x="R_n=2.4d_b t_f1 F_u="+Rb1+" T  ,d_b="+Bolt.GetBoltDia(SBCIBolted.FlangeBoltDia);

            CreateMath(x);
            // Plate 1 is checked with its own force share T1 spread over the same doubled bolt
            // count, against 0.75 of the bearing capacity.
            if ((T1 / (SBCIBolted.FBoltN * 2)) <= 0.75 * Rb1)
                x = "Check if  T_1/N_bf≤φR_n  ⟹  " + R(T1 / (SBCIBolted.FBoltN * 2)) + "≤" + 0.75 * Rb1 + "     App   ,φ=0.75";
            else
            {
                x = "Check if  T_1/N_bf≤φR_n  ⟹  " + R(T1 / (SBCIBolted.FBoltN * 2)) + "≥" + 0.75 * Rb1 + "    N.A   ,φ=0.75";
                Report += " کنترل مقاومت لهیدگی  در ورق 1 فیل شد\n";
            }
            CreateMath(x);

            Paragraph ps17 = WordDoc.Paragraphs.Add();
            ps17 = CreateParagraph("B Nazanin", 12, ps17, "کنترل مقاومت لهیدگی  در ورق 2");
            double Rb2 = R(2.4 * Db * 0.001 * SBCIBolted.t2 * 0.001 * Fu);
            x="R_n=2.4d_b t_f2 F_u="+Rb2+" T  ,d_b="+Bolt.GetBoltDia(SBCIBolted.FlangeBoltDia);
            CreateMath(x);
            if ((T2 / (SBCIBolted.FBoltN * 2)) <= 0.75 * Rb2)
                x = "Check if  T_2/N_bf≤φR_n  ⟹  " + R(T2 / (SBCIBolted.FBoltN * 2)) + "≤" + 0.75 * Rb2 + "      App   ,φ=0.75";
            else
            {
                x = "Check if  T_2/N_bf≤φR_n  ⟹  " + R(T2 / (SBCIBolted.FBoltN * 2)) + "≥" + 0.75 * Rb2 + "     N.A   ,φ=0.75";
                Report += " کنترل مقاومت لهیدگی  در ورق 2 فیل شد\n";
            }
            CreateMath(x);

            Paragraph ps18 = WordDoc.Paragraphs.Add();
            ps18 = CreateParagraph("B Nazanin", 12, ps18, "کنترل مقاومت لهیدگی  در بال تیر");
            // The beam flange carries the whole T, so its bearing demand uses T and not T1 or T2.
            double Rbf = R(2.4 * Db * 0.001 * SBCIBolted.t * 0.001 * Fu);
            x="R_n=2.4d_b t_f F_u="+Rbf+" T  ,d_b="+ Bolt.GetBoltDia(SBCIBolted.FlangeBoltDia);
            CreateMath(x);
            if ((T / (SBCIBolted.FBoltN * 2)) <= 0.75 * Rbf)
                x = "Check if  T/N_bf≤φR_n  ⟹  " + R(T / (SBCIBolted.FBoltN * 2)) + "≤" + 0.75 * Rbf + "     App   ,φ=0.75";
            else
            {
                x = "Check if  T/N_bf≤φR_n  ⟹  " + R(T / (SBCIBolted.FBoltN * 2)) + "≥" + 0.75 * Rbf + "     N.A   ,φ=0.75";
                Report += " کنترل مقاومت لهیدگی در بال تیر فیل شد\n";
            }
            CreateMath(x);

            Paragraph ps19 = WordDoc.Paragraphs.Add();
            ps19 = CreateParagraph("B Nazanin", 12, ps19, "کنترل مقاومت پارگی در ورق 1");
            // The clear distance uses the bolt diameter Db, not the hole diameter. With Fa2 = 70,
            // Fe2 = 40 and Db = 20, l_c = min(50, 30) = 30 mm.
            double le = SBCIBolted.Fa2 - Db;
            double le2 = SBCIBolted.Fe2 - Db / 2;
            double x5 = R(1.2 * Math.Min(le, le2) * 0.001 * SBCIBolted.t1 * 0.001 * Fu);
            x="R_n=1.2l_c t_f1 F_u="+x5+" T  ,d_b="+ Bolt.GetBoltDia(SBCIBolted.FlangeBoltDia)+ "  ,l_c=Min(f_a2-d_b, f_e2-d_b/2)="+R(Math.Min(le,le2));

            CreateMath( x);
            if ((T1 / (SBCIBolted.FBoltN * 2)) <= 0.75 * x5)
                x = "Check if  T_1/N_bf≤φR_n  ⟹  " + R(T1 / (SBCIBolted.FBoltN * 2)) + "≤" + 0.75 * x5 + "     App   ,φ=0.75";
            else
            {
                x = "Check if  T_1/N_bf≤φR_n  ⟹  " + R(T1 / (SBCIBolted.FBoltN * 2)) + "≥" + 0.75 * x5 + "     N.A   ,φ=0.75";
                Report += " کنترل مقاومت پارگی در  ورق 1 فیل شد\n";
            }
            CreateMath( x);

            Paragraph ps20 = WordDoc.Paragraphs.Add();
            ps20 = CreateParagraph("B Nazanin", 12, ps20, "کنترل مقاومت پارگی در ورق 2");
            // The same spacing and diameter give the same l_c as plate 1. Only the thickness t2
            // and the force share T2 change.
            le = SBCIBolted.Fa2 - Db;
            le2 = SBCIBolted.Fe2 - Db / 2;
            x5 = R(1.2 * Math.Min(le, le2) * 0.001 * SBCIBolted.t2 * 0.001 * Fu);
            x="R_n=1.2l_c t_f2 F_u="+x5+" T  ,d_b="+ Bolt.GetBoltDia(SBCIBolted.FlangeBoltDia)+ "  ,l_c=Min(f_a2-d_b, f_e2-d_b/2)=" + R(Math.Min(le, le2));
            CreateMath( x);
            if ((T2 / (SBCIBolted.FBoltN * 2)) <= 0.75 * x5)
                x = "Check if  T_2/N_bf≤φR_n  ⟹  " + R(T2 / (SBCIBolted.FBoltN * 2)) + "≤" + 0.75 * x5 + "     App   ,φ=0.75";
            else
            {
                x = "Check if  T_2/N_bf≤φR_n  ⟹  " + R(T2 / (SBCIBolted.FBoltN * 2)) + "≥" + 0.75 * x5 + "     N.A   ,φ=0.75";
                Report += " کنترل مقاومت پارگی در ورق 2 فیل شد\n";
            }
            CreateMath( x);

            Paragraph ps21 = WordDoc.Paragraphs.Add();
            ps21 = CreateParagraph("B Nazanin", 12, ps21, "کنترل برش قالبی در ورق 1");
            // The block shear sketch is drawn to a fixed temp PNG and then embedded in a new
            // paragraph at the end of the content.
            string tempImagePath21 = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "BlockShearP1P2.png");
            DrawBlochShearP1P2(Sc, 20f, 20f, tempImagePath21);
            Paragraph ps22 = WordDoc.Content.Paragraphs.Add();
            InlineShape newInLineShape21 = WordDoc.InlineShapes.AddPicture(tempImagePath21, false, true, ps22.Range);
            Paragraph ps23 = WordDoc.Paragraphs.Add();
            ps23 = CreateParagraph("B Nazanin", 11, ps23, "مسیر برش 1 ");
            // Path 1 of plate 1 has two shear planes along the bolt rows, with N-0.5 holes
            // deducted per plane. db is the hole diameter.
            double Agv = 2 * (SBCIBolted.Fe2 + (SBCIBolted.FBoltN - 1) * SBCIBolted.Fa2) * SBCIBolted.t1;
            double db = 0;
            // If the hole size does not parse, db stays 0 and no holes are deducted from the net
            // areas below.
            double.TryParse(Bolt.GetHoleDia(SBCIBolted.FlangeBoltDia), out db);//d_b
            // For example, N = 3, Fe2 = 40, Fa2 = 70, t1 = 12 and db = 22 give Agv = 2*180*12 =
            // 4320 and Anv = 4320 - 2*2.5*22*12 = 3000 mm².
            double Anv = Agv - 2 * (SBCIBolted.FBoltN - 0.5) * db * SBCIBolted.t1;
            double Ant = (SBCIBolted.Fa1 - db) * SBCIBolted.t1;
            // mm² is taken to m² and multiplied by t/m² to give tonnes. Rn1 uses gross shear yield
            // and Rn2 uses net shear rupture, and both use the same tension term.
            double Ubs = R(0.6 * Fy * Agv * 0.001 * 0.001 + 0.5 * Fu * Ant * 0.001 * 0.001);
            double Ubs2 = R(0.6 * Fu * Anv * 0.001 * 0.001 + 0.5 * Fu * Ant * 0.001 * 0.001);
            x = "A_gv=2(f_e2+(N-1)f_a2)t_1=" + Agv + " mm^2   ,N=" + SBCIBolted.FBoltN + "  ,A_nv=A_gv-2(N-0.5)d_b=" + Anv + "  mm^2  ,d_b=" + Bolt.GetHoleDia(SBCIBolted.FlangeBoltDia);
            CreateMath( x);
            x = "A_nt=(f_a1-d_b)t_1=" + Ant + " mm^2";
            CreateMath( x);
            x = "R_n1=0.6f_y A_gv+U_bs f_u A_nt=" + Ubs + " T   ,R_n2=0.6f_u A_nv+U_bs f_u A_nt=" + Ubs2 + " T  ,φ=0.75  ,U_bs=0.5";
            CreateMath( x);
            // Path 1 checks all of T1 against the smaller capacity times φ = 0.75.
            if (T1 <= Math.Min(Ubs, Ubs2) * 0.75)
                AppMemoRes = "Check  T_1≤Min(φR_n1,φR_(n2) )  ⟹      App";
            else
            {
                AppMemoRes = "Check  T_1≤Min(φR_n1,φR_(n2) )  ⟹      N.A";
                Report += " کنترل برش قالبی در مسیر برش 1 در ورق 1 فیل شد\n";
            }
            CreateMath( AppMemoRes);
            Paragraph ps24 = WordDoc.Paragraphs.Add();
            ps24 = CreateParagraph("B Nazanin", 11, ps24, "مسیر برش 2 ");
            // Path 2 tears out one side only, so it has a single shear plane with no factor of 2.
            // Its tension area is measured from the edge using Fe1 and half a hole.
            Agv = (SBCIBolted.Fe2 + (SBCIBolted.FBoltN - 1) * SBCIBolted.Fa2) * SBCIBolted.t1;
            Anv = Agv - (SBCIBolted.FBoltN - 0.5) * db * SBCIBolted.t1;
            Ant = (SBCIBolted.Fe1 - 0.5 * db) * SBCIBolted.t1;
            Ubs = R(0.6 * Fy * Agv * 0.001 * 0.001 + 0.5 * Fu * Ant * 0.001 * 0.001);
            Ubs2 = R(0.6 * Fu * Anv * 0.001 * 0.001 + 0.5 * Fu * Ant * 0.001 * 0.001);
            x = "A_gv=(f_e2+(N-1)f_a2)t_1=" + Agv + " mm^2   ,N=" + SBCIBolted.FBoltN + "  ,A_nv=A_gv-(N-0.5)d_b t_1=" + Anv + "  mm^2  ,d_b=" + Bolt.GetHoleDia(SBCIBolted.FlangeBoltDia);
            CreateMath( x);
            x = "A_nt=(f_a1-d_b/2)t_1=" + Ant + " mm^2";
            CreateMath( x);
            x = "R_n1=0.6f_y A_gv+U_bs f_u A_nt=" + Ubs + " T   ,R_n2=0.6f_u A_nv+U_bs f_u A_nt=" + Ubs2 + " T  ,φ=0.75  ,U_bs=0.5";
            CreateMath( x);
            if (T1 <= Math.Min(Ubs, Ubs2) * 0.75)
                AppMemoRes = "Check  T_1≤Min(φR_n1,φR_(n2) )  ⟹      App";
            else
            {
                AppMemoRes = "Check  T_1≤Min(φR_n1,φR_(n2) )  ⟹      N.A";
                Report += " کنترل برش قالبی در مسیر برش 2 در ورق 1 فیل شد\n";
            }
            CreateMath( AppMemoRes);

            Paragraph ps25 = WordDoc.Paragraphs.Add();
            ps25 = CreateParagraph("B Nazanin", 12, ps25, "کنترل برش قالبی در ورق 2 ");
            Paragraph ps26 = WordDoc.Paragraphs.Add();
            ps26 = CreateParagraph("B Nazanin", 12, ps26, "مسیر برشی 1 ");
            Agv = (SBCIBolted.Fe2 + (SBCIBolted.FBoltN - 1) * SBCIBolted.Fa2) * SBCIBolted.t2;
            Anv = Agv - (SBCIBolted.FBoltN - 0.5) * db * SBCIBolted.t2;
            // The tension leg is cut short by half a hole and by the overhang (b1-b)/2 that plate
            // 1 has beyond the beam flange.
            Ant = (SBCIBolted.Fe1 - 0.5 * db - (SBCIBolted.b1 - SBCIBolted.b) * 0.5) * SBCIBolted.t2;
            Ubs = R(0.6 * Fy * Agv * 0.001 * 0.001 + 0.5 * Fu * Ant * 0.001 * 0.001);
            Ubs2 = R(0.6 * Fu * Anv * 0.001 * 0.001 + 0.5 * Fu * Ant * 0.001 * 0.001);
            x = "A_gv=(f_e2+(N-1)f_a2)t_2=" + Agv + " mm^2   ,N=" + SBCIBolted.FBoltN + "  ,A_nv=A_gv-(N-0.5)d_b t_2=" + Anv + "  mm^2  ,d_b=" + Bolt.GetHoleDia(SBCIBolted.FlangeBoltDia);
            CreateMath( x);
            x = "A_nt=(f_a1-d_b/2)t_2=" + Ant + " mm^2";
            CreateMath( x);
            x = "R_n1=0.6f_y A_gv+U_bs f_u A_nt=" + Ubs + " T   ,R_n2=0.6f_u A_nv+U_bs f_u A_nt=" + Ubs2 + " T  ,φ=0.75  ,U_bs=0.5";
            CreateMath( x);
            // Plate 2 is checked against half of T2, one piece at a time.
            if ((T2 / 2) <= Math.Min(Ubs, Ubs2) * 0.75)
                AppMemoRes = "Check  T_2/2≤Min(φR_n1,φR_(n2) )  ⟹      App";
            else
            {
                AppMemoRes = "Check  T_2/2≤Min(φR_n1,φR_(n2) )  ⟹      N.A";
                Report += " کنترل برش قالبی در مسیر برش 1 درورق 2 فیل شد\n";
            }
            CreateMath ( AppMemoRes);
            Paragraph ps27 = WordDoc.Paragraphs.Add();
            ps27 = CreateParagraph("B Nazanin", 12, ps27, "کنترل برش قالبی در بال تیر ");
            string tempImagePath22 = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "BlockShearI.png");
            DrawBlochShearFlange(Sc, 20f, 20f, tempImagePath22);
            Paragraph ps28 = WordDoc.Content.Paragraphs.Add();
            InlineShape newInLineShape22 = WordDoc.InlineShapes.AddPicture(tempImagePath22, false, true, ps28.Range);
            Paragraph ps29 = WordDoc.Paragraphs.Add();
            ps29 = CreateParagraph("B Nazanin", 11, ps29, "مسیر برشی 1 ");
            // The beam flange check uses the flange thickness t and the same overhang adjustment,
            // and its demand below is T/2.
            Agv = (SBCIBolted.Fe2 + (SBCIBolted.FBoltN - 1) * SBCIBolted.Fa2) * SBCIBolted.t;
            Anv = Agv - (SBCIBolted.FBoltN - 0.5) * db * SBCIBolted.t;
            Ant = (SBCIBolted.Fe1 - 0.5 * db - (SBCIBolted.b1 - SBCIBolted.b) * 0.5) * SBCIBolted.t;
            Ubs = R(0.6 * Fy * Agv * 0.001 * 0.001 + 0.5 * Fu * Ant * 0.001 * 0.001);
            Ubs2 = R(0.6 * Fu * Anv * 0.001 * 0.001 + 0.5 * Fu * Ant * 0.001 * 0.001);
            x = "A_gv=(f_e2+(N-1)f_a2)t=" + Agv + " mm^2   ,N=" + SBCIBolted.FBoltN + "  ,A_nv=A_gv-(N-0.5)d_b t=" + Anv + "  mm^2  ,d_b=" + Bolt.GetHoleDia(SBCIBolted.FlangeBoltDia);
            CreateMath( x);
            x = "A_nt=(f_e1-d_b/2)t=" + Ant + " mm^2";
            CreateMath( x);
            x = "R_n1=0.6f_y A_gv+U_bs f_u A_nt=" + Ubs + " T   ,R_n2=0.6f_u A_nv+U_bs f_u A_nt=" + Ubs2 + " T  ,φ=0.75  ,U_bs=0.5";
            CreateMath( x);
            if ((T / 2) <= Math.Min(Ubs, Ubs2) * 0.75)
                AppMemoRes = "Check  T/2≤Min(φR_n1,φR_(n2) )  ⟹      App";
            else
            {
                AppMemoRes = "Check  T/2≤Min(φR_n1,φR_(n2) )  ⟹      N.A";
                Report += " کنترل برش قالبی در بال تیر فیل شد\n";
            }
            CreateMath( AppMemoRes);


            Paragraph ps30 = WordDoc.Paragraphs.Add();
            ps30 = CreateParagraph("B Nazanin", 12, ps30, "کنترل مقاومت کششی  ");
            Paragraph ps31 = WordDoc.Paragraphs.Add();
            ps31 = CreateParagraph("B Nazanin", 11, ps31, "ورق 1  ");
            // Ant is reused to hold a capacity in tonnes. This one is gross yield of plate 1
            // checked with φ = 0.9. A 200x12 plate at Fy = 24000 gives 0.0024*24000 = 57.6 t.
            Ant = R(Fy * SBCIBolted.b1 * SBCIBolted.t1 * 0.001 * 0.001);
            x = "R_n=F_y A_g=" + Ant + " T  ,A_g=A_1=" + SBCIBolted.b1 * SBCIBolted.t1 + " mm^2";
            if (T1 <= 0.9 * Ant)
                AppMemoRes = "  ,Check  T_1≤φR_n   App  ,φ=0.9";
            else
            {
                AppMemoRes = "  ,Check  T_1≤φR_n   N.A  ,φ=0.9";
                Report += " کنترل مقاومت کششی در ورق 1 فیل شد\n";
            }
            CreateMath( x + AppMemoRes);

            // The net section deducts two holes across the plate width, and the check uses φ =
            // 0.75.
            Ant = R(Fu * ((SBCIBolted.b1 * SBCIBolted.t1) - 2 * db * SBCIBolted.t1) * 0.001 * 0.001);
            x = "R_n=F_u A_n=" + Ant + " T  ,A_n=A_1-2d_b t_f1=" + ((SBCIBolted.b1 * SBCIBolted.t1) - 2 * db * SBCIBolted.t1) + " mm^2";
            if (T1 <= 0.75 * Ant)
                AppMemoRes = "  ,Check  T_1≤φR_n   App  ,φ=0.75";
            else
            {
                AppMemoRes = "  ,Check  T_1≤φR_n   N.A  ,φ=0.75";
                Report += " کنترل مقاومت کششی در ورق 1 فیل شد\n";
            }
            CreateMath( x + AppMemoRes);

            Paragraph ps32 = WordDoc.Paragraphs.Add();
            ps32 = CreateParagraph("B Nazanin", 11, ps32, "ورق 2  ");
            // Plate 2 gross area counts both pieces, 2*b2*t2, against T2.
            Ant = R(Fy * SBCIBolted.b2 * (2 * SBCIBolted.t2) * 0.001 * 0.001);
            x = "R_n=F_y A_g=" + Ant + " T  ,A_g=2*A_2=" + 2 * SBCIBolted.b2 * SBCIBolted.t2 + " mm^2";
            if (T2 <= 0.9 * Ant)
                AppMemoRes = "  ,Check  T_2≤φR_n   App  ,φ=0.9";
            else
            {
                AppMemoRes= "  ,Check  T_2≤φR_n   N.A  ,φ=0.9";
                Report += " کنترل مقاومت کششی در ورق 2 فیل شد\n";
            }
            CreateMath( x + AppMemoRes);

            Ant = R(Fu * ((SBCIBolted.b2 * (2 * SBCIBolted.t2)) - 2 * db * SBCIBolted.t2) * 0.001 * 0.001);
            x = "R_n=F_u A_n=" + Ant + " T  ,A_n=2*A_2-2d_b t_f2=" + (SBCIBolted.b2 * SBCIBolted.t2 * 2 - 2 * db * SBCIBolted.t2) + " mm^2";
            if (T2 <= 0.75 * Ant)
                AppMemoRes = "  ,Check  T_2≤φR_n   App  ,φ=0.75";
            else
            {
                AppMemoRes = "  ,Check  T_2≤φR_n   N.A  ,φ=0.75";
                Report += " کنترل مقاومت کششی در ورق 2 فیل شد\n";
            }
            CreateMath(x + AppMemoRes);

            Paragraph ps33 = WordDoc.Paragraphs.Add();
            ps33 = CreateParagraph("B Nazanin", 12, ps33, "کنترل مقاومت فشاری  ");
            Paragraph ps34 = WordDoc.Paragraphs.Add();
            ps34 = CreateParagraph("B Nazanin", 11, ps34, "ورق 1 ");
            // Ant now holds a length: the free length between bolts, Fa2 - db/2, in mm.
            Ant = SBCIBolted.Fa2 - db / 2;
            double r = 0.3 * SBCIBolted.t1;
            double Agl = R(Fy * SBCIBolted.b1 * SBCIBolted.t1 * 0.001 * 0.001);
            // Slenderness uses r = 0.3*t1. With l_c = 59 and t1 = 12, r = 3.6 and the ratio is
            // 16.4, so plate 1 gets the full yield capacity. At a ratio above 25 no capacity is
            // computed and the check fails outright.
            if (Ant / r <= 25)
            {
                x = "if  (kl_c)/r<25   k=1,   l_c=(f_a2-d_b/2)=" + Ant + " mm  ,r=0.3t_f1=" + r + " mm  ,Ag=A1=" + SBCIBolted.b1 * SBCIBolted.t1 + " mm^2";
                CreateMath( x);
                if (T1 <= 0.9 * Agl)
                    x2 = "R_n=F_y A_g=" + Agl + " T  ,check T_1≤φR_n   App  ,φ=0.9";
                else
                {
                    x2 = "R_n=F_y A_g=" + Agl + " T  ,check T_1≤φR_n   N.A  ,φ=0.9";
                    Report += " کنترل مقاومت فشاری در ورق 1 فیل شد\n";
                }
                CreateMath( x2);
            }
            else
            {
                x = "if  (kl_c)/r<25  " + R(Ant / r) + ">25 N.A   k=1,   l_c=(f_a2-d_b/2)=" + Ant + " mm  ,r=0.3t_f1=" + r + " mm";
                Report += " کنترل مقاومت فشاری در ورق 1 فیل شد\n";
                CreateMath( x);
            }

            Paragraph ps35 = WordDoc.Paragraphs.Add();
            ps35 = CreateParagraph("B Nazanin", 12, ps35, "کنترل فشردگی ورق ها   ");
            x = "Check {  b_f1/t_f1 ≤1.12√(E/f_y )  ,   b_f2/t_f2 ≤1.12√(E/f_y )  }";
            CreateMath(x);
            // Width-to-thickness ratios of both flange plates are compared with the same limit
            // 1.12*sqrt(E/Fy).
            x = SBCIBolted.b1 + "/" + SBCIBolted.t1 + "=" + SBCIBolted.b1 / SBCIBolted.t1;
            // 21000000 is E in the same scaled units as Fy.
            if (SBCIBolted.b1 / SBCIBolted.t1 <= 1.12 * Math.Sqrt(21000000 / Fy))
                AppMemoRes = "<" + R(1.12 * Math.Sqrt(21000000 / Fy)) + "  App";
            else
            {
                AppMemoRes = ">" + R(1.12 * Math.Sqrt(21000000 / Fy)) + "  N.A";
                Report += " کنترل فشردگی ورق ها فیل شد\n";
            }
            CreateMath( x + AppMemoRes);
            x = SBCIBolted.b2 + "/" + SBCIBolted.t2 + "=" + SBCIBolted.b2 / SBCIBolted.t2;
            if (SBCIBolted.b2 / SBCIBolted.t2 <= 1.12 * Math.Sqrt(21000000 / Fy))
                AppMemoRes = "<" + R(1.12 * Math.Sqrt(21000000 / Fy)) + "  App";
            else
            {
                AppMemoRes = ">" + R(1.12 * Math.Sqrt(21000000 / Fy)) + "  N.A";
                Report += " کنترل فشردگی ورق ها فیل شد\n";
            }
            CreateMath( x + AppMemoRes);
            #endregion

            #region Control Web Plate (Spacing, Bolt Shear, Plate Tension and Compression, Interaction between and axial force tension and bending, Plate Shear, Block Shear )
            CreateHeading(Color.Blue, Microsoft.Office.Interop.Word.WdBuiltinStyle.wdStyleHeading3,
              "B Zar", 12, "کنترل ورق های جان");
            Paragraph ps36 = WordDoc.Paragraphs.Add();
            ps36 = CreateParagraph("B Nazanin", 12, ps36, "کنترل چیدمان سوراخ های ورق جان  ( حداقل و حداکثر فواصل مجاز )  ");
            double Dw = 0;
            // Dw is the web bolt diameter. As with the flange checks, a parse failure leaves it at
            // 0 and turns all four limits into 0.
            double.TryParse(Bolt.GetBoltDia(SBCIBolted.WebBoltDia), out Dw);//d_b
            x = "w_e1=" + SBCIBolted.We1 + "  ,check if w_e1>1.5d_b  ,d_b=" + Dw;
            if (SBCIBolted.We1 >= 1.5 * Dw)
                AppMemoRes = "  APP";
            else
            {
                AppMemoRes = "  N/A";
                Report += " کنترل چیدمان سوراخ در ورق وصله جان فیل شد\n";
            }
            CreateMath(x + AppMemoRes);

            x = "w_e2=" + SBCIBolted.We2 + "  ,check if w_e2>1.5d_b  ,d_b=" + Dw;
            if (SBCIBolted.We2 >= 1.5 * Dw)
                AppMemoRes = "  APP";
            else
            {
                AppMemoRes = "  N/A";
                Report += " کنترل چیدمان سوراخ در ورق وصله جان فیل شد\n";
            }
            CreateMath( x + AppMemoRes);

            x = "w_a1=" + SBCIBolted.Wa1 + "  ,check if w_a1>2d_b  ,d_b=" + Dw;
            if (SBCIBolted.Wa1 >= 2 * Dw)
                AppMemoRes = "  APP";
            else
            {
                AppMemoRes = "  N/A";
                Report += " کنترل چیدمان سوراخ در ورق وصله جان فیل شد\n";
            }
            CreateMath( x + AppMemoRes);

            x = "w_a2=" + SBCIBolted.Wa2 + "  ,check if w_a2>2d_b  ,d_b=" + Dw;
            if (SBCIBolted.Wa2 >= 2 * Dw)
                AppMemoRes = "  APP";
            else
            {
                AppMemoRes = "  N/A";
                Report += " کنترل چیدمان سوراخ در ورق وصله جان فیل شد\n";
            }
            CreateMath( x + AppMemoRes);
            Paragraph ps37 = WordDoc.Paragraphs.Add();
            ps37 = CreateParagraph("B Nazanin", 11, ps37, "نیروی برشی و لنگر پیچشی در طراحی ");
            // nx is the number of web bolt columns along the beam and ny the number of rows. Their
            // product is the bolt count n used for direct shear.
            int nx = SBCIBolted.WBoltNx;
            int ny = SBCIBolted.WBoltNy;
            // This is the plate width across the bolt columns: two edge distances plus the pitches
            // between them. For nx = 2, We2 = 40 and Wa2 = 70, Lx = 150 mm.
            double Lx = SBCIBolted.We2 + (nx - 1) * SBCIBolted.Wa2 + SBCIBolted.We2;
            double Vy = Vu;
            double Vx = Pw;
            // The web torsion adds the shear times half of Lx, converted to metres, to the web
            // moment. For Vy = 17.28 and Lx = 150, the extra term is 17.28*0.075 = 1.3 t·m.
            double Tw = R(Mw + Vy * 0.5 * Lx * 0.001);
            x = "V_y=V_u=" + Vu + " T  ,V_x=P_w=" + Pw + " T";
            x2 = "   ,T_w=M_w+V_y  b_w/2=" + Tw + " T.m";
            CreateMath(x + x2);
            double Lbolt = 0;
            double.TryParse(Bolt.GetBoltDia(SBCIBolted.WebBoltDia), out Lbolt);//d_b
            // Lx2 and Ly are the half-spans of the bolt group, and TD is the distance from its
            // centre to a corner bolt. For example, Lx2 = 35 and Ly = 240/2 - 40 = 80 give TD =
            // sqrt(1225 + 6400) = 87.3 mm.
            double Lx2 = Lx / 2 - SBCIBolted.We2;
            double Ly = SBCIBolted.h1 / 2 - SBCIBolted.We1;
            double TD = Math.Sqrt(Math.Pow(Lx2, 2) + Math.Pow(Ly, 2));
            double Ixw = CalculateIxw(nx, ny, Lx, Lbolt, SBCIBolted.We2, SBCIBolted.Wa2);
            double Iyw = CalculateIyw(ny, nx, SBCIBolted.h1, Lbolt, SBCIBolted.We1, SBCIBolted.Wa1);
            double J = R((Ixw + Iyw) * Math.Pow(0.1, 4));//J=(Ix+Iy)->cm
            // Tw in t·m times 1e5 gives kg·cm, and TD times 0.1 gives cm. Dividing by J in cm⁴
            // gives the torsional stress on the farthest bolt in kg/cm².
            double tau1 = R(100000 * Tw * TD * 0.1 / J);
            x = "τ_1=(T_w r)/J=" + tau1 + "  kg/cm^2   ,  J=I_x+I_y=π/4 〖d_b〗^2 ∑_(i=1)^n▒〖(x_i^2+y_i^2)〗=" + J + " cm^4   ,r=" + R(TD / 10) + " cm";
            CreateMath(x);
            // This is the bolt area in cm², taken from a diameter in mm. A 20 mm bolt gives
            // 3.14*0.01*400/4 = 3.14 cm².
            double Ad = Math.Round(3.14 * 0.01 * Lbolt * Lbolt / 4, 2);
            // With atan2(Lx2, Ly), cos θ goes with Ly/TD and sin θ with Lx2/TD. The stored θ is in
            // radians, and the printed degrees use 180/3.14.
            double theta = R(Math.Atan2(Lx2, Ly));
            double tau1x = R(tau1 * Math.Cos(theta));
            double tau1y = R(tau1 * Math.Sin(theta));
            x = "θ=" + R(theta * 180 / 3.14) + "°  ,τ_1x=τ_1  cos\u2061θ=" + tau1x + "  kg/cm^2   ,τ_1y=τ_1  sin\u2061θ=" + tau1y + "  kg/cm^2";
            CreateMath(x);
            // Direct shear in kg is the tonnes times 1000, spread evenly over all nx*ny bolts. It
            // is added to the matching torsional component in each direction, and the result is
            // combined as a vector on the next lines.
            double tauY = Math.Pow(((Vy * 1000) / (nx * ny * Ad) + tau1y), 2);
            double tauX = Math.Pow(((Vx * 1000) / (nx * ny * Ad) + tau1x), 2);
            double tau = R(Math.Sqrt((tauY + tauX)));
            x = "⟹    τ=√((V_y/(nA_d )+τ_1y )^2+(τ_1x+V_x/(nA_d ))^2 )=" + tau + "  kg/cm^2  ,  A_d=π/4 〖d_b〗^2=" + Ad + " cm^2  ,n=" + (nx * ny);
            CreateMath(x);
            Paragraph ps38 = WordDoc.Paragraphs.Add();
            ps38 = CreateParagraph("B Nazanin", 12, ps38, "کنترل کفایت ضخامت پیچ ");
            Rslip = R(0.3 * 1.13 * Bolt.GetBoltTb(SBCIBolted.WebBoltDia, SBCIBolted.Tb) * 2);
            x = "R_n=μD_u h_f T_b n_s=" + Rslip + " T  ,μ=0.3 ,D_u=1.13 ,h_f=1 ,T_b=" + Bolt.GetBoltTb(SBCIBolted.WebBoltDia, SBCIBolted.Tb) + " T  ,n_s=2";
            CreateMath( x);
            // Stress times area gives kg, and 0.001 converts it to tonnes for comparison with the
            // web slip capacity.
            double tauAd = R(tau * Ad * 0.001);
            if (tauAd <= Rslip)
                x = "Check τA_d=" + tauAd + " ≤φR_n    App    ,φ=1,استاندارد سوراخ ";
            else
            {
                x = "Check τA_d=" + tauAd + " ≤φR_n    N.A    ,φ=1,استاندارد سوراخ ";
                Report += " کنترل کفایت ضخامت پیچ جان فیل شد\n";
            }
            CreateMath( x);

            Paragraph ps39 = WordDoc.Paragraphs.Add();
            ps39 = CreateParagraph("B Nazanin", 12, ps39, "کنترل برش در ورق ");
            // Gross shear yield counts both web plates, h1*s1*2, with mm² taken to m².
            double Rv = R(0.6 * Fy * SBCIBolted.h1 * SBCIBolted.s1 * 2 * 0.001 * 0.001);
            x = "R_n=0.6F_y A_g=" + Rv + " T  ,A_g=A_w1=" + SBCIBolted.h1 * SBCIBolted.s1 * 2 + " mm^2";
            CreateMath( x);
            if (Vu <= 0.9 * Rv)
                x = "Check V_u≤φR_n   App  ,φ=0.9";
            else
            {
                x = "Check V_u≤φR_n   N.A  ,φ=0.9";
                Report += " کنترل برش در ورق وصله جان فیل شد\n";
            }
            CreateMath( x);

            double dbWeb = 0;
            double.TryParse(Bolt.GetHoleDia(SBCIBolted.WebBoltDia), out dbWeb);//d_b
            // ny holes are removed from each plate's height before doubling for the two plates.
            // The result is checked with φ = 0.75.
            Rv = R(0.6 * Fu * ((SBCIBolted.h1 * SBCIBolted.s1) - ny * SBCIBolted.s1 * dbWeb) * 2 * 0.001 * 0.001);
            x = "R_n=0.6F_u A_n=" + Rv + " T    ,A_n=A_w1-N_y d_b t_f1=" + ((SBCIBolted.h1 * SBCIBolted.s1) - ny * SBCIBolted.s1 * dbWeb) * 2 + "  mm^2";
            CreateMath( x);
            if (Vu <= 0.75 * Rv)
                x = "Check V_u≤φR_n   App  ,φ=0.75";
            else
            {
                x = "Check V_u≤φR_n   N.A  ,φ=0.75";
                Report += " کنترل برش در ورق وصله جان فیل شد\n";
            }
            CreateMath( x);
            Paragraph ps40 = WordDoc.Paragraphs.Add();
            ps40 = CreateParagraph("B Nazanin", 12, ps40, "کنترل خمش و نیروی محوری سهم جان در ورق ");
            // This is the plastic modulus of two rectangular plates, 2*h1²*s1/4, in mm³.
            // Multiplying by 1e-9 turns it into m³, so Fy*Zx is in t·m.
            double Zx = 2 * SBCIBolted.h1 * SBCIBolted.h1 * SBCIBolted.s1 / 4;
            double Hy = R(Fy * 2 * SBCIBolted.h1 * SBCIBolted.s1 * 0.001 * 0.001);
            double Rn = R(Fy * Zx * Math.Pow(0.001, 3));
            x = "R_n2=f_y Z_p=" + Rn + " T.m   ,Z_p=2 (h_w^2 t_w)/4=" + R(Zx * 0.001) + " cm^3  ,φ=0.9";
            CreateMath( x);
            x = "R_n1=F_y A_g=" + Hy + " T   ,A_g=A_w1=" + 2 * SBCIBolted.h1 * SBCIBolted.s1 * 0.01 + " cm^2   ,φ =0.9";
            CreateMath( x);
            // The check is a linear interaction: the axial and bending ratios, each against φ =
            // 0.9 capacity, must sum to at most 1.
            double xB1 = Pw / (0.9 * Hy);
            double xL = Mw / (0.9 * Rn);
            if ((xB1 + xL) <= 1)
                x = "Check    P_w/(φR_n1 )+M_w/〖φR〗_n2≤1  " + R(xB1 + xL) + "≤1 -> App";
            else
            {
                x = "Check    P_w/(φR_n1 )+M_w/〖φR〗_n2≤1  " + R(xB1 + xL) + "≥1 -> N/A";
                Report += " کنترل خمش و نیروی محوری سهم جان در ورق وصله جان فیل شد\n";
            }

            CreateMath( x);
            // x is reused here as the temp image path before it goes back to holding report text.
            x = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "WblockShear.png");
            DrawBlochWebP(Sc, 20f, 20f, x);
            Paragraph ps41 = WordDoc.Content.Paragraphs.Add();
            InlineShape newInLineShape3 = WordDoc.InlineShapes.AddPicture(x, false, true, ps41.Range);
            ps41.Range.ParagraphFormat.Alignment = Microsoft.Office.Interop.Word.WdParagraphAlignment.wdAlignParagraphCenter;
            Paragraph ps42 = WordDoc.Paragraphs.Add();
            ps42 = CreateParagraph("B Nazanin", 12, ps42, "کنترل برش قالبی در ورق ");
            ps42.Range.ParagraphFormat.Alignment = Microsoft.Office.Interop.Word.WdParagraphAlignment.wdAlignParagraphRight;
            // Web block shear covers two plates (factor 2*s1).
            Agv = 2 * SBCIBolted.s1 * (SBCIBolted.We2 + (nx - 1) * SBCIBolted.Wa2);
            // Both plates are counted in the tension leg, measured from the edge We1 less half a
            // hole.
            Ant = 2 * SBCIBolted.s1 * (SBCIBolted.We1 - dbWeb * 0.5);
            Anv = Agv - 2 * (nx - 0.5) * dbWeb * SBCIBolted.s1;
            Ubs = R(0.6 * Fy * Agv * 0.001 * 0.001 + 0.5 * Fu * Ant * 0.001 * 0.001);
            Ubs2 = R(0.6 * Fu * Anv * 0.001 * 0.001 + 0.5 * Fu * Ant * 0.001 * 0.001);
            x = "R_n1=0.6f_y A_gv+U_bs f_u A_nt=" + Ubs + " T   ,U_bs=0.5";
            x2 = "   ,R_n2=0.6f_u A_nv+U_bs f_u A_nt=" + Ubs2 + " T";
            CreateMath(x + x2);
            x = "A_gv=2(w_e2+(N_x-1)W_a2)t_w=" + Agv + " mm^2   ,A_nt=2(w_e1-d_b/2)t_w=" + Ant + " mm^2";
            x2 = "A_nv=A_gv-2(N_x-0.5)d_b t_w=" + Anv + " mm^2  N_x=" + nx + "   ,A_d=π/4 〖d_b〗^2=" + Ad + "  cm^2";
            CreateMath( x);
            CreateMath( x2);
            // The block demand assumes all nx bolts on the tear path carry the highest bolt stress
            // tau. This is tau*Ad*nx converted from kg to tonnes.
            if ((tau * Ad * nx * 0.001) <= Math.Min(0.75 * Ubs, 0.75 * Ubs2))
                x = "Check  τA_d*N_Block≤Min(φR_n1,φR_(n2) )    App   φ=0.75   ,N_Block=N_x=" + nx + "  ,τ=" + tau + " kg/cm^2";
            else
            {
                x = "Check  τA_d*N_Block≤Min(φR_n1,φR_(n2) )    N.A   φ=0.75   ,N_Block=N_x=" + nx + "  ,τ=" + tau + " kg/cm^2";
                Report += " کنترل برش قالبی در ورق در ورق وصله جان فیل شد\n";
            }
            CreateMath( x);
            Paragraph ps43 = WordDoc.Paragraphs.Add();
            // The returned paragraph is stored in ps42, so the right alignment on the next line
            // applies to this closing note.
            ps42 = CreateParagraph("B Nazanin", 12, ps43, "بدلیل وجود پیچش، تنش در پیچ ها یکسان نیست و با توجه به فاصله از مرکز هندسی پیچ ها متغیر است. با فرض بیشترین تنش ایجاد شده در پیچ ها ( دور ترین پیچ از مرکز هندسی ) وفرض کردن ان برای پیچ های در مسیر برش ( فرضی در جهت اطمینان ) کنترل انجام شده است   ");
            ps42.Range.ParagraphFormat.Alignment = Microsoft.Office.Interop.Word.WdParagraphAlignment.wdAlignParagraphRight;
            #endregion

            label72.Text = "";
            WordApp.Visible = true;
            // Word is made visible before the references are released, so the document stays open
            // for the user while this form drops its COM handles.
            if (System.Runtime.InteropServices.Marshal.IsComObject(WordDoc)) System.Runtime.InteropServices.Marshal.ReleaseComObject(WordDoc);
            WordDoc = null;
            if (System.Runtime.InteropServices.Marshal.IsComObject(WordApp)) System.Runtime.InteropServices.Marshal.ReleaseComObject(WordApp);
            WordApp = null;
            // The message appears whether or not any check failed. Failures are recorded only in
            // the document lines and in Report.
            MessageBox.Show("The document is produced", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);

        }
        #endregion
    }
}
