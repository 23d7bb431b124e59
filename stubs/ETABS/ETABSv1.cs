// Stand-in for the ETABS API (ETABSv1), which no package registry serves: a plain stand-in for the
// host program, holding only the members the program calls.
namespace ETABSv1
{
    public enum eUnits
    {
        Ton_m_C = 12
    }
}
