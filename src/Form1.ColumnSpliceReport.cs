/*
 * Builds a Word report for a bolted column splice that has plates over both flanges and on the
 * web. It reads the geometry from SCCIBolted, the material strengths from Mat and the demand
 * forces from three text boxes. From these it derives the design moment, shear and axial forces
 * and splits them into flange and web shares. It then runs a fixed sequence of checks and writes
 * each one as a math line that ends in App or N.A. Failures are also appended to the shared Report
 * string. WordApp and WordDoc are created at the start, every Paragraphs.Add and InlineShapes call
 * in the method writes into them, and they are released only at the end. Values computed early,
 * such as tension, holeDia, Ad and Tau_Tot, are reused by later checks, so the order of the steps
 * matters.
 */
using System;
using System.IO;
using System.Linq;
using System.Runtime.Remoting.Messaging;
using System.Windows.Forms;
using System.Reflection.Emit;
using System.Drawing;
using Microsoft.Office.Interop.Word;
using Application = Microsoft.Office.Interop.Word.Application;
namespace ConnectionDesign
{
    public partial class Form1 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Takes no arguments: every input comes from fields and controls of the form. The result
        /// is a Word document left open and visible, together with the failure lines in Report. No
        /// exception is caught here, so an interop error leaves the method with label72 still
        /// showing the wait text.
        /// </summary>
        private void createReportForSCCIBolted()
        {
            // Report collects one message for each failed check. It is cleared here so that
            // messages from an earlier run do not carry over.
            Report = "";
            // Shows a wait message while the document is built. It is cleared only after the last
            // paragraph has been written.
            label72.Text = "Wait .... ";
            // A Word instance started through interop is not visible by default. It stays hidden
            // until Visible is set near the end, so content is added without redrawing Word on
            // screen.
            WordApp = new Application();
            // Every later Paragraphs.Add, Range and InlineShapes call in this method acts on this
            // document, so it must exist before any heading, text or picture is written.
            WordDoc = WordApp.Documents.Add();
            // Material strengths are scaled by 10 so that multiplying by areas in mm² and by 1e-6
            // gives tonnes. For example, 2400 becomes 24000, and 24000·1000 mm²·1e-6 gives 24 T.
            // Every capacity below depends on this scale.
            double Fy = 10 * Mat.PlateFy;
            // Fu uses the same ×10 scale as Fy. Every bearing, tear-out, net-section and
            // block-shear capacity below multiplies it by mm² and 1e-6 to give tonnes.
            double Fu = 10 * Mat.PlateFu;
            // The "One" and "Two" values are the two column sections, printed as b_One … s_One and
            // b_Two … s_Two. The unsuffixed b1, t1, h1, s1, b2 and t2 are the splice plates,
            // printed as b_f1, t_f1, h_w, t_w, b_f2 and t_f2.
            double bOne = SCCIBolted.b_one;
            double tOne = SCCIBolted.t_one;
            double hOne = SCCIBolted.h_one;
            double sOne = SCCIBolted.s_one;
            double bTwo = SCCIBolted.b_two;
            double tTwo = SCCIBolted.t_two;
            double hTwo = SCCIBolted.h_two;
            double sTwo = SCCIBolted.s_two;
            double b1 = SCCIBolted.b1;
            double t1 = SCCIBolted.t1;
            double s1 = SCCIBolted.s1;
            double h1 = SCCIBolted.h1;
            double t2 = SCCIBolted.t2;
            double b2 = SCCIBolted.b2;
            // dOne is two flange thicknesses plus h. For example, tOne = 20 and hOne = 400 give
            // dOne = 440 mm. This is the d_1 value that is printed and the lever arm used to turn
            // the flange moment into a force.
            double dOne = tOne * 2 + hOne;
            double dTwo = tTwo * 2 + hTwo;
            // These are the gross areas of a single outer plate and a single inner plate. They
            // serve only as weights when the flange tension is split. For example, 300·20 = 6000
            // and 125·16 = 2000 give shares of 0.75 and 0.25.
            double A1plates = SCCIBolted.b1 * SCCIBolted.t1;
            double A2plates = SCCIBolted.b2 * SCCIBolted.t2;
            double db = 0;
            // TryParse leaves db at 0 when the diameter string is not numeric. Then every spacing
            // check against 1.5·db or 2·db passes, and every bearing capacity becomes 0.
            Double.TryParse(ConnectionDesign.BoltedConnection.Bolt.GetBoltDia(SCCIBolted.FlangeBoltDia), out db);
            double dbWeb = 0;
            // The web bolts have their own diameter, parsed the same way. A non-numeric value also
            // falls back to 0, which makes every web spacing limit 0.
            Double.TryParse(ConnectionDesign.BoltedConnection.Bolt.GetBoltDia(SCCIBolted.WebBoltDia), out dbWeb);
            // ColHeight is taken in mm. It is converted to m only inside the Vr expression, where
            // a zero value gives Infinity.
            double colHeight = SCCIBolted.ColHeight;
            // Mat.Ry, Fy in kg/cm² times GetZTwo() with a 1e-6 factor gives the value printed in
            // T.m. Only column 2's Z is used here, matching the "Z_min" label in the report.
            double MrUp = R(Mat.Ry * Fy * SCCIBolted.GetZTwo() * 1e-6);
            // Summed Ry·Fy·Z of both columns, in the same T.m units as MrUp, divided by the column
            // height converted from mm to m, gives a shear in T. A zero ColHeight divides by zero
            // and yields Infinity instead of throwing.
            double Vr = R((Mat.Ry * Fy * SCCIBolted.GetZOne() * 1e-6 + Mat.Ry * Fy * SCCIBolted.GetZTwo() * 1e-6) / (colHeight*0.001));
            double Mux = 0;
            // Empty or non-numeric text in any of the three force boxes silently gives 0 for that
            // force. The force line written further down prints the box text as typed, not these
            // parsed numbers.
            Double.TryParse(SCC_IB_Mux_TxtBox.Text, out Mux);
            double Pu = 0;
            Double.TryParse(SCC_IB_Pu_TxtBox.Text, out Pu);
            double Vu1 = 0;
            Double.TryParse(SCC_IB_Vu_TxtBox.Text, out Vu1);
            // The paper size is set before any content is added, so headers, footers and pictures
            // are laid out on A4.
            Microsoft.Office.Interop.Word.PageSetup wordDocPageSetup = WordDoc.PageSetup;
            wordDocPageSetup.PaperSize = Microsoft.Office.Interop.Word.WdPaperSize.wdPaperA4;
            CreateHeader(1, "طراحی وصله پیچی ستون");
            CreateFooter(1);
            //Adding picture to report
            // Save panel as PNG
            string picturePath = Path.Combine(Path.GetTempPath(), "panelDrawing.png");
                SavePanelAsPng_SCCIBolted(DrawPanel, picturePath);
       
            // Insert PNG into Word
            InlineShape picture = WordDoc.InlineShapes.AddPicture(
             picturePath,       // File path
             LinkToFile: false,
             SaveWithDocument: true,        // Save picture in document  
            Range: WordDoc.Range(0, 0))   // Insert at start of doc
              ;
            // Paragraphs added from here on are appended at the end of the document, after the
            // picture that was inserted at position 0.
            CreateEmptyParagraph(1);
            // Text is a shared buffer. Each section assigns it in full before passing it to
            // CreateMath, so nothing carries over from one line to the next.
            string Text;
            CreateHeading(Color.Black, WdBuiltinStyle.wdStyleHeading1, "B Titr", 14, "طراحی وصله پیچی ستون - ورق روسری و زیرسری");
            CreateHeading(Color.Blue, WdBuiltinStyle.wdStyleHeading2, "B Zar", 12, " مشخصات هندسی ستونها");
            Paragraph p11 = WordDoc.Paragraphs.Add();
            CreateParagraph("B Nazanin", 11, p11, "ستون 1 ");
            // Each double is joined to the string with its default ToString. The printed digits
            // and decimal separator therefore follow the current culture, and values not passed
            // through R show full precision.
            Text = "b_One= " + bOne + " mm " + " ,t_One" + "=" + tOne + " mm " + " ,h_One" + "=" + hOne + " " + " ,s_One" + "="
              + sOne + " mm," + "  d_1" + "=" + dOne + " mm";
            CreateMath(Text);
            Paragraph p21 = WordDoc.Paragraphs.Add();
            CreateParagraph("B Nazanin", 11, p21, "ستون 2 ");
            Text = "b_Two= " + bTwo + " mm " + " ,t_Two" + "=" + tTwo + " mm " + " ,h_Two" + "=" + hTwo + " " + " ,s_Two" +
              "=" + sTwo + " mm," + "  d_2" + "=" + dTwo + " mm";
            CreateMath(Text);
            Paragraph p30 = WordDoc.Paragraphs.Add();
            CreateParagraph("B Nazanin", 11, p30, "ورق های وصله ");
            Text = "b_f1=" + b1 + " mm " + " ,t_f1" + "=" + t1 + " mm " + " ,h_w" + "=" + h1 + " mm " + " ,t_w" + "=" + s1 + " mm "
              + " ,b_f2" + "=" + b2 + " mm " + " ,t_f2" + "=" + t2 + " mm";
            CreateMath(Text);
            Paragraph p31 = WordDoc.Paragraphs.Add();
            CreateParagraph("B Nazanin", 11, p31, "بولتها ");
            // The grade is tested against A325 and A490 in two separate ifs. A bolt grade that
            // matches neither gets no bolt line in the report.
            if (SCCIBolted.Tb == BoltedConnection.BoltTb.A325)
            {
                Text = "Bolt A325 For Flange=>d_b=" + ConnectionDesign
                  .BoltedConnection.Bolt.GetBoltDia(SCCIBolted.FlangeBoltDia)
                  + "   ,Bolt A325 For Flange=>d_b=" +
                  ConnectionDesign.BoltedConnection.Bolt.GetBoltDia(SCCIBolted.WebBoltDia);
                CreateMath(Text);
            }
            if (SCCIBolted.Tb == BoltedConnection.BoltTb.A490)
            {
                Text = "Bolt A490 For Flange=>d_b=" + ConnectionDesign
                  .BoltedConnection.Bolt.GetBoltDia(SCCIBolted.FlangeBoltDia)
                  + "   ,Bolt A490 For Flange=>d_b=" +
                  ConnectionDesign.BoltedConnection.Bolt.GetBoltDia(SCCIBolted.WebBoltDia);
                CreateMath(Text);
            }
            Paragraph p32 = WordDoc.Paragraphs.Add();
            CreateParagraph("B Nazanin", 11, p32, "ممان اینرسی الاستیک و پلاستیک ستون 1 ");
            // The inertias come from SCCIBolted getters and are only rounded by R for display. The
            // ratios used later to split the moment call the same getters again, unrounded.
            Text = "I=(bh^2 t_f^3)/2+(h^3 s)/12=" + R(SCCIBolted.GetIOne()) + " cm^4"
              + "  " + ",I_f=(bh^2 t_f^3)/2=" + R(SCCIBolted.GetIfOne()) + " cm^4" + "  " +
              ",I_w=(h^3 s)/12=" + R(SCCIBolted.GetIwOne()) + " cm^4";
            CreateMath(Text);
            Text = "Z=bt_f (h/2+t_f/2)*2+h^2/4 s=" + R(SCCIBolted.GetZOne()) + " cm^4";
            CreateMath(Text);
            // The printed total A adds the two rounded parts. For example, b = 300, t = 20, h =
            // 400 and s = 10 give 12000 + 4000 = 16000 mm².
            Text = "A_f=2*(bt_f )=" + R(2 * bOne * tOne) + " mm^2" + "  " + ",A_w=hs=" + R(hOne * sOne) + " mm^2" +
              "  " + ",A=2A_f+A_w=" + (R(2 * bOne * tOne) + R(hOne * sOne)) + " mm^2";
            CreateMath(Text);
            Paragraph p33 = WordDoc.Paragraphs.Add();
            CreateParagraph("B Nazanin", 11, p33, "ممان اینرسی الاستیک و پلاستیک ستون 2 ");
            Text = "I=(bh^2 t_f^3)/2+(h^3 s)/12=" + R(SCCIBolted.GetITwo()) + " cm^4"
           + "  " + ",I_f=(bh^2 t_f^3)/2=" + R(SCCIBolted.GetIfTwo()) + " cm^4" + "  " +
           ",I_w=(h^3 s)/12=" + R(SCCIBolted.GetIwTwo()) + " cm^4";
            CreateMath(Text);
            Text = "Z=bt_f (h/2+t_f/2)*2+h^2/4 s=" + R(SCCIBolted.GetZTwo()) + " cm^4";
            CreateMath(Text);
            Text = "A_f=2*(bt_f )=" + R(2 * bTwo * tTwo) + " mm^2" + "  " + ",A_w=hs=" + R(hTwo * sTwo) + " mm^2" +
              "  " + ",A=2A_f+A_w=" + (R(2 * bTwo * tTwo) + R(hTwo * sTwo)) + " mm^2";
            CreateMath(Text);
            CreateHeading(Color.Blue, WdBuiltinStyle.wdStyleHeading2, "B Zar", 12, " نیروهای طراحی");
            Paragraph p112 = WordDoc.Paragraphs.Add();
            CreateParagraph("B Nazanin", 11, p112, "بیشترین نیرو های طراحی ناشی از ترکیب بار متعارف و تشدید یافته – بند 10-3-2-12-2 ");
            // The raw text box contents are printed here, so whatever the user typed appears in
            // the report even if parsing turned it into 0.
            Text = "M_u1=" + SCC_IB_Mux_TxtBox.Text + " T.m   ,P_u1=" + SCC_IB_Pu_TxtBox.Text + " T  ,V_u1="
          + SCC_IB_Vu_TxtBox.Text + " T";
            CreateMath(Text);
            Paragraph p12 = WordDoc.Paragraphs.Add();
            CreateParagraph("B Nazanin", 11, p12, "نیروهای طراحی ناشی از حالت حدی نهایی – بند 10-3-3-3-11 ");
            // Dividing by 10 undoes the ×10 scale, so f_y is printed in kg/cm² as entered in Mat.
            Text = "M_r=R_y Z_min f_y=" + MrUp + " T.m   ,f_y=" + Fy / 10 + "  kg⁄" + "〖cm〗^2";
            CreateMath(Text);
            Text = "V_r=(∑▒〖R_y Zf_y 〗)/H_c =" + Vr + " T";
            CreateMath(Text);
            // The design moment is the larger of the entered moment and the capacity-based moment,
            // and the shear is the larger of the entered shear and Vr. For example, MrUp = 45 and
            // Mux = 30 give Mu = 45. The axial load Pu is used unchanged as Pu2.
            double Mu = Math.Max(MrUp, Mux);
            double Pu2 = Pu;
            double Vu = Math.Max(Vu1, Vr);
            // The report prints Max recalculated, without R, while Mu and Vu carry the same values
            // into the checks.
            Text = "M_u=Max( M_u1,M_r )=" + Math.Max(MrUp, Mux) + " T.m   ,P_u=" + Pu + " T   ,V_u=Max(V_u1,V_r )="
              + Math.Max(Vu1, Vr);
            CreateMath(Text);
            CreateHeading(Color.Blue, WdBuiltinStyle.wdStyleHeading2, "B Zar", 12, "نیرو های طراحی ورق بال");
            Paragraph p11s = WordDoc.Paragraphs.Add();
            CreateParagraph("B Nazanin", 11, p11s, "سهم بال و جان از لنگر خمشی  ");
            // The moment is split between flange and web by the ratio of their inertias to the
            // total inertia of column 1. Each ratio is at most 1, so Muf + Muw equals Mu apart
            // from rounding.
            double Muf = R(Mu * (SCCIBolted.GetIfOne() / SCCIBolted.GetIOne()));
            double Muw = R(Mu * (SCCIBolted.GetIwOne() / SCCIBolted.GetIOne()));
            Text = "M_f=I_f/I M_u=" + Muf + " T.m" + "  " + ",M_w=I_w/I M_u=" + Muw + " T.m";
            CreateMath(Text);
            Paragraph p12s = WordDoc.Paragraphs.Add();
            CreateParagraph("B Nazanin", 11, p12s, "سهم بال از نیروی محوری  ");
            // The flange share of axial load uses one flange area, b·t, against b·t + h·s. For
            // example, 300·20 against 6000 + 400·10 gives 0.6 of Pu.
            double Pf = R(Pu2 * (SCCIBolted.b_one * SCCIBolted.t_one /
              (SCCIBolted.b_one * SCCIBolted.t_one + SCCIBolted.h_one * SCCIBolted.s_one)));
            Text = "P_f=A_f/A P_u=" + Pf + " T";
            CreateMath(Text);
            Paragraph p31s = WordDoc.Paragraphs.Add();
            CreateParagraph("B Nazanin", 11, p31s, "نیروی فشاری و کششی طراحی ورق های بال تیر   ");
            // d is the centre-to-centre depth, which is mm converted to m here, so T.m divided by
            // m gives T. A zero dOne makes the tension Infinity.
            double tension = R(Muf / (dOne * 0.001) + Pf);
            // The tension is shared between the outer and inner plates in proportion to their
            // gross areas, so tensionP1 + tensionP2 equals tension apart from rounding. If both
            // areas are zero the result is NaN.
            double tensionP1 = R(A1plates / (A1plates + A2plates) * tension);
            // Worked example: A1plates = 6000, A2plates = 2000 and tension = 80 T give tensionP1 =
            // 60 T and tensionP2 = 20 T.
            double tensionP2 = R(A2plates / (A1plates + A2plates) * tension);
            Text = "T=M_u/d+P_f=" + tension + " T" + "  ,T_1=A_1/(A_1+A_2 ) T=" + tensionP1 + " T" + "  ,  T_2=A_2/(A_1+A_2 ) T="
              + tensionP2 + " T";
            CreateMath(Text);
            CreateHeading(Color.Blue, WdBuiltinStyle.wdStyleHeading2, "B Zar", 12, "نیرو های طراحی ورق جان");
            Paragraph p32s = WordDoc.Paragraphs.Add();
            CreateParagraph("B Nazanin", 11, p32s, "تمامی نیروی برشی به ورق اتصال جان اختصاص داده می شود.   ");
            // The whole design shear Vu goes to the web plates. The flange checks never use it.
            Text = "V_w=V_u=" + Vu + " T";
            CreateMath(Text);
            Paragraph p33s = WordDoc.Paragraphs.Add();
            CreateParagraph("B Nazanin", 11, p33s, "سهم جان از نیروی محوری   ");
            // Pw uses the same denominator as Pf, so Pf + Pw equals Pu apart from rounding. With
            // the example areas, the shares are 0.6 and 0.4.
            double Pw = R(Pu2 * (SCCIBolted.h_one * SCCIBolted.s_one /
              (SCCIBolted.b_one * SCCIBolted.t_one + SCCIBolted.h_one * SCCIBolted.s_one)));
            Text = "P_w=A_w/A P_u=" + Pw + " T";
            CreateMath(Text);
            CreateHeading(Color.Blue, WdBuiltinStyle.wdStyleHeading2, "B Zar", 12, "کنترل ورق های بال");
            Paragraph p34s = WordDoc.Paragraphs.Add();
            CreateParagraph("B Nazanin", 11, p34s, "کنترل چیدمان سوراخ های ورق بال  ( حداقل و حداکثر فواصل مجاز )   ");
            Paragraph p35s = WordDoc.Paragraphs.Add();
            CreateParagraph("B Nazanin", 11, p35s, "ورق 1 ");
            // Each spacing check appends APP or N/A to the label in Exp. On failure it also adds
            // the same flange-spacing line to Report, so several failed limits produce repeated
            // lines. With db = 20, Fe1 = 30 passes because 30 ≥ 30.
            string Exp = "f_e1=" + SCCIBolted.Fe1 + "  ,check if f_e1>1.5*" + ConnectionDesign
              .BoltedConnection.Bolt.GetBoltDia(SCCIBolted.FlangeBoltDia);
            string extra;
            if (SCCIBolted.Fe1 >= 1.5 * db) extra = "  APP";
            else
            {
                extra = "  N/A";
                Report += " کنترل چیدمان سوراخ های ورق بال فیل شد\n";
            }
            Text = Exp + extra;
            CreateMath(Text);
            Exp = "f_e2=" + SCCIBolted.Fe2 + "  ,check if f_e2>1.5*" + ConnectionDesign
              .BoltedConnection.Bolt.GetBoltDia(SCCIBolted.FlangeBoltDia);
            // The second edge distance is held to the same 1.5·db limit as the first.
            if (SCCIBolted.Fe2 >= 1.5 * db) extra = "  APP";
            else
            {
                extra = "  N/A";
                Report += " کنترل چیدمان سوراخ های ورق بال فیل شد\n";
            }
            Text = Exp + extra;
            CreateMath(Text);
            Exp = "f_a1=" + SCCIBolted.Fa1 + "  ,check if f_a1>2*" + ConnectionDesign
              .BoltedConnection.Bolt.GetBoltDia(SCCIBolted.FlangeBoltDia);
            // The pitch limit is 2·db. With db = 20, Fa1 must be at least 40 mm.
            if (SCCIBolted.Fa1 >= 2 * db) extra = "  APP";
            else
            {
                extra = "  N/A";
                Report += " کنترل چیدمان سوراخ های ورق بال فیل شد\n";
            }
            Text = Exp + extra;
            CreateMath(Text);
            Exp = "f_a2=" + SCCIBolted.Fa2 + "  ,check if f_a2>2*" + ConnectionDesign
              .BoltedConnection.Bolt.GetBoltDia(SCCIBolted.FlangeBoltDia);
            // The second pitch is held to the same 2·db limit.
            if (SCCIBolted.Fa2 >= 2 * db) extra = "  APP";
            else
            {
                extra = "  N/A";
                Report += " کنترل چیدمان سوراخ های ورق بال فیل شد\n";
            }
            Text = Exp + extra;
            CreateMath(Text);
            Paragraph p36s = WordDoc.Paragraphs.Add();
            CreateParagraph("B Nazanin", 11, p36s, "ورق 2 ");
            // The inner-plate edge distance is measured from the column flange edge. The check is
            // only made when plate 1 is at least as wide as the column flange; otherwise a red "N
            // / A" line is written, and it is not added to Report.
            if (SCCIBolted.b1 >= SCCIBolted.b_one)
            {
                // The edge distance is reduced by half the width difference between plate 1 and
                // the column flange. For example, Fe1 = 40, b1 = 320 and b_one = 300 give 40 − 10
                // = 30, which passes for db = 20.
                Exp = "f_e1- (b_1-b)/2=" + (SCCIBolted.Fe1 - (SCCIBolted.b1 - SCCIBolted.b_one) / 2) +
                  "  ,check if Value>1.5*" + ConnectionDesign.BoltedConnection.Bolt
                  .GetBoltDia(SCCIBolted.FlangeBoltDia);
                if (SCCIBolted.Fe1 - (SCCIBolted.b1 - SCCIBolted.b_one) / 2 >= 1.5 * db) extra = "  APP";
                else
                {
                    extra = "  N/A";
                    Report += " کنترل چیدمان سوراخ های ورق بال فیل شد\n";
                }
                Text = Exp + extra;
                CreateMath(Text);
            }
            else
            {
                var c1 = Color.Red;
                // WdColor packs colours as R + 256·G + 65536·B. Pure red therefore gives 255.
                WdColor colorRef = (WdColor)(c1.R + 0X100 * c1.G + 0X10000 * c1.B);
                var pp1 = WordDoc.Paragraphs.Add();
                pp1.Range.Font.Size = 12;
                pp1.Range.Font.Color = colorRef;
                pp1.Range.Text = "N / A";
                // This paragraph is forced left-to-right and left-aligned, so the Latin "N / A"
                // reads correctly among the right-to-left Persian paragraphs.
                pp1.ReadingOrder = WdReadingOrder.wdReadingOrderLtr;
                pp1.Range.ParagraphFormat.Alignment = WdParagraphAlignment.wdAlignParagraphLeft;
            }
            Paragraph p110s = WordDoc.Paragraphs.Add();
            // CreateParagraph returns the paragraph it worked on, and that return value replaces
            // the local reference.
            p110s=CreateParagraph("B Nazanin", 12, p110s, "کنترل کفایت ضخامت پیچ ( لغزش بحرانی )");
            // 0.3390 is the product of μ = 0.3 and D_u = 1.13. The factor 2 is the two slip
            // planes, because each bolt is clamped between two plates.
            double RnFlangeSlip = R(0.3390 * BoltedConnection.Bolt.GetBoltTb(SCCIBolted.FlangeBoltDia,
              SCCIBolted.Tb) * 2);
            // T_b is fetched again for display. The capacity itself was already computed from the
            // same call, so the two values match.
            Text = "R_n=μD_u h_f T_b n_s=" + RnFlangeSlip + " T  ,μ=0.3 ,D_u=1.13 ,h_f=1 ,T_b="
              + BoltedConnection.Bolt.GetBoltTb(SCCIBolted.FlangeBoltDia, SCCIBolted.Tb) + " T  ,n_s=2";
            CreateMath(Text);
            Paragraph p111s = WordDoc.Paragraphs.Add();
            p111s= CreateParagraph("B Nazanin", 11, p111s,
              "بدلیل وجود دو ورق برای انتقال نیرواز دو سطح پیچ تحت برش است .");
            // Nb is the total number of flange bolts on one side of the splice. It divides the
            // whole flange tension, giving the force per bolt.
            double Nb = SCCIBolted.FBoltN_Along * SCCIBolted.FBoltN_Accross;
            // Nb is the bolt count along the splice times the count across it. If either count is
            // zero the quotient becomes Infinity, which fails the check, or NaN, which fails every
            // comparison and so falls to N.A.
            if ((tension) / (Nb)<=RnFlangeSlip)
                Text = "Check T/N_bf≤φR_n  " + R((tension)/(Nb)) + "≤" + RnFlangeSlip
                + "   App   " + ",φ=1       ,استاندارد سوراخ " + "،    N_bf=" + Nb;
            else
            {
                Text = "Check T/N_bf≤φR_n  " + R((tension) / (Nb)) + "≥" + RnFlangeSlip
              + "   N.A   " + ",φ=1       ,استاندارد سوراخ " + "،    N_bf=" + Nb;
                Report +=" کنترل کفایت ضخامت پیچ در وصله بال فیل شد\n";
            }
            
            CreateMath(Text);
            Paragraph p112s = WordDoc.Paragraphs.Add();
            p112s= CreateParagraph("B Nazanin", 12, p112s, "کنترل مقاومت لهیدگی  در ورق 1" );
            // d_b and t, both in mm, are converted to m, and multiplied by Fu scaled by 10 this
            // gives tonnes. For example, 2.4·0.020·0.012·37000 gives about 21.3 T.
            double RlFlange1 = R(2.4 * db * 0.001 * SCCIBolted.t1 * 0.001 * Fu);
            Text = "R_n=2.4d_b t_f1 F_u=" + RlFlange1 + " T  ,d_b=" + BoltedConnection.Bolt.GetBoltDia(SCCIBolted.FlangeBoltDia);
            CreateMath(Text);
            // Plate 1 bearing compares the per-bolt share of tensionP1 with 0.75·RlFlange1. For
            // example, 60 / 8 = 7.5 T against 0.75·21.3 = 15.98 T passes.
            if (tensionP1 / (SCCIBolted.FBoltN_Along * SCCIBolted.FBoltN_Accross)<=0.75*RlFlange1)
                Text = "Check if  T_1/N_bf≤φR_n  ⟹  " + R(tensionP1 / (SCCIBolted.FBoltN_Along * SCCIBolted.FBoltN_Accross)) + 
                    "≤" + 0.75 * RlFlange1
                + "     App" + "   ,φ=0.75";
            else
            {
                Text = "Check if  T_1/N_bf≤φR_n  ⟹  " + R(tensionP1 / (SCCIBolted.FBoltN_Along * SCCIBolted.FBoltN_Accross)) +
                    "≥" + 0.75 * RlFlange1
              + "    N.A" + "   ,φ=0.75";
                Report += " کنترل مقاومت لهیدگی  در ورق 1 فیل شد\n";
            }
            
            CreateMath(Text);
            Paragraph p113s = WordDoc.Paragraphs.Add();
            p113s =CreateParagraph("B Nazanin", 12, p113s, "کنترل مقاومت لهیدگی  در ورق 2");
            // Plate 2 bearing uses the inner plate thickness t2 and is checked against tensionP2.
            double RlFlange2 = R(2.4 * db * 0.001 * SCCIBolted.t2 * 0.001 * Fu);
            Text = "R_n=2.4d_b t_f2 F_u=" + RlFlange2 + " T  ,d_b=" + BoltedConnection.Bolt.GetBoltDia(SCCIBolted.FlangeBoltDia);
            CreateMath(Text);
            if(tensionP2/(SCCIBolted.FBoltN_Along *SCCIBolted.FBoltN_Accross)<=0.75*RlFlange2)
                Text = "Check if  T_2/N_bf≤φR_n  ⟹  " + R(tensionP2 / (SCCIBolted.FBoltN_Along * SCCIBolted.FBoltN_Accross))
                 + "≤" + 0.75 * RlFlange2
                 + "      App" + "   ,φ=0.75";
            else
            {
                Text = "Check if  T_2/N_bf≤φR_n  ⟹  " + R(tensionP2 / (SCCIBolted.FBoltN_Along * SCCIBolted.FBoltN_Accross))
              + "≥" + 0.75 * RlFlange2
              + "     N.A" + "   ,φ=0.75";
                Report += " کنترل مقاومت لهیدگی  در ورق 2 فیل شد\n";
            }
               
            CreateMath(Text);
            Paragraph p114s = WordDoc.Paragraphs.Add();
            p114s= CreateParagraph("B Nazanin", 12, p114s, "کنترل مقاومت لهیدگی  در بال تیر");
            // Bearing on the column flange uses t_two with the full tension. The full force passes
            // through that flange, not just one plate's share.
            double RlBeamFlange = R(2.4 * db * 0.001 * SCCIBolted.t_two * 0.001 * Fu);
            Text = "R_n=2.4d_b t_two F_u=" + RlBeamFlange + " T  ,d_b=" + BoltedConnection.Bolt
              .GetBoltDia(SCCIBolted.FlangeBoltDia);
            CreateMath(Text);
            if (tension/(SCCIBolted.FBoltN_Along* SCCIBolted.FBoltN_Accross)<=0.75*RlBeamFlange)
                Text = "Check if  T/N_bf≤φR_n  ⟹  " + R(tension / (SCCIBolted.FBoltN_Along * SCCIBolted.FBoltN_Accross)) + "≤" + 0.75 * RlBeamFlange
              + "     App" + "   ,φ=0.75";
            else
            {
                Text = "Check if  T/N_bf≤φR_n  ⟹  " + R(tension / (SCCIBolted.FBoltN_Along * SCCIBolted.FBoltN_Accross)) + "≥" + 0.75 * RlBeamFlange
              + "     N.A" + "   ,φ=0.75";
                Report += " کنترل مقاومت لهیدگی در بال تیر فیل شد\n";
            }
               
            CreateMath(Text);
            Paragraph p37s = WordDoc.Paragraphs.Add();
            p37s= CreateParagraph("B Nazanin", 12, p37s, "کنترل مقاومت پارگی در ورق 1");
            // The clear distance l_c is the smaller of the bolt pitch less a full diameter and the
            // end distance less half a diameter.
            double a1 = SCCIBolted.Fa2 - db;
            double e1 = SCCIBolted.Fe2 - db / 2;
            // Worked example: Fa2 = 70, Fe2 = 40 and db = 20 give a1 = 50, e1 = 30 and l_c = 30.
            // Then 1.2·0.030·0.012·37000 = 15.98 T.
            double RtFlange1 = R(1.2 * Math.Min(a1, e1) * 0.001 * SCCIBolted.t1 * 0.001 * Fu);
            Text = "R_n=1.2l_c t_1 F_u=" + RtFlange1 + " T  ,d_b=" + BoltedConnection.Bolt.GetBoltDia
            (SCCIBolted.FlangeBoltDia) + "  ,l_c=Min(f_a2-d_b, f_e2-d_b/2)=" + R(Math.Min(a1, e1));
            CreateMath(Text);
            if (tensionP1 / (SCCIBolted.FBoltN_Along * SCCIBolted.FBoltN_Accross)<=0.75*RtFlange1)
                Text = "Check if  T_1/N_bf≤φR_n  ⟹  " + R(tensionP1 / (SCCIBolted.FBoltN_Along * SCCIBolted.FBoltN_Accross)) 
                    + "≤" + 0.75 * RtFlange1
                + "     App" + "   ,φ=0.75";
            else
            {
                Text = "Check if  T_1/N_bf≤φR_n  ⟹  " + R(tensionP1 / (SCCIBolted.FBoltN_Along * SCCIBolted.FBoltN_Accross)) 
                    + "≥" + 0.75 * RtFlange1
                + "     N.A" + "   ,φ=0.75";
                Report += " کنترل مقاومت پارگی در  ورق 1 فیل شد\n";
            }
            
            CreateMath(Text);
            Paragraph p38s = WordDoc.Paragraphs.Add();
            p38s= CreateParagraph("B Nazanin", 12, p38s, "کنترل مقاومت پارگی در ورق 2");
            // Plate 2 uses the same pitch and edge distances as plate 1. Only the thickness t2 and
            // the force tensionP2 change.
            double a2 = SCCIBolted.Fa2 - db;
            double e2 = SCCIBolted.Fe2 - db / 2;
            double RtFlange2 = R(1.2 * Math.Min(a2, e2) * 0.001 * SCCIBolted.t2 * 0.001 * Fu);
            Text = "R_n=1.2l_c t_2 F_u=" + RtFlange2 + " T  ,d_b=" + BoltedConnection.Bolt.GetBoltDia
            (SCCIBolted.FlangeBoltDia) + "  ,l_c=Min(f_a2-d_b, f_e2-d_b/2)=" + R(Math.Min(a2, e2));
            CreateMath(Text);
            if (tensionP2 / (SCCIBolted.FBoltN_Along * SCCIBolted.FBoltN_Accross)<=0.75*RtFlange2)
                Text = "Check if  T_2/N_bf≤φR_n  ⟹  " + R(tensionP2 / (SCCIBolted.FBoltN_Along * SCCIBolted.FBoltN_Accross))
                 + "≤" + 0.75 * RtFlange2
                 + "     App" + "   ,φ=0.75";
            else
            {
                Text = "Check if  T_2/N_bf≤φR_n  ⟹  " + R(tensionP2 / (SCCIBolted.FBoltN_Along * SCCIBolted.FBoltN_Accross))
               + "≥" + 0.75 * RtFlange2
               + "     N.A" + "   ,φ=0.75";
                Report += " کنترل مقاومت پارگی در ورق 2 فیل شد\n";
            }
               
            CreateMath(Text);
            Paragraph p39s = WordDoc.Paragraphs.Add();
            p39s= CreateParagraph("B Nazanin", 12, p39s, "کنترل برش قالبی در ورق 1");
            // The drawing is written to a fixed temp file and then inserted. A second run
            // overwrites the file, and the picture already in the document is unaffected because
            // it is embedded.
            string imagedPath = Path.Combine(Path.GetTempPath(), "BlockShearP1P2_SCCIBolted.png");
            DrawBlochShearP1P2_SCCIBolted(Sc, 20, 20, imagedPath);
            Paragraph paragraphP1 = WordDoc.Content.Paragraphs.Add();
            // The picture goes into a new paragraph at the end of the content, so it follows the
            // block-shear heading just added.
            InlineShape imageShape2 = WordDoc.InlineShapes.AddPicture(imagedPath, LinkToFile: false, SaveWithDocument: true, Range: paragraphP1.Range);
            // The gross shear length runs from the end distance through N−1 pitches along the
            // splice. Multiplied by the plate thickness this gives an area in mm².
            double Agv1 = (SCCIBolted.Fe2 + (SCCIBolted.FBoltN_Along - 1) * SCCIBolted.Fa2) * SCCIBolted.t1;
            double holeDia = 0;
            // holeDia is parsed once here, with 0 if the text is not numeric. Every later flange
            // net area, the block-shear areas and the compression length use it.
            Double.TryParse(ConnectionDesign.BoltedConnection.Bolt.GetHoleDia(SCCIBolted.FlangeBoltDia),out holeDia);
            // Each of the N−0.5 holes on the shear line removes holeDia·t1. For example, 2160 −
            // 2.5·22·12 = 1500 mm².
            double AnvP1 = Agv1 - (SCCIBolted.FBoltN_Along - 0.5)* 
                holeDia * SCCIBolted.t1;
            // Worked example: b1 = 300, Fe1 = 40, holeDia = 22 and four bolts across give (300 −
            // 40 − 77)·12 = 2196 mm². If the deducted holes exceed the width, the area goes
            // negative and lowers both block-shear capacities.
            double AntP1 = (b1- SCCIBolted.Fe1 - holeDia * (SCCIBolted.FBoltN_Accross - 0.5)) * SCCIBolted.t1;
            // The tension-area term uses Ubs = 0.5. R_n1 uses gross shear with Fy, and R_n2 uses
            // net shear with Fu; the smaller of the two governs below.
            double RnP1_1 = R(0.6 * Fy * Agv1 * 0.001 * 0.001 + 0.5 * Fu * AntP1 * 0.001 * 0.001);
            double RnP2_1 = R(0.6 * Fu * AnvP1 * 0.001 * 0.001 + 0.5 * Fu * AntP1 * 0.001 * 0.001);
            Text = "A_gv=(f_e2+(N-1)f_a2)t_1=" + Agv1 + " mm^2   ,N=" + SCCIBolted.FBoltN_Along;
            string Text2 = "  ,A_nv=A_gv-(N-0.5)d_b=" + AnvP1 + "  mm^2  ,d_b=" + ConnectionDesign.BoltedConnection.Bolt.GetHoleDia(SCCIBolted.FlangeBoltDia);
            CreateMath(Text + Text2);
            Text = "A_nt=(b_1-f_a1-d_b(N-0.5))t_1=" + AntP1 + " mm^2 N=" + SCCIBolted.FBoltN_Accross;
            CreateMath(Text);
            Text = "R_n1=0.6f_y A_gv+U_bs f_u A_nt=" + RnP1_1 + " T   ,R_n2=0.6f_u A_nv+U_bs f_u A_nt=" + RnP2_1
              + " T  ,φ=0.75  ,U_bs=0.5";
            CreateMath(Text);
            // Plate 1 compares its whole share tensionP1 with 0.75 times the smaller of the two
            // block-shear capacities.
            if (tensionP1 <= Math.Min(RnP1_1, RnP2_1) * 0.75)
                Text = "Check  T_1≤Min(φR_n1,φR_(n2) )  ⟹      App";
            else
            {
                Text = "Check  T_1≤Min(φR_n1,φR_(n2) )  ⟹      N.A";
                Report += " کنترل برش قالبی در مسیر برش در ورق 1 فیل شد\n";
            }
            CreateMath(Text);
            Paragraph p310s = WordDoc.Paragraphs.Add();
            p310s= CreateParagraph("B Nazanin", 12, p310s, "کنترل برش قالبی در ورق 2 ");
            // Agv1 is reused for plate 2 with thickness t2, so the plate 1 value is no longer
            // available after this point.
            Agv1 = (SCCIBolted.Fe2 + (SCCIBolted.FBoltN_Along - 1) * SCCIBolted.Fa2) * SCCIBolted.t2;
            double AnVP2 = Agv1 - (SCCIBolted.FBoltN_Along - 0.5) * holeDia * SCCIBolted.t2;
            // This is the same reduced edge distance used in the plate 2 spacing check: Fe1 less
            // half the excess of b1 over b_one.
            double f_e1_P2 = SCCIBolted.Fe1 - (b1 - SCCIBolted.b_one) / 2;
            // Worked example: b2 = 120, f_e1_P2 = 30, four bolts across (half of them being 2) and
            // holeDia = 22 give (120 − 74)·16 = 736 mm² for t2 = 16.
            double AntP2 = (b2 - (f_e1_P2 + SCCIBolted.FBoltN_Accross / 2 * holeDia)) * SCCIBolted.t2;
            double RnP1_2 = R(0.6 * Fy * Agv1 * 0.001 * 0.001 + 0.5 * Fu * AntP2 * 0.001 * 0.001);
            double RnP2_2 = R(0.6 * Fu * AnVP2 * 0.001 * 0.001 + 0.5 * Fu * AntP2 * 0.001 * 0.001);
            Text = "A_gv=(f_e2+(N-1)f_a2)t_2=" + Agv1 + " mm^2   ,N=" + SCCIBolted.FBoltN_Along;
            Text2 = "  ,A_nv=A_gv-(N-0.5)d_b t_2=" + AnVP2 + "  mm^2  ,d_b=" + ConnectionDesign.BoltedConnection.Bolt.GetHoleDia(SCCIBolted.FlangeBoltDia);
            CreateMath(Text + Text2);
            Text = "f_e1p2=" + f_e1_P2 + "  ,A_nt=(b2-(f_e1p2+N*d_b))t_2=" + AntP2 + " mm^2  ,N=" + SCCIBolted.FBoltN_Accross / 2;
            CreateMath(Text);
            Text = "R_n1=0.6f_y A_gv+U_bs f_u A_nt=" + RnP1_2 + " T   ,R_n2=0.6f_u A_nv+U_bs f_u A_nt=" + RnP2_2
               + " T  ,φ=0.75  ,U_bs=0.5";
            CreateMath(Text);
            // For plate 2 only half of tensionP2 is compared, because the inner plate is split
            // into two pieces, one on each side of the web.
            if((tensionP2 / 2) <= Math.Min(RnP1_2, RnP2_2) * 0.75)
                Text = "Check  T_2/2≤Min(φR_n1,φR_(n2) )  ⟹  T=" + R(tensionP2 / 2) +
                  "     App";
            else
            {
                Text = "Check  T_2/2≤Min(φR_n1,φR_(n2) )  ⟹  T=" + R(tensionP2 / 2) +
                  "    N.A" ;
                Report += " کنترل برش قالبی در مسیر برش 1 درورق 2 فیل شد\n";
            }
               
            CreateMath(Text);
            Paragraph p311s = WordDoc.Paragraphs.Add();
            p311s= CreateParagraph("B Nazanin", 12, p311s, "کنترل برش قالبی در بال تیر ");
            string imagepath = Path.Combine(Path.GetTempPath(), "BlockShearI.png");
            DrawBlochShearFlange_SCCIBolted(Sc, 20, 20, imagepath);
            Paragraph paragraphP2 = WordDoc.Content.Paragraphs.Add();
            // The positional arguments false and true have the same meaning as the named
            // LinkToFile and SaveWithDocument used for the first pictures.
            InlineShape imageShape3 = WordDoc.InlineShapes.AddPicture(imagepath, false, true, paragraphP2.Range);
            // Block shear on the column flange uses the column-1 flange thickness t_one for the
            // gross and net shear areas.
            double Agv2 = (SCCIBolted.Fe2 + (SCCIBolted.FBoltN_Along - 1) * SCCIBolted.Fa2) * SCCIBolted.t_one;
            double AnVFlang = Agv2 - (SCCIBolted.FBoltN_Along - 0.5) * holeDia * SCCIBolted.t_one;
            // FBoltN_Accross / 2 is half the bolts across the splice, on one side of the web. The
            // net tension length times the flange thickness is the tension area of the two
            // following lines.
            double AntFlange = (SCCIBolted.Fe1 + (SCCIBolted.FBoltN_Accross / 2 - 1) * SCCIBolted.Fa1 - (SCCIBolted.FBoltN_Accross / 2 - 1 - 0.5) * holeDia) * SCCIBolted.t_one;
            // Worked example for the tension area above: Fe1 = 40, two bolts per side, Fa1 = 80
            // and holeDia = 22 give (40 + 80 − 11)·20 = 2180 mm².
            double RnFlange1 = R(0.6 * Fy * Agv2 * 0.001 * 0.001 + 0.5 * Fu * AntFlange * 0.001 * 0.001);
            double RnfBlock = R(0.6 * Fu * AnVFlang * 0.001 * 0.001 + 0.5 * Fu * AntFlange * 0.001 * 0.001);
            Text =  "A_gv=(f_e2+(N-1)f_a2)t=" + Agv2 + " mm^2   ,N=" + SCCIBolted.FBoltN_Along;
            Text2 = "  ,A_nv=A_gv-(N-0.5)d_b t=" + AnVFlang + "  mm^2  ,d_b="
              + ConnectionDesign.BoltedConnection.Bolt.GetHoleDia(SCCIBolted.FlangeBoltDia);
            CreateMath(Text + Text2);
            Text = "A_nt=(f_e1+(N-1)f_a1-(N-1-0.5)*d_b)t=" + AntFlange + " mm^2  N=" + SCCIBolted.FBoltN_Accross / 2;
            CreateMath(Text);
            Text = "R_n1=0.6f_y A_gv+U_bs f_u A_nt=" + (RnFlange1) + " T   ,R_n2=0.6f_u A_nv+U_bs f_u A_nt=" + (RnfBlock)
              + " T  ,φ=0.75  ,U_bs=0.5";
            
            CreateMath(Text);
            // Half the tension is checked, one block on each side of the web, against 0.75 times
            // the smaller block-shear capacity.
            if (tension/2 <= Math.Min(RnFlange1, RnfBlock) * 0.75)
                Text = "Check  T/2≤Min(φR_n1,φR_(n2) )  ⟹      App";
            else
            {
                Text = "Check  T/2≤Min(φR_n1,φR_(n2) )  ⟹      N.A";
                Report += " کنترل برش قالبی در بال تیر فیل شد\n";
            }
              
            CreateMath(Text);
            Paragraph p312s = WordDoc.Paragraphs.Add();
            p312s= CreateParagraph("B Nazanin", 12, p312s, "کنترل مقاومت کششی  ");
            Paragraph p313s = WordDoc.Paragraphs.Add();
            p313s= CreateParagraph("B Nazanin", 11, p313s, "ورق 1  ");
            // This is gross-section yielding of plate 1. Worked example: 24000·300·12·1e-6 = 86.4
            // T, and φ = 0.9 gives 77.76 T.
            double RTension1 = R(Fy * SCCIBolted.b1 * SCCIBolted.t1 * 0.001 * 0.001);
            Text = "R_n=F_y A_g=" + RTension1 + " T  ,A_g=A_1=" + SCCIBolted.b1 * SCCIBolted.t1 + " mm^2";
            if (tensionP1 <= RTension1 * 0.9)
                Text2 = "  ,Check  T_1≤φR_n  T_1=" + tensionP1 + " T" + "  App  ,φ=0.9";
            else
            {
                Text2 = "  ,Check  T_1≤φR_n  T_1=" + tensionP1 + " T" + "  N.A  ,φ=0.9" ;
                Report += " کنترل مقاومت کششی در ورق 1 فیل شد\n";
            }
               
            CreateMath(Text + Text2);
            // The net section deducts two holes from plate 1. Worked example: 3600 − 2·22·12 =
            // 3072 mm², and 37000·3072·1e-6 = 113.7 T.
            double RTension2 = R(Fu * (SCCIBolted.b1 * SCCIBolted.t1 - 2 * holeDia * SCCIBolted.t1) * 0.001 * 0.001);
            Text = "R_n=F_u A_n=" + RTension2 + " T  ,A_n=A_1-2d_b t_f1=" + (SCCIBolted.b1 * SCCIBolted.t1 - 2 * holeDia * SCCIBolted.t1) + " mm^2";
            if (tensionP1 <= RTension2 * 0.75)
                Text2 = "  ,Check  T_1≤φR_n  T_1=" + tensionP1 + " T" + "  App  ,φ=0.75";
            else
            {
                Text2 = "  ,Check  T_1≤φR_n  T_1=" + tensionP1 + " T" + "  N.A  ,φ=0.75";
                Report += " کنترل مقاومت کششی در ورق 1 فیل شد\n";
            }
               
            CreateMath(Text + Text2);
            Paragraph p314s = WordDoc.Paragraphs.Add();
            p314s= CreateParagraph("B Nazanin", 11, p314s, "ورق 2  ");
            // A_g counts both inner plates, which is why the factor is 2.
            double RTension2_2 = R(Fy * SCCIBolted.b2 * 2 * SCCIBolted.t2 * 0.001 * 0.001);
            Text = "R_n=F_y A_g=" + RTension2_2 + " T  ,A_g=2*A_2=" + 2 * SCCIBolted.b2 * SCCIBolted.t2 + " mm^2";
            if (tensionP2 <= RTension2_2 * 0.9)
                Text2 = "  ,Check  T_2≤φR_n  T_2=" + tensionP2 + " T" + "  App  ,φ=0.9";
            else
            {
                Text2 = "  ,Check  T_2≤φR_n  T_2=" + tensionP2 + " T" + "  N.A  ,φ=0.9";
                Report += " کنترل مقاومت کششی در ورق 2 فیل شد\n";
            }
               
            CreateMath(Text + Text2);
            // The net area of the two inner plates together loses two holes of thickness t2, the
            // same deduction as plate 1.
            double RTension2_then = R(Fu * (SCCIBolted.b2 * 2 * SCCIBolted.t2 - 2 * holeDia * SCCIBolted.t2) * 0.001 * 0.001);
            Text = "R_n=F_u A_n=" + RTension2_then + " T  ,A_n=2*A_2-2d_b t_f2=" + (SCCIBolted.b2 * SCCIBolted.t2 * 2 - 2 * holeDia * SCCIBolted.t2) + " mm^2";
            if (tensionP2 <= RTension2_then * 0.75)
                Text2 = "  ,Check  T_2≤φR_n  T_2=" + tensionP2 + " T" + "  App  ,φ=0.75";
            else
            {
                Text2 = "  ,Check  T_2≤φR_n  T_2=" + tensionP2 + " T" + "  N.A  ,φ=0.75";
                Report += " کنترل مقاومت کششی در ورق 2 فیل شد\n";
            }
               
            CreateMath(Text + Text2);
            Paragraph p11x = WordDoc.Paragraphs.Add();
            p11x = CreateParagraph("B Nazanin", 12, p11x, "کنترل مقاومت فشاری  ");
            Paragraph p11xp1 = WordDoc.Paragraphs.Add();
            p11xp1 = CreateParagraph("B Nazanin", 11, p11xp1, "ورق 1 ");
            // The unbraced length is the pitch less half a hole. r = 0.3t is close to the radius
            // of gyration t/√12 of a rectangle.
            double lC = SCCIBolted.Fa2 - holeDia / 2;
            double r = 0.3 * SCCIBolted.t1;
            // The yield capacity is computed before the slenderness test, but it is only used when
            // the plate passes that test.
            double RCompression1 = R(Fy * SCCIBolted.b1 * SCCIBolted.t1 * 0.001 * 0.001);
            // At or below kL/r = 25 the full yield capacity applies with no buckling reduction.
            // Above it, the check is reported as failed and no capacity is worked out.
            if (lC / r <= 25)
            {
                // Worked example: Fa2 = 70 and holeDia = 22 give lC = 59. With t1 = 12, r = 3.6
                // and lC/r = 16.4, which is within 25.
                Text = "if  (kl_c)/r<25   k=1,   l_c=(f_a2-d_b/2)=" + lC + " mm  ,r=0.3t_1=" + (r) + " mm  ,Ag=A1="
                + (SCCIBolted.b1 *
                SCCIBolted.t1) + " mm^2";
                CreateMath(Text);
                // The compressive force is taken as tensionP1, the same magnitude as the tension
                // share, because the flange force reverses with the moment.
                if (tensionP1 <= RCompression1 * 0.9) Text2 = "R_n=F_y A_g=" + RCompression1 + " T  ,check T_1≤φR_n  T_1=" + tensionP1 + "  App" + "  ,φ=0.9";
                else
                {
                    Text2 = "R_n=F_y A_g=" + RCompression1 + " T  ,check T_1≤φR_n  T_1=" + tensionP1 + " N.A" + "  ,φ=0.9";
                    Report += " کنترل مقاومت فشاری در ورق 1 فیل شد\n";
                }
                   
                CreateMath(Text2);
            }
            else
            {
                Text = "if  (kl_c)/r<25  " + R(lC / r) + ">25 N.A" + "   k=1,   l_c=(f_a2-d_b/2)=" + lC + " mm  ,r=0.3t_f1=" + r + " mm";
                Report += " کنترل مقاومت فشاری در ورق 1 فیل شد\n";
                CreateMath(Text);
            }
            Paragraph p315sx = WordDoc.Paragraphs.Add();
            p315sx = CreateParagraph("B Nazanin", 12, p315sx, "کنترل فشردگی ورق ها   ");
            Text ="Check {  b_1/t_1 ≤1.12√(E/f_y )" + "  ,   "  + "b_2/t_2 ≤1.12√(E/f_y )  }";
            CreateMath(Text);
            Text= SCCIBolted.b1 + "/" + SCCIBolted.t1 + "=" + SCCIBolted.b1 / SCCIBolted.t1;
            // E = 2.1e7 is taken in the same ×10 units as Fy, so E/Fy is dimensionless.
            if (SCCIBolted.b1 / SCCIBolted.t1 <= 1.12 * Math.Sqrt(2.1e7 / Fy)) Text2 = "<" + R(1.12 * Math.Sqrt(2.1e7 / Fy)) + "  App";
            else
            {
                Text2 = ">" + R(1.12 * Math.Sqrt(2.1e7 / Fy)) + "  N.A";
                Report += " کنترل فشردگی ورق ها فیل شد\n";
            }
              
            CreateMath(Text + Text2);
            Text = SCCIBolted.b2 + "/" + SCCIBolted.t2 + "=" + SCCIBolted.b2 / SCCIBolted.t2;
            // Plate 2 has the same width-to-thickness limit, computed from the same Fy.
            if (SCCIBolted.b2 / SCCIBolted.t2 <= 1.12 * Math.Sqrt(2.1e7 / Fy)) Text2 = "<" + R(1.12 * Math.Sqrt(2.1e7 / Fy)) + "  App";
            else
            {
                Text2 = ">" + R(1.12 * Math.Sqrt(2.1e7 / Fy)) + "  N.A";
                Report += " کنترل فشردگی ورق ها فیل شد\n";
            }
               
            CreateMath(Text + Text2);
            CreateHeading(Color.Blue, WdBuiltinStyle.wdStyleHeading3, "B Zar", 12, "کنترل ورق های جان");
            Paragraph p316sx = WordDoc.Paragraphs.Add();
            p316sx = CreateParagraph("B Nazanin", 12, p316sx, "کنترل چیدمان سوراخ های ورق جان  ( حداقل و حداکثر فواصل مجاز )  ");
            Exp = "w_e1=" + SCCIBolted.We1 + "  ,check if w_e1>1.5d_b" + "  ,d_b=" + dbWeb;
            // The web spacing limits use dbWeb, and the printed d_b is that parsed number rather
            // than the diameter string.
            if (SCCIBolted.We1 >= 1.5 * dbWeb) extra = "  APP";
            else
            {
                extra = "  N/A";
                Report += " کنترل چیدمان سوراخ در ورق وصله جان فیل شد\n";
            }
            Text = Exp + extra;
            CreateMath(Text);
            Exp = "w_e2=" + SCCIBolted.We2 + "  ,check if w_e2>1.5d_b" + "  ,d_b=" + dbWeb;
            if (SCCIBolted.We2 >= 1.5 * dbWeb) extra = "  APP";
            else
            {
                extra = "  N/A";
                Report += " کنترل چیدمان سوراخ در ورق وصله جان فیل شد\n";
            }
            Text = Exp + extra;
            CreateMath(Text);
            Exp = "w_a1=" + SCCIBolted.Wa1 + "  ,check if w_a1>2d_b" + "  ,d_b=" + dbWeb;
            if (SCCIBolted.Wa1 >= 2 * dbWeb) extra = "  APP";
            else
            {
                extra = "  N/A";
                Report += " کنترل چیدمان سوراخ در ورق وصله جان فیل شد\n";
            }
            Text = Exp + extra;
            CreateMath(Text);
            Exp = "w_a2=" + SCCIBolted.Wa2 + "  ,check if w_a2>2d_b" + "  ,d_b=" + dbWeb;
            if (SCCIBolted.Wa2 >= 2 * dbWeb) extra = "  APP";
            else
            {
                extra = "  N/A";
                Report += " کنترل چیدمان سوراخ در ورق وصله جان فیل شد\n";
            }
            Text = Exp + extra;
            CreateMath(Text);
            Paragraph p317sx = WordDoc.Paragraphs.Add();
            p317sx = CreateParagraph("B Nazanin", 11, p317sx, "نیروی برشی و لنگر پیچشی در طراحی ");
            // The web bolt counts are cast to int. nx runs along the splice and sets the plate
            // length and the block-shear bolt count. ny runs across and sets the holes deducted in
            // net shear.
            int nx = (int)SCCIBolted.WBoltN_Along;
            int ny = (int)SCCIBolted.WBoltN_Accross;
            // The web plate length along the splice is both end distances plus nx − 1 pitches. Tw
            // adds the moment of Vy about the bolt-group centre at bw/2, converted from mm to m.
            double bw = SCCIBolted.We2 + (nx - 1) * SCCIBolted.Wa2 + SCCIBolted.We2;
            // Vy is the vertical bolt-group shear, taken from Vu. Vx is the web axial share Pw,
            // acting along the splice.
            double Vy = Vu;
            double Vx = Pw;
            // Worked example: bw = 40 + 2·70 + 40 = 220 mm, Vy = 30 and Muw = 5 give Tw = 5 +
            // 30·0.11 = 8.3 T.m.
            double Tw = R(Muw + Vy * 0.5 * bw * 0.001);
            Text = "V_y=V_u=" + Vu + " T  ,V_x=P_w=" + Pw + " T";
            string Text3 = "   ,T_w=M_w+V_y  b_w/2=" + Tw + " T.m";
            
            CreateMath(Text+Text3);
            // x and y locate the farthest bolt from the centre of the group; r1 is its radius in
            // mm.
            double x = bw / 2 - SCCIBolted.We2;
            double y = SCCIBolted.h1 / 2 - SCCIBolted.We1;
            // Worked example: bw = 220, We2 = 40, h1 = 300 and We1 = 40 give x = 70 and y = 110.
            // Then r1 = √17000 ≈ 130.4 mm.
            double r1 = Math.Sqrt(Math.Pow(x, 2) + Math.Pow(y, 2));
            double Ixw = CalculateIxw(nx, ny, bw, dbWeb, SCCIBolted.We2, SCCIBolted.Wa2);
            // The two results are summed and scaled by 0.1⁴ to cm⁴ below, so they are used as mm⁴
            // values that already include the bolt area.
            double Iyw = CalculateIyw(ny, nx, SCCIBolted.h1, dbWeb, SCCIBolted.We1, SCCIBolted.Wa1);
            // mm⁴ are scaled by 0.1⁴ to give cm⁴. tau1 converts Tw in T.m and r in cm into kg/cm² by
            // the factor 100000.
            double J = R((Ixw + Iyw) * Math.Pow(0.1, 4));
            // A zero J, for example with no bolts or a zero diameter, makes tau1 Infinity and the
            // web slip check fails.
            double tau1 = R((Tw * r1 * 0.1) * 100000 / J);
            Text = "τ_1=(T_w r)/J=" + tau1 + "  kg/cm^2" + "   ,  J=I_x+I_y=π/4 〖d_b〗^2 ∑_(i=1)^n▒〖(x_i^2+y_i^2)〗="
             + J + " cm^4" + "   ,r=" + R(r1/10) + " cm";
            CreateMath(Text);
            // 0.0314/4 equals π/4 converted from mm² to cm², so with d = 20 mm, Ad = 3.14 cm².
            double Ad = Math.Round(0.0314 * dbWeb * dbWeb / 4, 2);
            // Theta stays in radians for Cos and Sin. It is only converted to degrees, with 3.14
            // as π, when printed.
            double Theta = R(Math.Atan2(x, y));
            // Atan2(x, y) measures the angle from the y axis, so cos θ = y/r1 and sin θ = x/r1.
            // The torsional stress acts at right angles to the radius, so its x part scales with y
            // and its y part with x. For x = 70 and y = 110, θ ≈ 32.5°.
            double tau1x = R(tau1 * Math.Cos(Theta));
            double tau1y = R(tau1 * Math.Sin(Theta));
            Text = "θ=" + R(Theta * 180 / 3.14) + "°" + "  ,τ_1x=τ_1  cos\u2061θ=" + tau1x + "  kg/cm^2" + "   ," + 
              "τ_1y=τ_1  sin\u2061θ=" + tau1y + "  kg/cm^2";
            CreateMath(Text);
            // Vy and Vx in T times 1000 give kg, spread over all nx·ny bolts and added to the
            // torsion components.
            double Tau1_num = Math.Pow(Vy * 1000 / (nx * ny * Ad) + tau1y, 2);
            double Tau2_num = Math.Pow(Vx * 1000 / (nx * ny * Ad) + tau1x, 2);
            // Worked example: Vy = 30 T, six bolts and Ad = 3.14 give 30000 / 18.84 ≈ 1592 kg/cm².
            // This is added to tau1y before squaring, and the x direction is combined the same
            // way.
            double Tau_Tot = R(Math.Sqrt(Tau1_num + Tau2_num));
            Text = "⟹    τ=√((V_y/(nA_d )+τ_1y )^2+(τ_1x+V_x/(nA_d ))^2 )=" + Tau_Tot + "  kg/cm^2" + 
              "  ," + "  A_d=π/4 〖d_b〗^2=" + Ad + " cm^2  ,n=" + nx * ny;
            CreateMath(Text);
            Paragraph p318sx = WordDoc.Paragraphs.Add();
            p318sx = CreateParagraph("B Nazanin", 12, p318sx, "کنترل کفایت ضخامت پیچ ");
            // Web bolt slip uses the same 0.339·T_b·2 rule as the flange, with the web bolt
            // diameter.
            double RnWeb = R(0.3390 * BoltedConnection.Bolt.GetBoltTb(SCCIBolted.WebBoltDia, SCCIBolted.Tb) * 2);
            Text = "R_n=μD_u h_f T_b n_s=" + RnWeb + " T  ,μ=0.3 ,D_u=1.13 ,h_f=1 ,T_b="
            + BoltedConnection.Bolt.GetBoltTb(SCCIBolted.WebBoltDia, SCCIBolted.Tb) + " T  ,n_s=2";
            CreateMath(Text);
            // τ in kg/cm² times Ad in cm² gives kg, and times 0.001 gives T, as RnWeb.
            double checkBolt = R(Tau_Tot * Ad * 0.001);
            // Worked example: Tau_Tot = 2000 kg/cm² and Ad = 3.14 give 6.28 T for the most loaded
            // bolt, compared with RnWeb at φ = 1.
            if (checkBolt <= RnWeb)
                Text = "Check τA_d=" + checkBolt + " ≤φR_n    App" +
                    "    ,φ=1,استاندارد سوراخ ";
            else
            {
                Text = "Check τA_d=" + checkBolt + " ≤φR_n    N.A" +
                    "    ,φ=1,استاندارد سوراخ ";
                Report += " کنترل کفایت ضخامت پیچ جان فیل شد\n";
            }
               
            CreateMath(Text);
            Paragraph p319sx = WordDoc.Paragraphs.Add();
            p319sx = CreateParagraph("B Nazanin", 12, p319sx, "کنترل برش در ورق ");
            // The area is doubled for the two web plates, one on each side of the column web.
            double RShearPlate = R(0.6 * Fy * SCCIBolted.h1 * SCCIBolted.s1 * 2 * 0.001 * 0.001);
            // Worked example: h1 = 300 and s1 = 8 give 0.6·24000·4800·1e-6 = 69.12 T for the two
            // plates.
            Text = "R_n=0.6F_y A_g=" + RShearPlate + " T  ,A_g=A_w1=" + SCCIBolted.h1 * SCCIBolted.s1 * 2 + " mm^2";
            CreateMath(Text);
            if (Vu <= RShearPlate * 0.9) Text = "Check V_u≤φR_n   App  ,φ=0.9";
            else
            {
                Text = "Check V_u≤φR_n   N.A  ,φ=0.9";
                Report += " کنترل برش در ورق وصله جان فیل شد\n";
            }
              
            CreateMath(Text);
            double holediaWeb = 0;
            // The web hole diameter is parsed separately from the flange holeDia, with 0 if the
            // text is not numeric.
            Double.TryParse(ConnectionDesign.BoltedConnection.Bolt.GetHoleDia(SCCIBolted.WebBoltDia), out holediaWeb);
            // Each plate loses ny holes across its height. Worked example: (2400 − 2·8·22)·2 =
            // 4096 mm², and 0.6·37000·4096·1e-6 ≈ 90.9 T.
            RShearPlate = R(0.6 * Fu * (SCCIBolted.h1 * SCCIBolted.s1 - ny * SCCIBolted.s1 * holediaWeb) * 2 * 0.001 * 0.001);
            Text = "R_n=0.6F_u A_n=" + RShearPlate + " T    ," + "A_n=A_w1-N_y d_b t_f1=" +
              (SCCIBolted.h1 * SCCIBolted.s1 - ny * SCCIBolted.s1 * holediaWeb) * 2 + "  mm^2";
            CreateMath(Text);
            if (Vu <= RShearPlate * 0.75) Text = "Check V_u≤φR_n   App  ,φ=0.75";
            else
            {
                Text = "Check V_u≤φR_n   N.A  ,φ=0.75";
                Report += " کنترل برش در ورق وصله جان فیل شد\n";
            }
               
            CreateMath(Text);
            Paragraph p320sx = WordDoc.Paragraphs.Add();
            p320sx = CreateParagraph("B Nazanin", 12, p320sx, "کنترل خمش و نیروی محوری سهم جان در ورق ");
            // This is the plastic modulus of two rectangular plates, each h1²·s1/4. Worked
            // example: h1 = 300 and s1 = 8 give 360000 mm³, printed as 360 cm³ and giving 8.64
            // T.m.
            double ZpWeb = 2 * SCCIBolted.h1 * SCCIBolted.h1 * SCCIBolted.s1 / 4;
            // This is the gross axial capacity of both web plates, taken as the denominator for Pw
            // in the interaction below.
            double RnPlWeb = R(Fy * 2 * SCCIBolted.h1 * SCCIBolted.s1 * 0.001 * 0.001);
            double RnZpWeb = R(Fy * ZpWeb * Math.Pow(0.001,3));
            Text = "R_n2=f_y Z_p=" + RnZpWeb + " T.m" + "   ,Z_p=2 (h_w^2 t_w)/4=" + R(ZpWeb * 0.001) + " cm^3" + "  ,φ=0.9";
            CreateMath(Text);
            Text = "R_n1=F_y A_g=" + RnPlWeb + " T" + "   ,A_g=A_w1=" + 2 * SCCIBolted.h1 * SCCIBolted.s1 * 0.01 + " cm^2" + "   ,φ =0.9";
            CreateMath(Text);
            double Ixw2 = R(2 * SCCIBolted.s1 * Math.Pow(SCCIBolted.h1, 3) / 12 * 0.0001);
            // This is the linear interaction of axial and bending on the web plates. A sum up to 1
            // passes, and a zero capacity makes the sum Infinity.
            double axialRatio = Pw / (0.9 * RnPlWeb);
            double bendingRatio = Muw / (0.9 * RnZpWeb);
            // Worked example: Pw = 6 against 0.9·115.2 gives 0.058, and Muw = 5 against 0.9·8.64
            // gives 0.643. The sum of 0.70 passes.
            if (axialRatio + bendingRatio <= 1)
                Text = "Check    P_w/(φR_n1 )+M_w/〖φR〗_n2≤1  " + R(axialRatio + bendingRatio) + "≤1 -> App";
            else
            {
                Text = "Check    P_w/(φR_n1 )+M_w/〖φR〗_n2≤1  " + R(axialRatio + bendingRatio) + "≥1 -> N/A";
                Report += " کنترل خمش و نیروی محوری سهم جان در ورق وصله جان فیل شد\n";
            }
               
            CreateMath(Text);
            string imagedPath_2 = Path.Combine(Path.GetTempPath(), "WblockShear.png");
            // A third drawing is written to its own temp file and then embedded, the same way as
            // the flange block-shear pictures.
            DrawBlochWebP_SCCIBolted(Sc, 20, 20, imagedPath_2);
            Paragraph paragraphW = WordDoc.Content.Paragraphs.Add();
            InlineShape imageShape_W = WordDoc.InlineShapes.AddPicture(imagedPath_2, false, true, paragraphW.Range);
            paragraphW.Range.ParagraphFormat.Alignment = Microsoft.Office.Interop.Word.WdParagraphAlignment.wdAlignParagraphCenter;
            Paragraph paragraphW1 = WordDoc.Paragraphs.Add();
            paragraphW1 = CreateParagraph("B Nazanin", 12, paragraphW1, "کنترل برش قالبی در ورق ");
            paragraphW1.Range.ParagraphFormat.Alignment = Microsoft.Office.Interop.Word.WdParagraphAlignment.wdAlignParagraphRight;
            // Worked example: two plates, s1 = 8, We2 = 40, nx = 3 and Wa2 = 70 give 2·8·180 =
            // 2880 mm².
            double AgvW = 2 * SCCIBolted.s1 * (SCCIBolted.We2 + (nx - 1) * SCCIBolted.Wa2); 
            // The tension leg runs from the edge to the first hole, less half a hole. Worked
            // example: 2·8·(40 − 11) = 464 mm².
            double AntW = 2 * SCCIBolted.s1 * (SCCIBolted.We1 - holediaWeb * 0.5);
            // Each plate loses nx − 0.5 holes along the shear line. Worked example: 2880 −
            // 2·2.5·22·8 = 2000 mm².
            double AnvW = AgvW - 2 * (nx - 0.5) * holediaWeb * SCCIBolted.s1;
            double RnW_block1 = R(0.6 * Fy * AgvW * 0.001 * 0.001 + 0.5 * Fu * AntW * 0.001 * 0.001);
            double RnW_block2 = R(0.6 * Fu * AnvW * 0.001 * 0.001 + 0.5 * Fu * AntW * 0.001 * 0.001);
            Text = "R_n1=0.6f_y A_gv+U_bs f_u A_nt=" + RnW_block1 + " T" + "   ," + "U_bs=0.5";
            Text2 = "   ,R_n2=0.6f_u A_nv+U_bs f_u A_nt=" + RnW_block2 + " T";
            CreateMath(Text + Text2);
            Text = "A_gv=2(w_e2+(N_x-1)W_a2)t_w=" + AgvW + " mm^2" + "   ,A_nt=2(w_e1-d_b/2)t_w=" + AntW + " mm^2";
            Text2 = "A_nv=A_gv-2(N_x-0.5)d_b t_w=" + AnvW + " mm^2" + "  N_x=" + nx + 
            "   ,A_d=π/4 〖d_b〗^2=" + Ad + "  cm^2";
            CreateMath(Text);
            CreateMath(Text2);
            // The highest bolt stress, at the farthest bolt, is applied to every bolt on the
            // block-shear path. This is the assumption the closing paragraph states.
            if (Tau_Tot * Ad * nx * 0.001 <= Math.Min(0.75 * RnW_block1, 0.75 * RnW_block2))
                Text = "Check  τA_d*N_Block≤Min(φR_n1,φR_(n2) )" + "    App" + "   φ=0.75   ,N_Block=N_x=" + 
                    nx + "  ,τ=" + Tau_Tot + " kg/cm^2";
            else
            {
                Text = "Check  τA_d*N_Block≤Min(φR_n1,φR_(n2) )" + "    N.A" + "   φ=0.75   ,N_Block=N_x=" +
                nx + "  ,τ=" + Tau_Tot + " kg/cm^2";
                Report += " کنترل برش قالبی در ورق در ورق وصله جان فیل شد\n";
            }
               
            CreateMath(Text);
            Paragraph p321sx = WordDoc.Paragraphs.Add();
            p321sx = CreateParagraph("B Nazanin", 12, p321sx, "بدلیل وجود پیچش، تنش در پیچ ها یکسان نیست و با توجه به "+
                "فاصله از مرکز هندسی پیچ ها متغیر است. با فرض بیشترین تنش ایجاد شده در پیچ ها ( دور ترین پیچ از مرکز هندسی )"+
                " وفرض کردن ان برای پیچ های در مسیر برش ( فرضی در جهت اطمینان ) کنترل انجام شده است   ");
            p321sx.Range.ParagraphFormat.Alignment = Microsoft.Office.Interop.Word.WdParagraphAlignment.wdAlignParagraphRight;
            // The wait text is cleared only after every section has been written.
            label72.Text = "";
            // Word is made visible before the COM references are released, so the document stays
            // open for the user. Releasing only drops this process's references; it does not close
            // Word.
            WordApp.Visible = true;
            // Release Word objects
            if (System.Runtime.InteropServices.Marshal.IsComObject(WordDoc)) System.Runtime.InteropServices.Marshal.ReleaseComObject(WordDoc);
            // The fields are set to null after release, so no later use of them in this form
            // reaches a released object.
            WordDoc = null;
            if (System.Runtime.InteropServices.Marshal.IsComObject(WordApp)) System.Runtime.InteropServices.Marshal.ReleaseComObject(WordApp);
            WordApp = null;
            // The message appears whether or not any check failed. Failures are only collected in
            // Report, which this method does not display.
            MessageBox.Show("The document is produced", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information);
        }
    }
}
