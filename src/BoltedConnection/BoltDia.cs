/*
 * Eight metric bolt diameters, from M12 as 0 up to M36 as 7.
 */
namespace ConnectionDesign.BoltedConnection
{
    public enum BoltDia
    {
        M12 = 0,
        M16 = 1,
        M20 = 2,
        M22 = 3,
        M24 = 4,
        M27 = 5,
        M30 = 6,
        M36 = 7
    }
}
