// Stand-in for the AutoCAD host program's automation objects (namespace AutoCAD), which no package
// registry serves: a plain stand-in for a drawing host, not the product, holding only the members the
// program calls. The application opens with one drawing whose layers are "0" to "8" (index 0 to 8).
// Each entity added to model space takes the active layer, is kept in model space (enumerate it) and
// is written to standard output as one line: handle, kind, layer, points, text.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Runtime.InteropServices;

namespace AutoCAD
{
    /// <summary>Found by ProgID (Interaction.CreateObject under Mono); opens with one drawing.</summary>
    [ProgId("AutoCAD.Application.24.1")]
    public class AcadApplication
    {
        public AcadApplication()
        {
            ActiveDocument = new AcadDocument();
            Documents = new AcadDocuments(ActiveDocument);
        }

        public AcadDocuments Documents { get; }
        public AcadDocument ActiveDocument { get; }
        public bool Visible { get; set; }
    }

    public class AcadDocuments
    {
        private readonly List<AcadDocument> documents;

        internal AcadDocuments(params AcadDocument[] open) { documents = open.ToList(); }

        public int Count => documents.Count;
    }

    public class AcadDocument
    {
        public AcadDocument()
        {
            Layers = new AcadLayers();
            ActiveLayer = Layers.Item(0);
            ModelSpace = new AcadModelSpace(this);
        }

        public AcadLayers Layers { get; }
        public AcadLayer ActiveLayer { get; set; }
        public AcadModelSpace ModelSpace { get; }
    }

    /// <summary>The drawing's fixed layers, "0" to "8"; Item takes the index.</summary>
    public class AcadLayers
    {
        private readonly List<AcadLayer> layers =
            Enumerable.Range(0, 9).Select(i => new AcadLayer(i.ToString(CultureInfo.InvariantCulture))).ToList();

        public AcadLayer Item(object index) => layers[Convert.ToInt32(index)];
    }

    public class AcadLayer
    {
        internal AcadLayer(string name) { Name = name; }

        public string Name { get; }
    }

    /// <summary>Model space of a drawing: enumerating it gives the entities in the order they were added.</summary>
    public class AcadModelSpace : IEnumerable<AcadEntity>
    {
        private readonly AcadDocument document;
        private readonly List<AcadEntity> entities = new List<AcadEntity>();

        internal AcadModelSpace(AcadDocument document) { this.document = document; }

        /// <summary>Vertices as x, y, z triples.</summary>
        public AcadPolyline AddPolyline(double[] verticesList) =>
            Add(new AcadPolyline((double[])verticesList.Clone()), document.ActiveLayer.Name, "");

        public AcadText AddText(string textString, double[] insertionPoint, double height) =>
            Add(new AcadText(textString, (double[])insertionPoint.Clone(), height), document.ActiveLayer.Name, "");

        public AcadCircle AddCircle(double[] center, double radius) =>
            Add(new AcadCircle((double[])center.Clone(), radius), document.ActiveLayer.Name, "");

        internal T Add<T>(T entity, string layer, string note) where T : AcadEntity
        {
            entity.Space = this;
            entity.Layer = layer;
            entities.Add(entity);
            entity.Handle = entities.Count;
            Console.WriteLine("AutoCAD: #{0} {1} layer {2}{3}: {4}", entity.Handle, entity.Kind, layer, note, entity.Describe());
            return entity;
        }

        public IEnumerator<AcadEntity> GetEnumerator() => entities.GetEnumerator();
        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
    }

    /// <summary>What every drawn entity has: its number in model space (from 1) and its layer's name.</summary>
    public abstract class AcadEntity
    {
        internal AcadModelSpace Space;

        public int Handle { get; internal set; }
        public string Layer { get; internal set; }

        internal abstract string Kind { get; }
        internal abstract string Describe();

        /// <summary>Adds the copy to the original's space and layer, written as a mirror of it.</summary>
        internal T AddMirror<T>(T copy) where T : AcadEntity => Space.Add(copy, Layer, " (mirror of #" + Handle + ")");

        /// <summary>Reflection of a point in the XY plane about the line through p1 and p2; z is kept.</summary>
        internal static double[] Reflect(double[] p, double[] p1, double[] p2)
        {
            double dx = p2[0] - p1[0], dy = p2[1] - p1[1];
            double k = ((p[0] - p1[0]) * dx + (p[1] - p1[1]) * dy) / (dx * dx + dy * dy);
            return new[] { 2 * (p1[0] + k * dx) - p[0], 2 * (p1[1] + k * dy) - p[1], p[2] };
        }

        internal static double[] Rotate(double[] p, double[] basePoint, double angle)
        {
            double x = p[0] - basePoint[0], y = p[1] - basePoint[1];
            return new[] { basePoint[0] + x * Math.Cos(angle) - y * Math.Sin(angle), basePoint[1] + x * Math.Sin(angle) + y * Math.Cos(angle), p[2] };
        }

        internal static string Format(double value) =>
            (Math.Round(value, 3) + 0.0).ToString(CultureInfo.InvariantCulture);

        internal static string Format(double[] point) =>
            "(" + string.Join(", ", point.Select(Format)) + ")";
    }

