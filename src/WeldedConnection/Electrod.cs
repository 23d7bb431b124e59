/*
 * Maps four electrode grades to fixed strengths through GetElecFu, from 4200 for E60 up to 6200
 * for E90.
 */
namespace ConnectionDesign.WeldedConnection
{
    public enum ElectrodFu
    {
        E60 = 0,
        E70 = 1,
        E80 = 2,
        E90 = 3
    }

    public static class Electrod
    {
        /// <summary>
        /// Returns the electrode strength for the grade, in kg/cm^2.
        /// </summary>
        public static double GetElecFu(ElectrodFu E)
        {
            double df = 0;
            if (E == ElectrodFu.E60) return 4200;
            else if (E == ElectrodFu.E70) return 4900;
            else if (E == ElectrodFu.E80) return 5500;
            else if (E == ElectrodFu.E90) return 6200;
            // Any value outside the four members, such as a cast integer, gets 0.
            return df;
        }
    }
}
