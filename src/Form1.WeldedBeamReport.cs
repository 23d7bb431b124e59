/*
 * Builds a Word report for a welded beam splice that uses flange cover plates and a pair of web
 * plates, and computes every value it prints. The method starts a new Word instance, adds a
 * header, a footer and panel images saved to the temp folder, then writes headings, Persian
 * paragraphs and linear-format equations in reading order. It derives the required moment and
 * shear at the splice and splits them and the axial load between flanges and web. It then checks
 * the plates and the fillet welds against capacities. Each failed check appends a message to the
 * Report field, and the method ends by showing Word and releasing its COM references.
 */
using System;
using System.Drawing;
using System.Drawing.Text;
using System.Drawing.Imaging;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using ConnectionDesign.WeldedConnection;
using Microsoft.Office.Interop.Word;
using Word = Microsoft.Office.Interop.Word;
using ETABSv1;
using System.Runtime.InteropServices;
namespace ConnectionDesign
{
    public partial class Form1 : Form
    {
        private void createReportForSBCIWelded()
        {
            // Report is cleared here so that only messages from this run remain; the first failure
            // message at the flange strength check assigns rather than appends, which is safe only
            // because Report is empty at this point.
            Report = "";
            label72.Text = "Wait .... ";
            // Each call starts a separate Word instance; the WordApp and WordDoc fields hold it
            // until they are released and set to null at the end of the method.
            WordApp = new Microsoft.Office.Interop.Word.Application();
            WordDoc = WordApp.Documents.Add();
            string s = "";
            // Converts the inputs to tonnes and metres. PlateFy in kg/cm^2 times 10 gives t/m^2.
            // L, La and other lengths in mm times 0.001 give m. W in kg/m and Pu in kg times 0.001
            // give t/m and t. Z in cm^3 times 1e-6 gives m^3.
            double fyPlate = Mat.PlateFy * 10;
            double l = SBCIWelded.L * 0.001;
            double la = SBCIWelded.La * 0.001;
            double fuPlate = Mat.PlateFu * 10;
            double w = SBCIWelded.W * 0.001;
            double pu = SBCIWelded.Pu * 0.001;
            double z = SBCIWelded.GetZ() * 0.000001;

            PageSetup ps = WordDoc.PageSetup;

            // Set the paper size to A4
            ps.PaperSize = WdPaperSize.wdPaperA4;

            CreateHeader(1, "طراحی وصله جوشی");
            CreateFooter(1);


            // The temp file names are fixed, so each run overwrites the images from the previous
            // run.
            String randImage = Path.Combine(Path.GetTempPath(), "panelDrawing.png");
            // Call the method to save the panel as a PNG image
            SavePanelAsPng_SbcIWelded(DrawPanel, randImage);

            // Range(0,0) places this first drawing at the very start of the body, ahead of the
            // title heading added below.
            InlineShape isd = WordDoc.InlineShapes.AddPicture(randImage, false, true, WordDoc.Range(0, 0));

            CreateEmptyParagraph(1);

            CreateHeading(System.Drawing.Color.Black, Microsoft.Office.Interop.Word.WdBuiltinStyle.wdStyleHeading1, "B Titr", 14, "طراحی وصله جوشی تیر - ورق روسری و زیرسری");
            CreateHeading(System.Drawing.Color.Blue, Microsoft.Office.Interop.Word.WdBuiltinStyle.wdStyleHeading2, "B Zar", 12, " مشخصات هندسی تیر و ورقهای وصله");

            Paragraph p1 = WordDoc.Paragraphs.Add();
            CreateParagraph("B Nazanin", 11, p1, "مشخصات تیر ");

            s = $"b={SBCIWelded.b} ,t_f={SBCIWelded.t} ,h={SBCIWelded.h} ,s={SBCIWelded.s} ,L={SBCIWelded.L} ,l_a={SBCIWelded.La} ,d={SBCIWelded.GetHeight()}";
            CreateMath(s);

            Paragraph p2 = WordDoc.Paragraphs.Add();
            CreateParagraph("B Nazanin", 11, p2, "مشخصات ورق وصله بال و جان ");

            s = $"b_f1={SBCIWelded.b1} ,t_f1={SBCIWelded.t1}  ,L_(p-Flange)={SBCIWelded.Lf} ,A_1=b_f1 t_f1={SBCIWelded.b1 * SBCIWelded.t1} mm^2";
            CreateMath(s);

            s = $"h_w ={SBCIWelded.h1} ,t_w ={SBCIWelded.s1} ,L_(p-Web)={SBCIWelded.Lw} ,A_w1 = 2h_w t_w ={2 * SBCIWelded.h1 * SBCIWelded.s1} mm^2";
            CreateMath(s);

            s = "I_w=(h^3 s)/12=" + SBCIWelded.GetIw() + " cm^4";
            CreateMath(s);

            s = "Z=bt_f (h+t_f)+h^2/4 s=" + SBCIWelded.GetZ() + " cm^3";
            CreateMath(s);

            s = $"A_f=2*(bt_f )={2 * SBCIWelded.b * SBCIWelded.t} ,A_w=hs={SBCIWelded.h * SBCIWelded.s} ,A=2A_f+A_w={2 * SBCIWelded.b * SBCIWelded.t + SBCIWelded.h * SBCIWelded.s}";
            CreateMath(s);

            Paragraph p3 = WordDoc.Paragraphs.Add();
            CreateParagraph("B Nazanin", 11, p3, "مشخصات جوش ورق روسری و زیر سری به بال ");

            s = "Weld  a_w=" + SBCIWelded.WeldPlateOnFlange + " mm";
            CreateMath(s);

            Paragraph p4 = WordDoc.Paragraphs.Add();
            CreateParagraph("B Nazanin", 11, p4, "مشخصات جوش ورق وصله جان به جان تیر ");

            s = "Weld  a_w=" + SBCIWelded.WeldPlateOnWeb + " mm";
            CreateMath(s);

            CreateHeading(System.Drawing.Color.Blue, Microsoft.Office.Interop.Word.WdBuiltinStyle.wdStyleHeading2, "B Zar", 12, "مصالح");

            s = $"F_y={Mat.PlateFy} kg/cm^2  ,Fu={Mat.PlateFu}  kg/cm^2  ,(plate and profile)  ,F_(ue) (Electrod)={WeldedConnection.Electrod.GetElecFu(SBCIWelded.Elec)} kg/cm^2";
            CreateMath(s);

            CreateHeading(System.Drawing.Color.Blue, Microsoft.Office.Interop.Word.WdBuiltinStyle.wdStyleHeading2, "B Zar", 12, "نیروهای طراحی");
            Paragraph p5 = WordDoc.Paragraphs.Add();
            CreateParagraph("B Nazanin", 11, p5, "لنگر خمشی، نیروی محوری( ترکیب بار متعارف ) ، نیروی برشی و بار ثقلی ضریب دار  ");


            // The moment is in t·m. For example, Z=500 cm^3, Fy=2400 kg/cm^2 and Ry=1.15 give
            // z=0.0005 m^3 and fy=24000 t/m^2, so mr=1.1·1.15·0.0005·24000≈15.2.
            double mr = Math.Round(1.1 * Mat.Ry * z * fyPlate, 1);
            // The end shear is the plastic-hinge shear plus half the span load. With mr=15.2,
            // L=6000 mm (l=6) and W=2000 kg/m (w=2), vr=30.4/6+6≈11.1 T.
            double vr = Math.Round(2 * mr / l + w * l / 2, 1);
            s = "M_r=1.1R_y Zf_y=" + mr + " T.m  ,R_y=" + Mat.Ry + "  ,V_r=(2M_p)/L+wL/2=" + vr + " T";
            CreateMath(s);

            s = $"W={SBCIWelded.W} kg/m  ,P_u={SBCIWelded.Pu} kg";
            CreateMath(s);

            // The moment and shear are moved from the beam end to the splice, which lies la metres
            // away, by subtracting the distributed load over that length.
            double mu = Math.Round(mr - w * Math.Pow(la, 2) / 2, 1);
            double vu = Math.Round(vr - w * la, 1);

            string s1 = "M_u=M_r-(w〖l_a〗^2)/2=" + mu + " T.m";
            string s2 = "  ,V_u=V_r-wl_a=" + vu + " T";

            s = s1 + s2;
            CreateMath(s);

            // The minimum design shear is 0.3·fy·h·s, with h·s converted from mm^2 to m^2 so the
            // result is in tonnes. When vu is below this value it is raised to it, and the raised
            // value is printed unrounded.
            s1 = $"check if V_u≥(0.3f_y A_w={0.3 * fyPlate * SBCIWelded.h * SBCIWelded.s * 0.001 * 0.001} T)";
            if (vu < 0.3 * fyPlate * SBCIWelded.h * SBCIWelded.s * 0.001 * 0.001)
            {
                vu = 0.3 * fyPlate * SBCIWelded.h * SBCIWelded.s * 0.001 * 0.001;
                s2 = $"  ⟹ V_u={0.3 * fyPlate * SBCIWelded.h * SBCIWelded.s * 0.001 * 0.001} T";
            }
            else s2 = "  ⟹ V_u=" + vu + " T";
            s = s1 + s2;
            CreateMath(s);

            string scacRandImage1 = Path.Combine(Path.GetTempPath(), "panel1Drawing.png");

            // Save the panel image to the temp path
            SavePanel1AsPng_SbcIWelded(DrawPanel1, scacRandImage1);

            // Insert the image into the Word document
            Paragraph scacPara1 = WordDoc.Content.Paragraphs.Add();
            // Unlike the first image, this drawing and the later ones go into a new paragraph at
            // the end of the document.
            InlineShape isd1 = WordDoc.InlineShapes.AddPicture(scacRandImage1, false, true, scacPara1.Range);

            CreateEmptyParagraph(1);
            CreateHeading(System.Drawing.Color.Blue, Microsoft.Office.Interop.Word.WdBuiltinStyle.wdStyleHeading3, "B Zar", 12, "نیروهای طراحی ورق بال");
            Paragraph p6 = WordDoc.Paragraphs.Add();
            CreateParagraph("B Nazanin", 11, p6, "سهم بال و جان از لنگر خمشی.");
            // The moment is shared between flanges and web in proportion to their moments of
            // inertia about the whole section.
            double mf = R(SBCIWelded.GetIf() / SBCIWelded.GetI() * mu);
            double mw = R(SBCIWelded.GetIw() / SBCIWelded.GetI() * mu);

            s1 = "M_f=I_f/I M_u=" + Math.Round(SBCIWelded.GetIf() / SBCIWelded.GetI() * mu, 1) + " T.m";
            s2 = "  ,M_w=I_w/I M_u=" + Math.Round(SBCIWelded.GetIw() / SBCIWelded.GetI() * mu, 1) + " T.m";

            s = s1 + s2;
            CreateMath(s);
            Paragraph p7 = WordDoc.Paragraphs.Add();
            CreateParagraph("B Nazanin", 11, p7, "سهم بال از نیروی محوری.");
            // The flange share of the axial load follows the area ratio. For example, b=200, t=10,
            // h=400 and s=8 give Af=4000 and Aw=3200 mm^2, so pf≈0.556·pu.
            double pf = 2 * SBCIWelded.b * SBCIWelded.t / (SBCIWelded.b * SBCIWelded.t * 2 + SBCIWelded.h * SBCIWelded.s) * pu;
            s = "P_f=A_f/A P_u=" + pf + " T";

            CreateMath(s);
            Paragraph p8 = WordDoc.Paragraphs.Add();
            CreateParagraph("B Nazanin", 11, p8, "نیروی فشاری و کششی طراحی ورق های بال تیر.");
            // The flange plate force uses a lever arm of d+t1 in metres, with d=h+2t, and adds the
            // flange axial share.
            double t = Math.Round((mf / (((SBCIWelded.h + 2 * SBCIWelded.t) * 0.001) + SBCIWelded.t1 * 0.001)) + pf, 1);
            s = "T=M_f/(d+t_f1)+P_f=" + t + " T";
            CreateMath(s);

            CreateHeading(System.Drawing.Color.Blue, Microsoft.Office.Interop.Word.WdBuiltinStyle.wdStyleHeading3, "B Zar", 12, "نیروهای طراحی ورق جان");
            Paragraph p9 = WordDoc.Paragraphs.Add();
            CreateParagraph("B Nazanin", 11, p9, "تمامی نیروی برشی به ورق اتصال جان اختصاص داده می شود .");
            s = "V_w=V_u=" + vu + " T";
            CreateMath(s);

            Paragraph p10 = WordDoc.Paragraphs.Add();
            CreateParagraph("B Nazanin", 11, p10, "سهم جان از نیروی محوری .");
            // This equals (A_w/A)·Pu because the flange and web areas together make up A.
            double pw = pu - pf;
            s = "P_w=A_w/A P_u=" + pw + " T";
            CreateMath(s);

            Paragraph p11 = WordDoc.Paragraphs.Add();
            CreateParagraph("B Nazanin", 11, p11, "سهم جان از لنگر خمشی .");
            s = "M_w=I_w/I M_u=" + mw + " T.m";
            CreateMath(s);

            CreateHeading(System.Drawing.Color.Blue, Microsoft.Office.Interop.Word.WdBuiltinStyle.wdStyleHeading3, "B Zar", 12, "کنترل ورق های روسری و زیر سری ");
            Paragraph p12 = WordDoc.Paragraphs.Add();
            CreateParagraph("B Nazanin", 11, p12, "کنترل مقاومت کششی و فشاری .");
            // The yield capacity of one cover plate is Fy·b1·t1, with mm^2 converted to m^2 and
            // the result in tonnes.
            double rn = R((fyPlate) * SBCIWelded.b1 * SBCIWelded.t1 * 0.001 * 0.001);
            s = "R_n=F_y A_g=" + rn + " T  ,A_g=A_1";
            CreateMath(s);
            if (t <= 0.9 * rn)
            {
                s = "Check T≤φR_n  ,Ratio=" + Math.Round(t / (0.9 * rn), 2) + "  ,φ=0.9  App";

                CreateMath(s);
            }
            else
            {
                s = "Check T≤φR_n ,Ratio=" + Math.Round(t / (0.9 * rn), 2) + "  ,φ=0.9  N.A";

                CreateMath(s);
                Report = "کنترل مقاومت کششی و فشاری فیل شد\n";
            }

            Paragraph p13 = WordDoc.Paragraphs.Add();
            CreateParagraph("B Nazanin", 11, p13, "کنترل فشردگی ورق ها  .");

            // E is 2100000 kg/cm^2, the same unit as PlateFy, so the limit has no unit. For
            // example, Fy=2400 gives 1.12·√875≈33.1.
            double lambda = 1.12 * Math.Sqrt(2100000 / Mat.PlateFy);
            if (SBCIWelded.b1 / SBCIWelded.t1 <= lambda)
            {
                s = "Check {  b_f1/t_f1 ≤1.12√(E/f_y )} ,-> " + SBCIWelded.b1 / SBCIWelded.t1 + "≤" + R(lambda) + "  ,App";

                CreateMath(s);
            }
            else
            {
                s = "Check {  b_f1/t_f1 ≤1.12√(E/f_y )} ,-> " + SBCIWelded.b1 / SBCIWelded.t1 + "≥" + R(lambda) + "  ,N.A";

                CreateMath(s);
                Report += "کنترل فشردگی ورق روسری و زیر سری فیل شد\n";
            }

            Paragraph p14 = WordDoc.Paragraphs.Add();
            // The next steps save a weld drawing to the temp folder, insert it centred in its own
            // paragraph, and then compute the weld capacities.
            CreateParagraph("B Nazanin", 11, p14, "کنترل کفایت بعد جوش گوشه ورق روسری و زیر سری به بال تیر  .");
            Paragraph p15 = WordDoc.Paragraphs.Add();
            CreateParagraph("B Nazanin", 11, p15, "استفاده از تبصره 2 صفحه 203 مبحث 10  .");

            String randomFileName = Path.Combine(Path.GetTempPath(), "WeldFlange.png");
            DrawWeldOnTopPlate(Sc, 50, 50, randomFileName);

            Paragraph para = WordDoc.Content.Paragraphs.Add();
            InlineShape isd0 = WordDoc.InlineShapes.AddPicture(randomFileName, false, true, para.Range);

            para.Range.ParagraphFormat.Alignment = Microsoft.Office.Interop.Word.WdParagraphAlignment.wdAlignParagraphCenter;

            // This is the longitudinal weld strength in kg: 0.6·Fue times a throat of 0.707·a_w in
            // cm, over a total length 2·(Lf/2)=Lf converted to cm. The transverse weld on the next
            // line uses the width b as its length.
            double rn1 = 0.6 * WeldedConnection.Electrod.GetElecFu(SBCIWelded.Elec) * 0.707 * SBCIWelded.WeldPlateOnFlange * 0.1 * 2 * SBCIWelded.Lf / 2 * 0.1;
            double rn2 = 0.6 * WeldedConnection.Electrod.GetElecFu(SBCIWelded.Elec) * 0.707 * SBCIWelded.WeldPlateOnFlange * 0.1 * SBCIWelded.b * 0.1;

            double rnc1 = rn1 + rn2;
            // Two combinations are formed: the plain sum of longitudinal and transverse strength,
            // and 0.85 of the longitudinal plus 1.5 of the transverse. The larger one is used as
            // R_n.
            double rnc2 = 0.85 * rn1 + 1.5 * rn2;
            s = "R_n=Max(R_n1,R_n2)=" + R(Math.Max(rnc1, rnc2)) + " kg";
            CreateMath(s);

            s = "R_n1=R_nwl+R_nwt=" + R(rnc1) + " kg  ,R_n2=0.85R_nwl+〖1.5R〗_nwt=" + R(rnc2) + " kg";
            CreateMath(s);

            s = "R_nwl=F_nw A_wel=0.6F_ue*0.707a_w l_(weld-fl)=" + R(rn1) + " kg";
            CreateMath(s);

            s = "R_nwt=F_nw A_wet=0.6F_ue*0.707a_w l_(weld-ft)=" + R(rn2) + " kg";
            CreateMath(s);

            s = "F_nw=0.6F_ue=" + R(0.6 * WeldedConnection.Electrod.GetElecFu(SBCIWelded.Elec)) + " kg/cm^2";
            CreateMath(s);

            s = "A_wel=0.707a_w l_(weld-fl)=" + R(0.707 * SBCIWelded.WeldPlateOnFlange * 0.1 * 2 * SBCIWelded.Lf / 2 * 0.1) + " cm^2  ,A_wet=0.707a_w l_(weld-ft)=" + R(0.707 * SBCIWelded.WeldPlateOnFlange * 0.1 * SBCIWelded.b * 0.1) + " cm^2";
            CreateMath(s);
            s = "l_(weld-fl)=2L_(p-Flange)=" + R(2 * SBCIWelded.Lf / 2 * 0.1) + " cm  ,l_(weld-ft)=b=" + R(SBCIWelded.b * 0.1) + " cm";
            CreateMath(s);

            // R_n is in kg, so it is multiplied by 0.001 to compare it with T in tonnes, with
            // φ=0.75.
            if (t <= 0.75 * R(Math.Max(rnc1, rnc2)) * 0.001)
            {
                s = "Check  T≤ φR_n  " + t + "≤" + 0.75 * R((Math.Max(rnc1, rnc2) * 0.001)) + "   φ =0.75 -> App";
                CreateMath(s);
            }
            else
            {
                s = "Check  T≤ φR_n  " + t + "≥" + 0.75 * R((Math.Max(rnc1, rnc2) * 0.001)) + "   φ =0.75 -> N.A";
                CreateMath(s);
                Report += "کفایت بعد جوش گوشه ورق روسری و زیر سری به بال تیر فیل شد\n";
            }

            CreateHeading(System.Drawing.Color.Blue, Microsoft.Office.Interop.Word.WdBuiltinStyle.wdStyleHeading3, "B Zar", 12, "کنترل ورق وصله جان  ");
            Paragraph p16 = WordDoc.Paragraphs.Add();
            CreateParagraph("B Nazanin", 11, p16, "کنترل برش در ورق .");

            // This is the shear yield capacity of both web plates, 0.6·Fy·2·h1·s1, in tonnes. rn4
            // is overwritten below with the plastic moment, so this shear check has to run before
            // that happens.
            double rn4 = R(0.6 * fyPlate * 2 * SBCIWelded.h1 * 0.001 * SBCIWelded.s1 * 0.001);
            s = "R_n=0.6F_y A_g=" + rn4 + " T  ,A_g=A_w1=" + R(2 * SBCIWelded.h1 * SBCIWelded.s1) + " mm^2";
            CreateMath(s);
            if (vu <= 0.9 * rn4)
            {
                s = "Check V_u≤φR_n  " + vu + "≤" + 0.9 * rn4 + "  ,φ =0.9  ->  App";
                CreateMath(s);
            }
            else
            {
                s = "Check V_u≤φR_n  " + vu + "≥" + 0.9 * rn4 + "  ,φ =0.9  ->  N.A";
                CreateMath(s);
                Report += "کنترل برش در ورق وصله جان فیل شد\n";
            }

            Paragraph p17 = WordDoc.Paragraphs.Add();
            CreateParagraph("B Nazanin", 11, p17, "کنترل ترکیب خمش و نیروی محوری سهم جان در ورق  .");
            double rn3 = R(0.6 * fyPlate * 2 * SBCIWelded.h1 * 0.001 * SBCIWelded.s1 * 0.001);
            // rn4 is reused for the plastic moment of the two web plates, fy·2·h1^2·s1/4, in t·m.
            rn4 = R(fyPlate * 2 * (Math.Pow(SBCIWelded.h1 * 0.001, 2) * SBCIWelded.s1 * 0.001) / 4);
            double sx = 2 * SBCIWelded.s1 * 0.001 * Math.Pow(SBCIWelded.h1 * 0.001, 3) / 12;
            // Zp is computed again here in cm units only for printing.
            double zx = R((2 * (Math.Pow(SBCIWelded.h1 * 0.1, 2) * SBCIWelded.s1 * 0.1)) / 4);
            s = "R_n1=0.6F_y A_g=" + rn3 + " T  ,A_g=A_w1=" + R(2 * SBCIWelded.h1 * SBCIWelded.s1) + " mm^2";
            CreateMath(s);
            s = "R_n2=f_y Z_p=" + rn4 + " T.m  ,Z_p=2 (h_w^2 t_w)/4=" + zx + " cm^2  ,φ=0.9";
            CreateMath(s);
            // This is the linear interaction of axial and bending demand on the web plates, each
            // against φ=0.9 times its capacity; a sum above 1 fails.
            double qa = pw / (0.9 * rn3);

            double qb = mw / (0.9 * rn4);
            if (qa + qb <= 1)
            {
                s = "Check    P_w/(φR_n1 )+M_w/〖φR〗_n2  ≤1    " + R(qa + qb) + "≤" + 1 + "   , App";
                CreateMath(s);
            }
            else
            {
                s = "Check    P_w/(φR_n1 )+M_w/〖φR〗_n2  ≤1    " + R(qa + qb) + "≥" + 1 + "   , N.A";
                CreateMath(s);
                Report += "کنترل ترکیب خمش و نیروی محوری سهم جان در ورق فیل شد\n";
            }

            Paragraph p18 = WordDoc.Paragraphs.Add();
            CreateParagraph("B Nazanin", 11, p18, "کنترل فشردگی ورق وصله جان   .");

            // For example, Fy=2400 gives 3.76·√875≈111.2 as the web plate slenderness limit.
            double lambda1 = 3.76 * Math.Sqrt(2100000 / Mat.PlateFy);
            if (SBCIWelded.h1 / SBCIWelded.s1 <= lambda1)
            {
                s = "h_w/t_w ≤3.76√(E/f_y ) ,  " + SBCIWelded.h1 / SBCIWelded.s1 + "≤" + R(lambda1) + "-> App";

                CreateMath(s);
            }
            else
            {
                s = "h_w/t_w ≤3.76√(E/f_y ) ,  " + SBCIWelded.h1 / SBCIWelded.s1 + "≥" + R(lambda1) + "-> N.A";
                CreateMath(s);
                Report += "کنترل فشردگی ورق وصله جان فیل شد\n";
            }

            Paragraph p19 = WordDoc.Paragraphs.Add();
            CreateParagraph("B Nazanin", 11, p19, "کنترل کفایت بعد جوش گوشه ورق  وصله جان  به جان تیر    .");
            Paragraph p20 = WordDoc.Paragraphs.Add();
            CreateParagraph("B Nazanin", 11, p20, "این جوش تحت اثر همزمان برش ( ناشی از نیروی برشی سهم جان و نیروی محوری سهم جان ) و پیچش (ناشی از  لنگر خمشی سهم جان)  قرار دارد.  ");

            Paragraph p21 = WordDoc.Paragraphs.Add();
            CreateParagraph("B Nazanin", 11, p21, "نیروی برشی و لنگر پیچشی در طراحی. ");

            String randomFileName1 = Path.Combine(Path.GetTempPath(), "WeldWeb.png");
            DrawWeldOnWebPlate(Sc, 50, 50, randomFileName1);

            Paragraph para1 = WordDoc.Content.Paragraphs.Add();
            InlineShape isd00 = WordDoc.InlineShapes.AddPicture(randomFileName1, false, true, para1.Range);
            para1.Range.ParagraphFormat.Alignment = Microsoft.Office.Interop.Word.WdParagraphAlignment.wdAlignParagraphCenter;

            Paragraph pd = WordDoc.Paragraphs.Add();
            CreateParagraph("B Nazanin", 11, pd, "از دو ورق برای وصله جان استفاده شده است. ");

            s = "a_w→0.707 a_w";
            CreateMath(s);

            // Each web plate's weld is treated as a vertical line of length h1 at Lw/2 plus two
            // horizontal lines of Lw/2 centred at Lw/4. This gives the centroid distance in
            // metres. For example, h1=300 and Lw=200 give (30000+10000)/500=80 mm, so x=0.08.
            double x = (SBCIWelded.h1 * SBCIWelded.Lw * 0.5 + SBCIWelded.Lw * 0.25 * SBCIWelded.Lw) / (SBCIWelded.h1 + SBCIWelded.Lw) * 0.001;

            // The torsion on the weld group is the web moment plus the web shear acting at the
            // centroid offset x.
            s = "T_w=M_w+V_w x_c=" + R(mw + vu * x) + " T.m  ,V_y=V_w=" + vu + " T  ,V_x=P_w=" + pw + " T";
            CreateMath(s);
            s = "x_c=(h_w  L_(p-Web)/2+L_(p-Web)  L_(p-Web)/4)/(h_(w+) L_(p-Web) )=" + R(x * 1000) + " mm";
            CreateMath(s);

            // The direct stresses are kg over cm^2 of throat area. The 1.414 factor is 2·0.707,
            // covering the two plates, and the length h1+Lw is in cm.
            double vw = R(vu * 1000 / (1.414 * SBCIWelded.WeldPlateOnWeb * 0.1 * (SBCIWelded.h1 * 0.1 + SBCIWelded.Lw * 0.1)));
            double vp = R(pw * 1000 / (1.414 * SBCIWelded.WeldPlateOnWeb * 0.1 * (SBCIWelded.h1 * 0.1 + SBCIWelded.Lw * 0.1)));

            s = $"v_w=V_y/(2a_w (h_w+L_(p-Web)))={vw} kg/cm^2  ,v_p=V_x/(2a_w (h_w+L_(p-Web)))={vp} kg/cm^2";
            CreateMath(s);

            // c is the distance from the centroid to the weld corner point, in metres. With h1=300
            // and x=0.08 it gives √(0.15²+0.08²)=0.17.
            double c = Math.Sqrt(Math.Pow(SBCIWelded.h1 * 0.5 * 0.001, 2) + Math.Pow(x, 2));
            double sinTeta = SBCIWelded.h1 * 0.5 * 0.001 / c; double cosTeta = x / c;

            // Both moments of inertia are in mm^4, using a throat of 0.707·a_w and doubled for the
            // two plates. I_x adds the vertical line to the two horizontal lines at h1/2 by the
            // parallel-axis rule.
            double ixp1 = 2 * (Math.Pow(SBCIWelded.h1, 3) * 0.707 * SBCIWelded.WeldPlateOnWeb / 12 + 2 * (Math.Pow(SBCIWelded.h1 * 0.5, 2) * SBCIWelded.Lw * 0.5 * 0.707 * SBCIWelded.WeldPlateOnWeb));
            double iyp1 = 2 * (Math.Pow(SBCIWelded.Lw * 0.5 - x * 1000, 2) * SBCIWelded.h1 * 0.707 * SBCIWelded.WeldPlateOnWeb + 2 * (Math.Pow(x * 1000 * 0.5, 2) * x * 1000 * 0.707 * SBCIWelded.WeldPlateOnWeb + Math.Pow(SBCIWelded.Lw / 4 - x * 1000 / 2, 2) * (SBCIWelded.Lw / 2 - x * 1000) * 0.707 * SBCIWelded.WeldPlateOnWeb));
            double jxp1 = ixp1 + iyp1;
            // Dividing J in mm^4 by 1e12 gives m^4, so τ comes out in t/m^2. It is multiplied by
            // 0.1 wherever it is printed or used, which converts it to kg/cm^2.
            double tu = R(R(mw + vu * x) * c / (jxp1 * 0.000000000001));

            s = $"τ=(T_w r)/J={tu * 0.1} kg/cm^2  ,r=√(〖(h_w/2)〗^2+x_c^2 )={R(c * 100)} m  ,Sinθ=(h_w/2)/r={R(sinTeta)}  ,Cosθ=x_c/r={R(cosTeta)}";
            CreateMath(s);
            s = "J=I_x+I_y=" + R(jxp1 * 0.0001) + " cm^4";
            CreateMath(s);
            s = "I_x=2((h_w^3 a_w)/12+2(h_w/2)^2  L_(p-Web)/2 a_w)=" + R(ixp1 * 0.0001) + " mm^4";
            CreateMath(s);
            s = "I_y=2((L_(p-Web)/2-x_c )^2 h_w a_w+2((x_c/2)^2 x_c a_w+((L_(p-Web)/2-x_c)/2)^2 (L_(p-Web)/2-x_c ) a_w))=" + R(iyp1 * 0.0001) + " mm^4";
            CreateMath(s);
            s = $"vx=τSinθ=" + R(tu * 0.1 * sinTeta) + "  ,vy=τCosθ=" + R(tu * 0.1 * cosTeta);
            CreateMath(s);
            // The torsional part is split by the angle at the corner: its vertical part adds to
            // the shear stress and its horizontal part adds to the axial stress. The two totals
            // are then combined as a vector.
            double vc = Math.Sqrt(Math.Pow(vw + R(tu * 0.1 * cosTeta), 2) + Math.Pow(vp + R(tu * 0.1 * sinTeta), 2));
            s = "v=√(〖(v_w+vy)〗^2+〖(v_p+vx)〗^2 )=" + R(vc) + " kg/cm^2";
            CreateMath(s);
            // The weld stress limit is φ·0.6·Fue with φ=0.75, in kg/cm^2.
            if (vc <= 0.75 * 0.6 * WeldedConnection.Electrod.GetElecFu(SBCIWelded.Elec))
            {
                s = "Check v≤φ0.6F_ue ,  " + R(vc) + "≤" + R(0.75 * 0.6 * WeldedConnection.Electrod.GetElecFu(SBCIWelded.Elec)) + " ,  App";
                CreateMath(s);
            }
            else
            {
                s = "Check v≤φ0.6F_ue ,  " + R(vc) + "≥" + R(0.75 * 0.6 * WeldedConnection.Electrod.GetElecFu(SBCIWelded.Elec)) + " ,  N.A";
                CreateMath(s);
                Report += "کنترل کفایت بعد جوش گوشه ورق  وصله جان  به جان تیر فیل شد\n";
            }

            label72.Text = "";
            // Word is made visible before the references are released, so the finished document
            // stays open for the user. The document is released before the application that owns
            // it.
            WordApp.Visible = true;
            if (Marshal.IsComObject(WordDoc)) Marshal.ReleaseComObject(WordDoc);
            WordDoc = null;
            if (Marshal.IsComObject(WordApp)) Marshal.ReleaseComObject(WordApp);
            WordApp = null;
            MessageBox.Show("The document is produced", "Information",
            MessageBoxButtons.OK, MessageBoxIcon.Information);
        }


    }
}
