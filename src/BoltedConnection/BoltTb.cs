/*
 * Two bolt grades: A325 is 0 and A490 is 1.
 */
namespace ConnectionDesign.BoltedConnection
{
    public enum BoltTb
    {
        A325 = 0, A490 = 1
    }
}
