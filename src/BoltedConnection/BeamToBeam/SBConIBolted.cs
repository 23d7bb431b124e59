using ETABSv1;
using System.Linq;
using System.Runtime.CompilerServices;

namespace ConnectionDesign.BoltedConnection.BeamToBeam
{
    /// <summary>
    /// Plain data holder for one bolted beam-to-beam splice; the drawing code scales every integer
    /// field by the same factor, so all lengths must share one unit.
    /// </summary>
    public class SBConIBolted
    {
        public int b;    // Secondary Beam flange width - interface flange (Bottom Beam flange)
        public int t;    // Secondary Beam flange thickness - interface flange (Bottom Beam flange)
        public int h;    // Secondary/Interface Beam Depth
        public int w;    // Secondary Beam web - Interface Beam web thickness

        public int b1;   // Interface Beam flange width - Interface  flange (Top Beam flange)
        public int t1;   // Interface Beam flange thickness - Interface flange (Top Beam flange)
        public int s1;   // Interface Beam flange clear height
        public int h1;   // Interface Beam flange overall height

        public int b2;   // Primary Beam Protruded height
        public int t2;   // Primary Beam Protruded thickness

        public int Fe1;  // End distance of Bolts in flange from the edge of Interface Beam flange
        public int Fe2;  // End distance of Bolts in flange from the edge of Secondary Beam flange
        public int Fa1;  // Vertical spacing between the Bolts in top and bottom flange
        public int Fa2;  // Horizontal spacing between the Bolts in flange

        public int We1;  // Vertical end distance of Bolts in web
        public int We2;  // Horizontal end distance of Bolts in web
        public int Wa1;  // Vertical spacing between the Bolts in web
        public int Wa2;  // Horizontal spacing between the Bolts in web

        /// <summary>
        /// Diameter is kept as a text key passed to Bolt.GetBoltProp, which returns the bolt, nut
        /// and washer sizes used in the drawings.
        /// </summary>
        public string FlangeBoltDia; // Flange Bolt diameter
        public string WebBoltDia;    // Web Bolt diameter
        /// <summary>
        /// The same count is used for the top and the bottom flange rows and for each side of the
        /// joint.
        /// </summary>
        public int FBoltN;           // Number of Bolts in the Bottom flange
        /// <summary>
        /// The web is drawn as a WBoltNx by WBoltNy grid on each side of the joint; zero in either
        /// count draws no web bolts.
        /// </summary>
        public int WBoltNx;           // Number of Bolts in the web in horizontal direction
        public int WBoltNy;                 // Number of Bolts in the web in vertical direction

        public double Cost;          // Cost of Connected Steel Beams Connection
    }
}
