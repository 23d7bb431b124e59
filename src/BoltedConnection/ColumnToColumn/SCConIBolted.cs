/*
 * Holds two I-shaped sections, suffixed _one and _two, together with further plate sizes, bolt
 * choices, edge and spacing values, bolt counts, ColHeight and the loads Mux, Vu and Pu for a
 * bolted column-to-column splice. The _one and _two method groups apply the same four formulas as
 * the beam splice class, and each group reads only its own t, b, s and h set. The constructor
 * assigns every property and the methods only read them, so results depend only on the values
 * passed in or set later.
 */
using System;

namespace ConnectionDesign.BoltedConnection.ColumnToColumn
{
    public class SCConIBolted
    {
        public double ColHeight { get; set; }

        public double t_one { get; set; }
        public double b_one { get; set; }
        public double s_one { get; set; }
        public double h_one { get; set; }

        public double t_two { get; set; }
        public double b_two { get; set; }
        public double s_two { get; set; }
        public double h_two { get; set; }

        public double t1 { get; set; }
        public double b1 { get; set; }
        public double s1 { get; set; }
        public double h1 { get; set; }

        public double t2 { get; set; }
        public double b2 { get; set; }

        public double BoltFu { get; set; }
        public BoltDia WebBoltDia { get; set; }
        public BoltDia FlangeBoltDia { get; set; }
        public BoltTb Tb { get; set; }

        public double Fe1 { get; set; }
        /// <summary>
        /// Bolt counts here are double, unlike the int counts in the beam splice class, so
        /// fractional values are accepted without a cast.
        /// </summary>
        public double FBoltN_Accross { get; set; }
        public double FBoltN_Along { get; set; }
        public double Fe2 { get; set; }
        public double Fa1 { get; set; }
        public double Fa2 { get; set; }

        public double We1 { get; set; }
        public double WBoltN_Accross { get; set; }
        public double WBoltN_Along { get; set; }
        public double We2 { get; set; }
        public double Wa1 { get; set; }
        public double Wa2 { get; set; }

        public double Mux { get; set; }
        public double Vu { get; set; }
        public double Pu { get; set; }

        /// <summary>
        /// The plate parameters come as B1, T1, H1, S1, B2, T2, width before thickness, which
        /// differs from both the property order and the beam class constructor. They are all
        /// double, so passing them in the beam order still compiles and puts each value in the
        /// neighbouring property. ColumnHeight follows the web spacing values and precedes mux, vu
        /// and pu.
        /// </summary>
        public SCConIBolted(double T_One, double B_One, double S_One, double H_One, double T_two, double B_two, double S_two, double H_two,
            double B1, double T1, double H1, double S1, double B2, double T2, double BFu, BoltDia webBoltDia, BoltDia flangeBoltDia, BoltTb tb,
            double fe1, double fBoltN_Accross, double fBoltN_Along, double fe2, double fa1, double fa2,
            double we1, double wBoltN_Accross, double wBoltN_Along, double we2, double wa1, double wa2, double ColumnHeight,
            double mux, double vu, double pu)
        {
            this.t_one = T_One;
            this.b_one = B_One;
            this.s_one = S_One;
            this.h_one = H_One;
            this.t_two = T_two;
            this.b_two = B_two;
            this.s_two = S_two;
            this.h_two = H_two;

            this.b1 = B1;
            this.t1 = T1;
            this.h1 = H1;
            this.s1 = S1;
            this.b2 = B2;
            this.t2 = T2;

            this.BoltFu = BFu;
            this.WebBoltDia = webBoltDia;
            this.FlangeBoltDia = flangeBoltDia;
            this.Tb = tb;

            this.Fe1 = fe1;
            this.FBoltN_Accross = fBoltN_Accross;
            this.FBoltN_Along = fBoltN_Along;
            this.Fe2 = fe2;
            this.Fa1 = fa1;
            this.Fa2 = fa2;

            this.We1 = we1;
            this.WBoltN_Accross = wBoltN_Accross;
            this.WBoltN_Along = wBoltN_Along;
            this.We2 = we2;
            this.Wa1 = wa1;
            this.Wa2 = wa2;
            this.ColHeight = ColumnHeight;
            this.Mux = mux;
            this.Vu = vu;
            this.Pu = pu;
        }

        /// <summary>
        /// Adds the flange and web terms before dividing by 10000 and rounding to one decimal; e.g.
        /// b_one = 250, t_one = 12, h_one = 276, s_one = 10 gives (72000 + 124416000 + 17520480) /
        /// 10000 = 14200.8.
        /// </summary>
        public double GetIOne()
        {
            return Math.Round((b_one * Math.Pow(t_one, 3) / 6 + 0.5 * b_one * t_one * Math.Pow(h_one + t_one, 2) + Math.Pow(h_one, 3) * s_one / 12) / 10000, 1);
        }
        /// <summary>
        /// GetIfOne and GetIwOne each round separately, so their sum can differ from GetIOne by
        /// 0.1.
        /// </summary>
        public double GetIfOne()
        {
            return Math.Round((b_one * Math.Pow(t_one, 3) / 6 + 0.5 * b_one * t_one * Math.Pow(h_one + t_one, 2)) / 10000, 1);
        }
        public double GetIwOne()
        {
            return Math.Round(Math.Pow(h_one, 3) * s_one / 12 / 10000, 1);
        }
        /// <summary>
        /// Scales by 1000 rather than 10000; with the GetIOne example values, (864000 + 190440) /
        /// 1000 = 1054.4.
        /// </summary>
        public double GetZOne()
        {
            return Math.Round((b_one * t_one * (h_one + t_one) + Math.Pow(h_one, 2) * s_one * 0.25) / 1000, 1);
        }

        /// <summary>
        /// Uses the same formulas as the _one group, applied to t_two, b_two, s_two and h_two; the
        /// two sections are computed independently and nothing here compares them.
        /// </summary>
        public double GetITwo()
        {
            return Math.Round((b_two * Math.Pow(t_two, 3) / 6 + 0.5 * b_two * t_two * Math.Pow(h_two + t_two, 2) + Math.Pow(h_two, 3) * s_two / 12) / 10000, 1);
        }
        public double GetIfTwo()
        {
            return Math.Round((b_two * Math.Pow(t_two, 3) / 6 + 0.5 * b_two * t_two * Math.Pow(h_two + t_two, 2)) / 10000, 1);
        }
        public double GetIwTwo()
        {
            return Math.Round(Math.Pow(h_two, 3) * s_two / 12 / 10000, 1);
        }
        public double GetZTwo()
        {
            return Math.Round((b_two * t_two * (h_two + t_two) + Math.Pow(h_two, 2) * s_two * 0.25) / 1000, 1);
        }

    }
}
