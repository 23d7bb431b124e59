namespace ConnectionDesign.WeldedConnection
{
    /// <summary>
    /// The plate steel of a splice, shared by the three splice types.
    /// </summary>
    public class Material
    {
        public double PlateFy { get; set; }
        public double PlateFu { get; set; }
        public double Ry { get; set; }
    }
}
