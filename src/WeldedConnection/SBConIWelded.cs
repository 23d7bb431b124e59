/*
 * Holds the sizes of an I-beam, its plates, lengths, welds, electrode, L, La, W and Pu. From b, t,
 * h and s alone it computes depth and section properties, reading the current values at each call.
 */
using System;

namespace ConnectionDesign.WeldedConnection
{
    public class SBConIWelded
    {
        public double t { get; set; }
        public double b { get; set; }
        public double s { get; set; }
        public double h { get; set; }
        public double t1 { get; set; }
        public double b1 { get; set; }
        public double s1 { get; set; }
        public double h1 { get; set; }
        public double Lf { get; set; }
        public double Lw { get; set; }
        public double L { get; set; }
        public double La { get; set; }
        public double Pu { get; set; }
        public double W { get; set; }
        public double WeldPlateOnFlange { get; set; }
        public double WeldPlateOnWeb { get; set; }

        public ElectrodFu Elec { get; set; }

        /// <summary>
        /// The argument order is: beam sizes, plate sizes, lf, lw, the two welds, elec, l, la, w,
        /// pu.
        /// </summary>
        public SBConIWelded(double T, double B, double S, double H, double T1, double B1, double S1, double H1, double lf, double lw, double FlangeWeld, double WebWeld, ElectrodFu elec, double l, double la, double w, double pu)
        {
            t = T; b = B; s = S; h = H;
            t1 = T1; b1 = B1; s1 = S1; h1 = H1;

            WeldPlateOnFlange = FlangeWeld;
            WeldPlateOnWeb = WebWeld;
            Elec = elec;
            L = l; La = la; W = w; Pu = pu;

            Lw = lw; Lf = lf;
        }
        public double GetHeight()
        {
            return 2 * t + h;
        }
        public double GetZ()
        {
            // Adds b·t·(h + t) for the flanges and h²·s/4 for the web, then divides by 1000; b =
            // 200, t = 10, h = 300 and s = 8 give 800.
            return Math.Round((b * t * (h + t) + Math.Pow(h, 2) * s / 4) / 1000, 1);
        }
        public double GetI()
        {
            // Sums b·t³/6, 0.5·b·t·(h + t)² and h³·s/12, then divides by 10000, giving 11413.3 for
            // those sizes. GetIf and GetIw return its flange and web parts, each rounded
            // separately.
            return Math.Round((b / 6 * Math.Pow(t, 3) + 0.5 * b * t * Math.Pow((h + t), 2) + Math.Pow(h, 3) * s / 12) / 10000, 1);
        }
        public double GetIf()
        {
            return Math.Round((b / 6 * Math.Pow(t, 3) + 0.5 * b * t * Math.Pow((h + t), 2)) / 10000, 1);
        }
        public double GetIw()
        {
            return Math.Round(Math.Pow(h, 3) * s / 12 / 10000, 1);
        }
    }
}
