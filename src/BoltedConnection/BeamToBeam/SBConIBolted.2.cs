/*
 * Holds the section sizes, bolt choices, edge and spacing values and bolt counts for a bolted
 * beam-to-beam splice of an I-shaped section, and derives section quantities from them. The
 * constructor sets every property except L, La, Pu and W, which stay 0 until assigned. GetHeight,
 * GetI, GetIf, GetIw and GetZ read only t, b, s and h, and Getbw reads only We2, Wa2 and WBoltNx.
 * No method changes state, so after construction they can be called in any order.
 */
using System;

namespace ConnectionDesign.BoltedConnection.BeamToBeam
{
    public class SBConIBolted
    {
        public double t { get; set; }
        public double b { get; set; }
        public double s { get; set; }
        public double h { get; set; }

        public double t1 { get; set; }
        public double b1 { get; set; }
        public double s1 { get; set; }
        public double h1 { get; set; }

        public double t2 { get; set; }
        public double b2 { get; set; }

        public double L { get; set; }
        public double La { get; set; }
        public double Pu { get; set; }
        public double W { get; set; }

        public double BoltFu { get; set; }
        public BoltDia WebBoltDia { get; set; }
        public BoltDia FlangeBoltDia { get; set; }
        public BoltTb Tb { get; set; }
        
        public double Fe1 { get; set; }
        public double Fe2 { get; set; }
        public double Fa1 { get; set; }
        public double Fa2 { get; set; }

        public double We1 { get; set; }
        public double We2 { get; set; }
        public double Wa1 { get; set; }
        public double Wa2 { get; set; }

        public int FBoltN { get; set; }
        public int WBoltNx { get; set; }
        public int WBoltNy { get; set; }

        public SBConIBolted(double T, double B, double S, double H,
            double T1, double B1, double S1, double H1, double T2, double B2, double BFu,
            BoltDia WBoltDia, BoltDia FBoltDia, BoltTb TB, 
            double fe1, double fe2, double fa1, double fa2,
            double we1, double we2, double wa1, double wa2, int fBoltN,int wBoltNx, int wBoltNy)
        {
            this.t = T;
            this.b = B;
            this.s = S;
            this.h = H;

            this.t1 = T1;
            this.b1 = B1;
            this.s1 = S1;
            this.h1 = H1;
            this.t2 = T2;
            this.b2 = B2;

            this.BoltFu = BFu;
            this.WebBoltDia = WBoltDia;
            this.FlangeBoltDia = FBoltDia;
            this.Tb = TB;

            this.Fe1 = fe1;
            this.Fe2 = fe2;
            this.Fa1 = fa1;
            this.Fa2 = fa2;

            this.We1 = we1;
            this.We2 = we2;
            this.Wa1 = wa1;
            this.Wa2 = wa2;
            this.FBoltN = fBoltN;
            this.WBoltNx = wBoltNx;
            this.WBoltNy = wBoltNy;
        }

        public double GetHeight()
        {
            return 2 * t + h;
        }
        public double Getbw()
        {
            // Adds two We2 margins around WBoltNx − 1 gaps of Wa2; e.g. We2 = 40, Wa2 = 70,
            // WBoltNx = 3 gives 40 + 140 + 40 = 220.
            return We2 + (WBoltNx - 1) * Wa2 + We2;
        }
        public double GetI()
        {
            // Adds the GetIf and GetIw terms before dividing by 10000 and rounding to one decimal,
            // so it can differ by 0.1 from the sum of those two rounded results; e.g. b = 200, t =
            // 10, h = 300, s = 8 gives (96133333.3 + 18000000) / 10000 = 11413.3.
            return Math.Round((b * Math.Pow(t, 3) / 6 + 0.5 * b * t * Math.Pow(h + t, 2) + Math.Pow(h, 3) * s / 12) / 10000, 1);
        }
        public double GetIf()
        {
            return Math.Round((b * Math.Pow(t, 3) / 6 + 0.5 * b * t * Math.Pow(h + t, 2)) / 10000, 1);
        }
        public double GetIw()
        {
            return Math.Round(Math.Pow(h, 3) * s / 12 / 10000, 1);
        }
        public double GetZ()
        {
            return Math.Round((b * t * (h + t) + Math.Pow(h, 2) * s * 0.25) / 1000, 1);
        }


    }
}