    public class AcadPolyline : AcadEntity
    {
        internal AcadPolyline(double[] coordinates)
        {
            Coordinates = coordinates;
            StartWidths = new double[coordinates.Length / 3];
            EndWidths = new double[coordinates.Length / 3];
        }

        /// <summary>Vertices as x, y, z triples.</summary>
        public double[] Coordinates { get; }
        /// <summary>Width at the start and at the end of each segment (index i: vertex i to i + 1).</summary>
        public double[] StartWidths { get; }
        public double[] EndWidths { get; }

        internal override string Kind => "Polyline";

        internal override string Describe()
        {
            var text = string.Join(" ", Enumerable.Range(0, Coordinates.Length / 3)
                .Select(i => Format(new[] { Coordinates[3 * i], Coordinates[3 * i + 1], Coordinates[3 * i + 2] })));
            for (int i = 0; i < StartWidths.Length; i++)
                if (StartWidths[i] != 0 || EndWidths[i] != 0)
                    text += " width " + i + ": " + Format(StartWidths[i]) + " to " + Format(EndWidths[i]);
            return text;
        }

        public AcadPolyline Mirror(double[] point1, double[] point2)
        {
            var coordinates = new double[Coordinates.Length];
            for (int i = 0; i + 2 < Coordinates.Length; i += 3)
                Array.Copy(Reflect(new[] { Coordinates[i], Coordinates[i + 1], Coordinates[i + 2] }, point1, point2), 0, coordinates, i, 3);
            var copy = new AcadPolyline(coordinates);
            StartWidths.CopyTo(copy.StartWidths, 0);
            EndWidths.CopyTo(copy.EndWidths, 0);
            return AddMirror(copy);
        }

        public void SetWidth(int segmentIndex, double startWidth, double endWidth)
        {
            StartWidths[segmentIndex] = startWidth;
            EndWidths[segmentIndex] = endWidth;
            Console.WriteLine("AutoCAD: #{0} width of segment {1}: {2} to {3}", Handle, segmentIndex, Format(startWidth), Format(endWidth));
        }
    }

    /// <summary>
    /// Single-line text. Mirror copies it with its points reflected but its rotation and alignment
    /// kept, so the copy reads the right way round (text is not mirrored, as by default in the host).
    /// </summary>
    public class AcadText : AcadEntity
    {
        internal AcadText(string textString, double[] insertionPoint, double height)
        {
            TextString = textString;
            InsertionPoint = insertionPoint;
            Height = height;
            TextAlignmentPoint = new double[3];
        }

        public string TextString { get; }
        public double[] InsertionPoint { get; private set; }
        public double Height { get; }
        public AcAlignment Alignment { get; set; }
        public double[] TextAlignmentPoint { get; set; }
        /// <summary>Angle of the baseline in radians.</summary>
        public double Rotation { get; set; }

        internal override string Kind => "Text";

        internal override string Describe() =>
            "\"" + TextString + "\" at " + Format(InsertionPoint) + " height " + Format(Height) +
            (Rotation != 0 ? " rotation " + Format(Rotation) : "");

        public AcadText Mirror(double[] point1, double[] point2)
        {
            var copy = new AcadText(TextString, Reflect(InsertionPoint, point1, point2), Height)
            {
                Alignment = Alignment,
                TextAlignmentPoint = Reflect(TextAlignmentPoint, point1, point2),
                Rotation = Rotation
            };
            return AddMirror(copy);
        }

        /// <summary>Turns the text about basePoint by angle (radians, anticlockwise).</summary>
        public void Rotate(double[] basePoint, double angle)
        {
            InsertionPoint = Rotate(InsertionPoint, basePoint, angle);
            TextAlignmentPoint = Rotate(TextAlignmentPoint, basePoint, angle);
            Rotation += angle;
            Console.WriteLine("AutoCAD: #{0} rotated about {1} by {2}: {3}", Handle, Format(basePoint), Format(angle), Describe());
        }
    }

    public class AcadCircle : AcadEntity
    {
        internal AcadCircle(double[] center, double radius)
        {
            Center = center;
            Radius = radius;
        }

        public double[] Center { get; }
        public double Radius { get; }

        internal override string Kind => "Circle";

        internal override string Describe() => "centre " + Format(Center) + " radius " + Format(Radius);

        public AcadCircle Mirror(double[] point1, double[] point2) =>
            AddMirror(new AcadCircle(Reflect(Center, point1, point2), Radius));
    }

    /// <summary>
    /// The project's AcAlignment (src/AutoCAD/AcAlignment.cs, built here) carries [TypeIdentifier],
    /// which would make it an embedded copy of a type the compiler must find in the host's own
    /// interop assembly, absent here. Inside namespace AutoCAD this attribute is found first, so the
    /// enum is built as this assembly's own type.
    /// </summary>
    [AttributeUsage(AttributeTargets.Enum)]
    internal sealed class TypeIdentifierAttribute : Attribute
    {
        public TypeIdentifierAttribute(string scope, string identifier) { }
    }

    /// <summary>Multiline text: declared by the program, never drawn.</summary>
    public class AcadMText
    {
    }
}
