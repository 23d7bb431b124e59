/*
 * Maps each BoltDia value to fixed numeric data. GetBoltProp fills six shared static properties
 * and returns them as an array, GetHoleDia and GetBoltDia return text, and GetBoltTb picks a value
 * by both BoltTb grade and diameter. Because everything is static, Ab to Bn hold whatever the
 * latest GetBoltProp call wrote, and every caller sees the same values. Unmatched input gives an
 * empty string from the text methods and 0 from GetBoltTb, while GetBoltProp leaves the properties
 * unchanged.
 */
namespace ConnectionDesign.BoltedConnection
{
    public static class Bolt
    {
        public static BoltDia bolt { get; set; }

        /// <summary>
        /// Written only by GetBoltProp; they keep the previous diameter's values until the next
        /// call and are 0 before the first one.
        /// </summary>
        public static double Ab { get; set; }
        public static double Bb { get; set; }
        public static double Aw { get; set; }
        public static double Bw { get; set; }
        public static double An { get; set; }
        public static double Bn { get; set; }

        /// <summary>
        /// Runs through independent if blocks rather than else-if; a BoltDia holds one value, so at
        /// most one block runs. A diameter with no block, such as a cast enum value, skips them
        /// all, and the returned array repeats the values from the previous call.
        /// </summary>
        public static double[] GetBoltProp(BoltDia Dia)
        {
            if (Dia == BoltDia.M12)
            {
                Ab = 24;
                Bb = 7.5;
                Aw = 26;
                Bw = 3;
                An = 24;
                Bn = 10.4;
            }
            if (Dia == BoltDia.M16)
            {
                Ab = 30;
                Bb = 10;
                Aw = 34;
                Bw = 4;
                An = 30;
                Bn = 14.5;
            }
            if (Dia == BoltDia.M20)
            {
                Ab = 35;
                Bb = 12.5;
                Aw = 37;
                Bw = 4;
                An = 35;
                Bn = 17.5;
            }
            if (Dia == BoltDia.M22)
            {
                Ab = 39;
                Bb = 14;
                Aw = 41;
                Bw = 4;
                An = 39;
                Bn = 19.4;
            }
            if (Dia == BoltDia.M24)
            {
                Ab = 45;
                Bb = 15;
                Aw = 47;
                Bw = 4;
                An = 45;
                Bn = 21.5;
            }
            if (Dia == BoltDia.M27)
            {
                Ab = 51;
                Bb = 17;
                Aw = 53;
                Bw = 5;
                An = 51;
                Bn = 23.8;
            };
            if (Dia == BoltDia.M30)
            {
                Ab = 55;
                Bb = 25.6;
                Aw = 57;
                Bw = 6;
                An = 55;
                Bn = 25.6;
            };
            if (Dia == BoltDia.M36)
            {
                Ab = 66;
                Bb = 31;
                Aw = 68;
                Bw = 6;
                An = 66;
                Bn = 31;
            };
            // Callers read by position: index 0 is Ab, 1 Bb, 2 Aw, 3 Bw, 4 An, 5 Bn; for M20 that
            // is {35, 12.5, 37, 4, 35, 17.5}. A new array is built on each call, so changing it
            // does not touch the properties.
            double[] boltProp = new double[] { Ab, Bb, Aw, Bw, An, Bn };
            return boltProp;
        }

        /// <summary>
        /// Returns the table value as text, e.g. M20 gives "22"; each result is 2 above the
        /// GetBoltDia number for M12 to M22 and 3 above it for M24 to M36.
        /// </summary>
        public static string GetHoleDia(BoltDia Dia)
        {
            string holeDia = "";
            if (Dia == BoltDia.M12)
            {
                return "14";
            }
            else if (Dia == BoltDia.M16)
            {
                return "18";
            }
            else if (Dia == BoltDia.M20)
            {
                return "22";
            }
            else if (Dia == BoltDia.M22)
            {
                return "24";
            }
            else if (Dia == BoltDia.M24)
            {
                return "27";
            }
            else if (Dia == BoltDia.M27)
            {
                return "30";
            }
            else if (Dia == BoltDia.M30)
            {
                return "33";
            }
            else if (Dia == BoltDia.M36)
            {
                return "39";
            }
            else
                return holeDia;
        }

        /// <summary>
        /// Returns the digits after the M in the enum name, e.g. M27 gives "27", or the empty
        /// boltDia when no case matches.
        /// </summary>
        public static string GetBoltDia(BoltDia Dia)
        {
            string boltDia = "";
            if (Dia == BoltDia.M12)
            {
                return "12";
            }
            // A plain if behaves the same as else-if here, because the M12 branch has already
            // returned.
            if (Dia == BoltDia.M16)
            {
                return "16";
            }
            else if (Dia == BoltDia.M20)
            {
                return "20";
            }
            else if (Dia == BoltDia.M22)
            {
                return "22";
            }
            else if (Dia == BoltDia.M24)
            {
                return "24";
            }
            else if (Dia == BoltDia.M27)
            {
                return "27";
            }
            else if (Dia == BoltDia.M30)
            {
                return "30";
            }
            else if (Dia == BoltDia.M36)
            {
                return "36";
            }
            return boltDia;
        }

        /// <summary>
        /// Looks a value up by grade first and diameter second, returning as soon as both match;
        /// e.g. A490 with M24 gives 26.22. For every listed diameter the A490 value is larger than
        /// the A325 one.
        /// </summary>
        public static double GetBoltTb(BoltDia Dia, BoltTb boltTb)
        {
            double boltTb0 = 0;
            if (boltTb == BoltTb.A325)
            {
                if (Dia == BoltDia.M12)
                {
                    return 4.97;
                }
                if (Dia == BoltDia.M16)
                {
                    return 9.27;
                }
                if (Dia == BoltDia.M20)
                {
                    return 14.47;
                }
                if (Dia == BoltDia.M22)
                {
                    return 17.95;
                }
                if (Dia == BoltDia.M24)
                {
                    return 20.9;
                }
                if (Dia == BoltDia.M27)
                {
                    return 27.3;
                }
                if (Dia == BoltDia.M30)
                {
                    return 33.26;
                }
                if (Dia == BoltDia.M36)
                {
                    return 48.46;
                }
            }
            // An A325 grade with an unlisted diameter falls through to here, fails this test and
            // ends at the 0 below.
            if (boltTb == BoltTb.A490)
            {
                if (Dia == BoltDia.M12)
                {
                    return 6.22;
                }
                if (Dia == BoltDia.M16)
                {
                    return 11.63;
                }
                if (Dia == BoltDia.M20)
                {
                    return 18.26;
                }
                if (Dia == BoltDia.M22)
                {
                    return 22.55;
                }
                if (Dia == BoltDia.M24)
                {
                    return 26.22;
                }
                if (Dia == BoltDia.M27)
                {
                    return 34.04;
                }
                if (Dia == BoltDia.M30)
                {
                    return 41.59;
                }
                if (Dia == BoltDia.M36)
                {
                    return 60.65;
                }
            }
            // Returned for any grade other than A325 or A490, or for any diameter with no case
            // under its grade.
            return boltTb0;
        }
    }
}
